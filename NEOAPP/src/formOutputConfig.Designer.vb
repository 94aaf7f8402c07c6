Partial Class formOutputConfig
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label20 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim Label30 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label
        Dim Label31 As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label33 As System.Windows.Forms.Label
        Dim Label34 As System.Windows.Forms.Label
        Dim Label35 As System.Windows.Forms.Label
        Dim Label36 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formOutputConfig))
        Me.labelToneLevel = New System.Windows.Forms.Label
        Me.labelLineLevel = New System.Windows.Forms.Label
        Me.scrollGain = New System.Windows.Forms.TrackBar
        Me.labelGain = New System.Windows.Forms.Label
        Me.eqBar1_boost = New System.Windows.Forms.TrackBar
        Me.groupEqualizer = New System.Windows.Forms.GroupBox
        Me.eqEnable = New System.Windows.Forms.CheckBox
        Me.panelControlesEQ = New System.Windows.Forms.Panel
        Me.eqBar7_lblGain = New System.Windows.Forms.Label
        Me.eqBar6_lblGain = New System.Windows.Forms.Label
        Me.eqBar5_lblGain = New System.Windows.Forms.Label
        Me.eqBar4_lblGain = New System.Windows.Forms.Label
        Me.eqBar3_lblGain = New System.Windows.Forms.Label
        Me.eqBar2_lblGain = New System.Windows.Forms.Label
        Me.eqBar1_lblGain = New System.Windows.Forms.Label
        Me.panelControlesEQ_coef_7 = New System.Windows.Forms.Panel
        Me.eqBar7_btn_discard = New System.Windows.Forms.Button
        Me.eqBar7_btn_edit = New System.Windows.Forms.Button
        Me.eqBar7_btn_load = New System.Windows.Forms.Button
        Me.Label67 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.eqBar7_A2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar7_A1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar7_B2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar7_B1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar7_B0 = New System.Windows.Forms.NumericUpDown
        Me.panelControlesEQ_coef_6 = New System.Windows.Forms.Panel
        Me.eqBar6_btn_discard = New System.Windows.Forms.Button
        Me.eqBar6_btn_edit = New System.Windows.Forms.Button
        Me.eqBar6_btn_load = New System.Windows.Forms.Button
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label65 = New System.Windows.Forms.Label
        Me.Label66 = New System.Windows.Forms.Label
        Me.eqBar6_A2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar6_A1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar6_B2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar6_B1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar6_B0 = New System.Windows.Forms.NumericUpDown
        Me.panelControlesEQ_coef_3 = New System.Windows.Forms.Panel
        Me.eqBar3_btn_discard = New System.Windows.Forms.Button
        Me.eqBar3_btn_edit = New System.Windows.Forms.Button
        Me.eqBar3_btn_load = New System.Windows.Forms.Button
        Me.Label47 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.eqBar3_A2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar3_A1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar3_B2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar3_B1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar3_B0 = New System.Windows.Forms.NumericUpDown
        Me.eqBar1_filterType = New System.Windows.Forms.ComboBox
        Me.eqBar2_boost = New System.Windows.Forms.TrackBar
        Me.eqBar7_filterType = New System.Windows.Forms.ComboBox
        Me.eqBar3_boost = New System.Windows.Forms.TrackBar
        Me.eqBar6_filterType = New System.Windows.Forms.ComboBox
        Me.eqBar5_filterType = New System.Windows.Forms.ComboBox
        Me.eqBar4_filterType = New System.Windows.Forms.ComboBox
        Me.eqBar1_freq = New System.Windows.Forms.NumericUpDown
        Me.eqBar3_filterType = New System.Windows.Forms.ComboBox
        Me.eqBar2_freq = New System.Windows.Forms.NumericUpDown
        Me.eqBar2_filterType = New System.Windows.Forms.ComboBox
        Me.eqBar3_freq = New System.Windows.Forms.NumericUpDown
        Me.eqBar4_freq = New System.Windows.Forms.NumericUpDown
        Me.eqBar7_freq = New System.Windows.Forms.NumericUpDown
        Me.eqBar7_QSlope = New System.Windows.Forms.NumericUpDown
        Me.eqBar4_QSlope = New System.Windows.Forms.NumericUpDown
        Me.eqBar3_QSlope = New System.Windows.Forms.NumericUpDown
        Me.eqBar2_QSlope = New System.Windows.Forms.NumericUpDown
        Me.eqBar1_QSlope = New System.Windows.Forms.NumericUpDown
        Me.panelControlesEQ_coef_2 = New System.Windows.Forms.Panel
        Me.eqBar2_btn_discard = New System.Windows.Forms.Button
        Me.eqBar2_btn_edit = New System.Windows.Forms.Button
        Me.eqBar2_btn_load = New System.Windows.Forms.Button
        Me.Label42 = New System.Windows.Forms.Label
        Me.Label43 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Label45 = New System.Windows.Forms.Label
        Me.Label46 = New System.Windows.Forms.Label
        Me.eqBar2_A2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar2_A1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar2_B2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar2_B1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar2_B0 = New System.Windows.Forms.NumericUpDown
        Me.panelControlesEQ_coef_4 = New System.Windows.Forms.Panel
        Me.eqBar4_btn_discard = New System.Windows.Forms.Button
        Me.eqBar4_btn_edit = New System.Windows.Forms.Button
        Me.eqBar4_btn_load = New System.Windows.Forms.Button
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.eqBar4_A2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar4_A1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar4_B2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar4_B1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar4_B0 = New System.Windows.Forms.NumericUpDown
        Me.panelControlesEQ_coef_5 = New System.Windows.Forms.Panel
        Me.eqBar5_btn_discard = New System.Windows.Forms.Button
        Me.eqBar5_btn_edit = New System.Windows.Forms.Button
        Me.eqBar5_btn_load = New System.Windows.Forms.Button
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.eqBar5_A2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar5_A1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar5_B2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar5_B1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar5_B0 = New System.Windows.Forms.NumericUpDown
        Me.eqBar5_freq = New System.Windows.Forms.NumericUpDown
        Me.eqBar6_freq = New System.Windows.Forms.NumericUpDown
        Me.eqBar6_QSlope = New System.Windows.Forms.NumericUpDown
        Me.eqBar5_QSlope = New System.Windows.Forms.NumericUpDown
        Me.eqBar7_boost = New System.Windows.Forms.TrackBar
        Me.eqBar6_boost = New System.Windows.Forms.TrackBar
        Me.eqBar5_boost = New System.Windows.Forms.TrackBar
        Me.eqBar4_boost = New System.Windows.Forms.TrackBar
        Me.panelControlesEQ_coef_1 = New System.Windows.Forms.Panel
        Me.eqBar1_btn_discard = New System.Windows.Forms.Button
        Me.eqBar1_btn_edit = New System.Windows.Forms.Button
        Me.eqBar1_btn_load = New System.Windows.Forms.Button
        Me.Label41 = New System.Windows.Forms.Label
        Me.Label40 = New System.Windows.Forms.Label
        Me.Label39 = New System.Windows.Forms.Label
        Me.Label38 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.eqBar1_A2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar1_A1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar1_B2 = New System.Windows.Forms.NumericUpDown
        Me.eqBar1_B1 = New System.Windows.Forms.NumericUpDown
        Me.eqBar1_B0 = New System.Windows.Forms.NumericUpDown
        Me.groupVolume = New System.Windows.Forms.GroupBox
        Me.btnMuteOFF = New System.Windows.Forms.Button
        Me.btnMuteON = New System.Windows.Forms.Button
        Me.labelMute = New System.Windows.Forms.Label
        Me.groupLoudness = New System.Windows.Forms.GroupBox
        Me.panelLoudness = New System.Windows.Forms.Panel
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.numLoBoost = New System.Windows.Forms.NumericUpDown
        Me.numLoFreq = New System.Windows.Forms.NumericUpDown
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.numHiBoost = New System.Windows.Forms.NumericUpDown
        Me.numHiFreq = New System.Windows.Forms.NumericUpDown
        Me.scrollLoudnessLevel = New System.Windows.Forms.TrackBar
        Me.labelLoudnessLevel = New System.Windows.Forms.Label
        Me.checkLoudnessEnable = New System.Windows.Forms.CheckBox
        Me.groupHardClip = New System.Windows.Forms.GroupBox
        Me.numHardClipLOW = New System.Windows.Forms.NumericUpDown
        Me.numHardClipHI = New System.Windows.Forms.NumericUpDown
        Me.groupLimiter = New System.Windows.Forms.GroupBox
        Me.checkLimiterEnable = New System.Windows.Forms.CheckBox
        Me.panelLimiter = New System.Windows.Forms.Panel
        Me.numThreshold_limiter = New System.Windows.Forms.NumericUpDown
        Me.numDecay_limiter = New System.Windows.Forms.NumericUpDown
        Me.numRMSTC_limiter = New System.Windows.Forms.NumericUpDown
        Me.groupToneGen = New System.Windows.Forms.GroupBox
        Me.rbToneOFF = New System.Windows.Forms.RadioButton
        Me.numToneFreq = New System.Windows.Forms.NumericUpDown
        Me.rbToneOn = New System.Windows.Forms.RadioButton
        Me.groupFilter = New System.Windows.Forms.GroupBox
        Me.panelFilter = New System.Windows.Forms.Panel
        Me.comboFilterType = New System.Windows.Forms.ComboBox
        Me.numFilterQSlope = New System.Windows.Forms.NumericUpDown
        Me.numFilterGain = New System.Windows.Forms.NumericUpDown
        Me.numFilterFreq = New System.Windows.Forms.NumericUpDown
        Me.checkFilterEnable = New System.Windows.Forms.CheckBox
        Me.groupMixer = New System.Windows.Forms.GroupBox
        Me.checkNoiseMute = New System.Windows.Forms.CheckBox
        Me.labelNoiseLevel = New System.Windows.Forms.Label
        Me.scrollNoiseLevel = New System.Windows.Forms.TrackBar
        Me.scrollLineLevel = New System.Windows.Forms.TrackBar
        Me.scrollToneLevel = New System.Windows.Forms.TrackBar
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.groupNoise = New System.Windows.Forms.GroupBox
        Me.ComboNoiseType = New System.Windows.Forms.ComboBox
        Me.btnBack = New System.Windows.Forms.Button
        Me.groupLinGainOut = New System.Windows.Forms.GroupBox
        Me.numLinearGainOut = New System.Windows.Forms.NumericUpDown
        Me.groupSlowLimiter = New System.Windows.Forms.GroupBox
        Me.checkSlowLimiterEnable = New System.Windows.Forms.CheckBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.numThreshold_SlowLimiter = New System.Windows.Forms.NumericUpDown
        Me.numDecay_SlowLimiter = New System.Windows.Forms.NumericUpDown
        Me.numRMSTC_SlowLimiter = New System.Windows.Forms.NumericUpDown
        Label1 = New System.Windows.Forms.Label
        Label2 = New System.Windows.Forms.Label
        Label3 = New System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        Label6 = New System.Windows.Forms.Label
        Label7 = New System.Windows.Forms.Label
        Label8 = New System.Windows.Forms.Label
        Label9 = New System.Windows.Forms.Label
        Label15 = New System.Windows.Forms.Label
        Label16 = New System.Windows.Forms.Label
        Label10 = New System.Windows.Forms.Label
        Label11 = New System.Windows.Forms.Label
        Label13 = New System.Windows.Forms.Label
        Label14 = New System.Windows.Forms.Label
        Label17 = New System.Windows.Forms.Label
        Label18 = New System.Windows.Forms.Label
        Label19 = New System.Windows.Forms.Label
        Label20 = New System.Windows.Forms.Label
        Label21 = New System.Windows.Forms.Label
        Label22 = New System.Windows.Forms.Label
        Label23 = New System.Windows.Forms.Label
        Label26 = New System.Windows.Forms.Label
        Label27 = New System.Windows.Forms.Label
        Label28 = New System.Windows.Forms.Label
        Label30 = New System.Windows.Forms.Label
        Label24 = New System.Windows.Forms.Label
        Label25 = New System.Windows.Forms.Label
        Label29 = New System.Windows.Forms.Label
        Label31 = New System.Windows.Forms.Label
        Label32 = New System.Windows.Forms.Label
        Label12 = New System.Windows.Forms.Label
        Label33 = New System.Windows.Forms.Label
        Label34 = New System.Windows.Forms.Label
        Label35 = New System.Windows.Forms.Label
        Label36 = New System.Windows.Forms.Label
        CType(Me.scrollGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar1_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupEqualizer.SuspendLayout()
        Me.panelControlesEQ.SuspendLayout()
        Me.panelControlesEQ_coef_7.SuspendLayout()
        CType(Me.eqBar7_A2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar7_A1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar7_B2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar7_B1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar7_B0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelControlesEQ_coef_6.SuspendLayout()
        CType(Me.eqBar6_A2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar6_A1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar6_B2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar6_B1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar6_B0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelControlesEQ_coef_3.SuspendLayout()
        CType(Me.eqBar3_A2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar3_A1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar3_B2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar3_B1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar3_B0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar2_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar3_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar1_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar2_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar3_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar4_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar7_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar7_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar4_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar3_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar2_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar1_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelControlesEQ_coef_2.SuspendLayout()
        CType(Me.eqBar2_A2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar2_A1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar2_B2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar2_B1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar2_B0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelControlesEQ_coef_4.SuspendLayout()
        CType(Me.eqBar4_A2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar4_A1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar4_B2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar4_B1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar4_B0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelControlesEQ_coef_5.SuspendLayout()
        CType(Me.eqBar5_A2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar5_A1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar5_B2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar5_B1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar5_B0, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar5_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar6_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar6_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar5_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar7_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar6_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar5_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar4_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelControlesEQ_coef_1.SuspendLayout()
        CType(Me.eqBar1_A2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar1_A1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar1_B2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar1_B1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar1_B0, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupVolume.SuspendLayout()
        Me.groupLoudness.SuspendLayout()
        Me.panelLoudness.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numLoBoost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLoFreq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.numHiBoost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHiFreq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scrollLoudnessLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupHardClip.SuspendLayout()
        CType(Me.numHardClipLOW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHardClipHI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupLimiter.SuspendLayout()
        Me.panelLimiter.SuspendLayout()
        CType(Me.numThreshold_limiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDecay_limiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRMSTC_limiter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupToneGen.SuspendLayout()
        CType(Me.numToneFreq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupFilter.SuspendLayout()
        Me.panelFilter.SuspendLayout()
        CType(Me.numFilterQSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFilterGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFilterFreq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupMixer.SuspendLayout()
        CType(Me.scrollNoiseLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scrollLineLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.scrollToneLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupNoise.SuspendLayout()
        Me.groupLinGainOut.SuspendLayout()
        CType(Me.numLinearGainOut, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupSlowLimiter.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.numThreshold_SlowLimiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDecay_SlowLimiter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRMSTC_SlowLimiter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(8, 13)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(56, 13)
        Label1.TabIndex = 317
        Label1.Text = "Filter Type"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.Location = New System.Drawing.Point(8, 97)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(51, 13)
        Label2.TabIndex = 318
        Label2.Text = "Gain (dB)"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.Location = New System.Drawing.Point(8, 176)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(79, 13)
        Label3.TabIndex = 319
        Label3.Text = "Frequency (Hz)"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.Location = New System.Drawing.Point(8, 202)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(53, 13)
        Label5.TabIndex = 321
        Label5.Text = "Q / Slope"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(48, 51)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(41, 13)
        Label6.TabIndex = 328
        Label6.Text = "+10 dB"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(48, 148)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(38, 13)
        Label7.TabIndex = 329
        Label7.Text = "-10 dB"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.Location = New System.Drawing.Point(20, 37)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(41, 13)
        Label8.TabIndex = 319
        Label8.Text = "+12 dB"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.Location = New System.Drawing.Point(17, 120)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(44, 13)
        Label9.TabIndex = 320
        Label9.Text = "-100 dB"
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.Location = New System.Drawing.Point(20, 31)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(62, 13)
        Label15.TabIndex = 340
        Label15.Text = "Higher Limit"
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.Location = New System.Drawing.Point(20, 57)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(60, 13)
        Label16.TabIndex = 342
        Label16.Text = "Lower Limit"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.Location = New System.Drawing.Point(11, 37)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(29, 13)
        Label10.TabIndex = 332
        Label10.Text = "0 dB"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.Location = New System.Drawing.Point(2, 128)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(38, 13)
        Label11.TabIndex = 321
        Label11.Text = "-50 dB"
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.ForeColor = System.Drawing.SystemColors.ControlText
        Label13.Location = New System.Drawing.Point(7, 45)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(79, 13)
        Label13.TabIndex = 346
        Label13.Text = "Frequency (Hz)"
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Label14.Location = New System.Drawing.Point(20, 21)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(51, 13)
        Label14.TabIndex = 344
        Label14.Text = "Gain (dB)"
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.ForeColor = System.Drawing.SystemColors.ControlText
        Label17.Location = New System.Drawing.Point(7, 45)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(79, 13)
        Label17.TabIndex = 346
        Label17.Text = "Frequency (Hz)"
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.ForeColor = System.Drawing.SystemColors.ControlText
        Label18.Location = New System.Drawing.Point(20, 21)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(51, 13)
        Label18.TabIndex = 344
        Label18.Text = "Gain (dB)"
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label19.Location = New System.Drawing.Point(17, 8)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(33, 13)
        Label19.TabIndex = 343
        Label19.Text = "Level"
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label20.ForeColor = System.Drawing.SystemColors.ControlText
        Label20.Location = New System.Drawing.Point(10, 7)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(80, 13)
        Label20.TabIndex = 348
        Label20.Text = "RMS TC (dB/s)"
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label21.ForeColor = System.Drawing.SystemColors.ControlText
        Label21.Location = New System.Drawing.Point(10, 29)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(70, 13)
        Label21.TabIndex = 350
        Label21.Text = "Decay (dB/s)"
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label22.ForeColor = System.Drawing.SystemColors.ControlText
        Label22.Location = New System.Drawing.Point(10, 50)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(76, 13)
        Label22.TabIndex = 352
        Label22.Text = "Threshold (dB)"
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Label23.Location = New System.Drawing.Point(8, 28)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(79, 13)
        Label23.TabIndex = 348
        Label23.Text = "Frequency (Hz)"
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label26.Location = New System.Drawing.Point(6, 98)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(53, 13)
        Label26.TabIndex = 345
        Label26.Text = "Q / Slope"
        '
        'Label27
        '
        Label27.AutoSize = True
        Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label27.Location = New System.Drawing.Point(6, 69)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(51, 13)
        Label27.TabIndex = 344
        Label27.Text = "Gain (dB)"
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.Location = New System.Drawing.Point(6, 40)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(79, 13)
        Label28.TabIndex = 343
        Label28.Text = "Frequency (Hz)"
        '
        'Label30
        '
        Label30.AutoSize = True
        Label30.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label30.Location = New System.Drawing.Point(6, 11)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(56, 13)
        Label30.TabIndex = 341
        Label30.Text = "Filter Type"
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label24.Location = New System.Drawing.Point(44, 70)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(78, 13)
        Label24.TabIndex = 342
        Label24.Text = "Line Level (dB)"
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.Location = New System.Drawing.Point(44, 35)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(83, 13)
        Label25.TabIndex = 340
        Label25.Text = "Tone Level (dB)"
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label29.Location = New System.Drawing.Point(204, 10)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(13, 13)
        Label29.TabIndex = 345
        Label29.Text = "0"
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label31.Location = New System.Drawing.Point(121, 10)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(28, 13)
        Label31.TabIndex = 346
        Label31.Text = "-100"
        '
        'Label32
        '
        Label32.AutoSize = True
        Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label32.Location = New System.Drawing.Point(44, 102)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(85, 13)
        Label32.TabIndex = 349
        Label32.Text = "Noise Level (dB)"
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.ForeColor = System.Drawing.SystemColors.ControlText
        Label12.Location = New System.Drawing.Point(44, 25)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(61, 13)
        Label12.TabIndex = 348
        Label12.Text = "Noise Type"
        '
        'Label33
        '
        Label33.AutoSize = True
        Label33.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label33.ForeColor = System.Drawing.SystemColors.ControlText
        Label33.Location = New System.Drawing.Point(47, 17)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(59, 13)
        Label33.TabIndex = 352
        Label33.Text = "Gain Value"
        '
        'Label34
        '
        Label34.AutoSize = True
        Label34.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label34.ForeColor = System.Drawing.SystemColors.ControlText
        Label34.Location = New System.Drawing.Point(10, 50)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(76, 13)
        Label34.TabIndex = 352
        Label34.Text = "Threshold (dB)"
        '
        'Label35
        '
        Label35.AutoSize = True
        Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label35.ForeColor = System.Drawing.SystemColors.ControlText
        Label35.Location = New System.Drawing.Point(10, 29)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(70, 13)
        Label35.TabIndex = 350
        Label35.Text = "Decay (dB/s)"
        '
        'Label36
        '
        Label36.AutoSize = True
        Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.ForeColor = System.Drawing.SystemColors.ControlText
        Label36.Location = New System.Drawing.Point(10, 7)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(80, 13)
        Label36.TabIndex = 348
        Label36.Text = "RMS TC (dB/s)"
        '
        'labelToneLevel
        '
        Me.labelToneLevel.AutoSize = True
        Me.labelToneLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelToneLevel.Location = New System.Drawing.Point(214, 35)
        Me.labelToneLevel.Name = "labelToneLevel"
        Me.labelToneLevel.Size = New System.Drawing.Size(13, 13)
        Me.labelToneLevel.TabIndex = 347
        Me.labelToneLevel.Text = "0"
        '
        'labelLineLevel
        '
        Me.labelLineLevel.AutoSize = True
        Me.labelLineLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLineLevel.Location = New System.Drawing.Point(214, 70)
        Me.labelLineLevel.Name = "labelLineLevel"
        Me.labelLineLevel.Size = New System.Drawing.Size(13, 13)
        Me.labelLineLevel.TabIndex = 348
        Me.labelLineLevel.Text = "0"
        '
        'scrollGain
        '
        Me.scrollGain.Location = New System.Drawing.Point(61, 34)
        Me.scrollGain.Maximum = 12
        Me.scrollGain.Minimum = -100
        Me.scrollGain.Name = "scrollGain"
        Me.scrollGain.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.scrollGain.Size = New System.Drawing.Size(45, 104)
        Me.scrollGain.TabIndex = 286
        Me.scrollGain.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'labelGain
        '
        Me.labelGain.AutoSize = True
        Me.labelGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelGain.Location = New System.Drawing.Point(75, 17)
        Me.labelGain.Name = "labelGain"
        Me.labelGain.Size = New System.Drawing.Size(15, 15)
        Me.labelGain.TabIndex = 287
        Me.labelGain.Text = "0"
        '
        'eqBar1_boost
        '
        Me.eqBar1_boost.Location = New System.Drawing.Point(110, 44)
        Me.eqBar1_boost.Minimum = -10
        Me.eqBar1_boost.Name = "eqBar1_boost"
        Me.eqBar1_boost.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.eqBar1_boost.Size = New System.Drawing.Size(45, 124)
        Me.eqBar1_boost.TabIndex = 288
        Me.eqBar1_boost.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'groupEqualizer
        '
        Me.groupEqualizer.Controls.Add(Me.eqEnable)
        Me.groupEqualizer.Controls.Add(Me.panelControlesEQ)
        Me.groupEqualizer.Location = New System.Drawing.Point(10, 206)
        Me.groupEqualizer.Name = "groupEqualizer"
        Me.groupEqualizer.Size = New System.Drawing.Size(738, 518)
        Me.groupEqualizer.TabIndex = 289
        Me.groupEqualizer.TabStop = False
        Me.groupEqualizer.Text = "Equalizer"
        '
        'eqEnable
        '
        Me.eqEnable.AutoSize = True
        Me.eqEnable.Checked = True
        Me.eqEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.eqEnable.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.eqEnable.Location = New System.Drawing.Point(82, -1)
        Me.eqEnable.Name = "eqEnable"
        Me.eqEnable.Size = New System.Drawing.Size(59, 17)
        Me.eqEnable.TabIndex = 330
        Me.eqEnable.Text = "Enable"
        Me.eqEnable.UseVisualStyleBackColor = True
        '
        'panelControlesEQ
        '
        Me.panelControlesEQ.Controls.Add(Me.eqBar7_lblGain)
        Me.panelControlesEQ.Controls.Add(Me.eqBar6_lblGain)
        Me.panelControlesEQ.Controls.Add(Me.eqBar5_lblGain)
        Me.panelControlesEQ.Controls.Add(Me.eqBar4_lblGain)
        Me.panelControlesEQ.Controls.Add(Me.eqBar3_lblGain)
        Me.panelControlesEQ.Controls.Add(Me.eqBar2_lblGain)
        Me.panelControlesEQ.Controls.Add(Me.eqBar1_lblGain)
        Me.panelControlesEQ.Controls.Add(Me.panelControlesEQ_coef_7)
        Me.panelControlesEQ.Controls.Add(Me.panelControlesEQ_coef_6)
        Me.panelControlesEQ.Controls.Add(Me.panelControlesEQ_coef_3)
        Me.panelControlesEQ.Controls.Add(Me.eqBar1_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar1_boost)
        Me.panelControlesEQ.Controls.Add(Label7)
        Me.panelControlesEQ.Controls.Add(Me.eqBar2_boost)
        Me.panelControlesEQ.Controls.Add(Label6)
        Me.panelControlesEQ.Controls.Add(Me.eqBar7_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar3_boost)
        Me.panelControlesEQ.Controls.Add(Me.eqBar6_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar5_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar4_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar1_freq)
        Me.panelControlesEQ.Controls.Add(Me.eqBar3_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar2_freq)
        Me.panelControlesEQ.Controls.Add(Me.eqBar2_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar3_freq)
        Me.panelControlesEQ.Controls.Add(Me.eqBar4_freq)
        Me.panelControlesEQ.Controls.Add(Label5)
        Me.panelControlesEQ.Controls.Add(Label3)
        Me.panelControlesEQ.Controls.Add(Me.eqBar7_freq)
        Me.panelControlesEQ.Controls.Add(Label2)
        Me.panelControlesEQ.Controls.Add(Label1)
        Me.panelControlesEQ.Controls.Add(Me.eqBar7_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar4_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar3_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar2_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar1_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.panelControlesEQ_coef_2)
        Me.panelControlesEQ.Controls.Add(Me.panelControlesEQ_coef_4)
        Me.panelControlesEQ.Controls.Add(Me.panelControlesEQ_coef_5)
        Me.panelControlesEQ.Controls.Add(Me.eqBar5_freq)
        Me.panelControlesEQ.Controls.Add(Me.eqBar6_freq)
        Me.panelControlesEQ.Controls.Add(Me.eqBar6_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar5_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar7_boost)
        Me.panelControlesEQ.Controls.Add(Me.eqBar6_boost)
        Me.panelControlesEQ.Controls.Add(Me.eqBar5_boost)
        Me.panelControlesEQ.Controls.Add(Me.eqBar4_boost)
        Me.panelControlesEQ.Controls.Add(Me.panelControlesEQ_coef_1)
        Me.panelControlesEQ.Location = New System.Drawing.Point(4, 19)
        Me.panelControlesEQ.Name = "panelControlesEQ"
        Me.panelControlesEQ.Size = New System.Drawing.Size(726, 488)
        Me.panelControlesEQ.TabIndex = 291
        '
        'eqBar7_lblGain
        '
        Me.eqBar7_lblGain.AutoSize = True
        Me.eqBar7_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar7_lblGain.Location = New System.Drawing.Point(663, 34)
        Me.eqBar7_lblGain.Name = "eqBar7_lblGain"
        Me.eqBar7_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar7_lblGain.TabIndex = 331
        Me.eqBar7_lblGain.Text = "0"
        '
        'eqBar6_lblGain
        '
        Me.eqBar6_lblGain.AutoSize = True
        Me.eqBar6_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar6_lblGain.Location = New System.Drawing.Point(573, 34)
        Me.eqBar6_lblGain.Name = "eqBar6_lblGain"
        Me.eqBar6_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar6_lblGain.TabIndex = 331
        Me.eqBar6_lblGain.Text = "0"
        '
        'eqBar5_lblGain
        '
        Me.eqBar5_lblGain.AutoSize = True
        Me.eqBar5_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar5_lblGain.Location = New System.Drawing.Point(483, 34)
        Me.eqBar5_lblGain.Name = "eqBar5_lblGain"
        Me.eqBar5_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar5_lblGain.TabIndex = 331
        Me.eqBar5_lblGain.Text = "0"
        '
        'eqBar4_lblGain
        '
        Me.eqBar4_lblGain.AutoSize = True
        Me.eqBar4_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar4_lblGain.Location = New System.Drawing.Point(393, 34)
        Me.eqBar4_lblGain.Name = "eqBar4_lblGain"
        Me.eqBar4_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar4_lblGain.TabIndex = 331
        Me.eqBar4_lblGain.Text = "0"
        '
        'eqBar3_lblGain
        '
        Me.eqBar3_lblGain.AutoSize = True
        Me.eqBar3_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar3_lblGain.Location = New System.Drawing.Point(303, 34)
        Me.eqBar3_lblGain.Name = "eqBar3_lblGain"
        Me.eqBar3_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar3_lblGain.TabIndex = 331
        Me.eqBar3_lblGain.Text = "0"
        '
        'eqBar2_lblGain
        '
        Me.eqBar2_lblGain.AutoSize = True
        Me.eqBar2_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar2_lblGain.Location = New System.Drawing.Point(213, 34)
        Me.eqBar2_lblGain.Name = "eqBar2_lblGain"
        Me.eqBar2_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar2_lblGain.TabIndex = 331
        Me.eqBar2_lblGain.Text = "0"
        '
        'eqBar1_lblGain
        '
        Me.eqBar1_lblGain.AutoSize = True
        Me.eqBar1_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar1_lblGain.Location = New System.Drawing.Point(123, 34)
        Me.eqBar1_lblGain.Name = "eqBar1_lblGain"
        Me.eqBar1_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar1_lblGain.TabIndex = 331
        Me.eqBar1_lblGain.Text = "0"
        '
        'panelControlesEQ_coef_7
        '
        Me.panelControlesEQ_coef_7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelControlesEQ_coef_7.Controls.Add(Me.eqBar7_btn_discard)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.eqBar7_btn_edit)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.eqBar7_btn_load)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.Label67)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.Label68)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.Label69)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.Label70)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.Label71)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.eqBar7_A2)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.eqBar7_A1)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.eqBar7_B2)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.eqBar7_B1)
        Me.panelControlesEQ_coef_7.Controls.Add(Me.eqBar7_B0)
        Me.panelControlesEQ_coef_7.Location = New System.Drawing.Point(631, 227)
        Me.panelControlesEQ_coef_7.Name = "panelControlesEQ_coef_7"
        Me.panelControlesEQ_coef_7.Size = New System.Drawing.Size(85, 248)
        Me.panelControlesEQ_coef_7.TabIndex = 0
        Me.panelControlesEQ_coef_7.Visible = False
        '
        'eqBar7_btn_discard
        '
        Me.eqBar7_btn_discard.Enabled = False
        Me.eqBar7_btn_discard.Location = New System.Drawing.Point(43, 196)
        Me.eqBar7_btn_discard.Name = "eqBar7_btn_discard"
        Me.eqBar7_btn_discard.Size = New System.Drawing.Size(40, 23)
        Me.eqBar7_btn_discard.TabIndex = 11
        Me.eqBar7_btn_discard.Text = "Discard"
        Me.eqBar7_btn_discard.UseVisualStyleBackColor = True
        '
        'eqBar7_btn_edit
        '
        Me.eqBar7_btn_edit.Location = New System.Drawing.Point(20, 219)
        Me.eqBar7_btn_edit.Name = "eqBar7_btn_edit"
        Me.eqBar7_btn_edit.Size = New System.Drawing.Size(39, 23)
        Me.eqBar7_btn_edit.TabIndex = 12
        Me.eqBar7_btn_edit.Text = "Edit"
        Me.eqBar7_btn_edit.UseVisualStyleBackColor = True
        '
        'eqBar7_btn_load
        '
        Me.eqBar7_btn_load.Enabled = False
        Me.eqBar7_btn_load.Location = New System.Drawing.Point(3, 196)
        Me.eqBar7_btn_load.Name = "eqBar7_btn_load"
        Me.eqBar7_btn_load.Size = New System.Drawing.Size(39, 23)
        Me.eqBar7_btn_load.TabIndex = 10
        Me.eqBar7_btn_load.Text = "Load"
        Me.eqBar7_btn_load.UseVisualStyleBackColor = True
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(4, 156)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(19, 13)
        Me.Label67.TabIndex = 8
        Me.Label67.Text = "a2"
        '
        'Label68
        '
        Me.Label68.AutoSize = True
        Me.Label68.Location = New System.Drawing.Point(4, 117)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(19, 13)
        Me.Label68.TabIndex = 6
        Me.Label68.Text = "a1"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(4, 80)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(19, 13)
        Me.Label69.TabIndex = 4
        Me.Label69.Text = "b2"
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(4, 41)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(19, 13)
        Me.Label70.TabIndex = 2
        Me.Label70.Text = "b1"
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Location = New System.Drawing.Point(4, 2)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(19, 13)
        Me.Label71.TabIndex = 0
        Me.Label71.Text = "b0"
        '
        'eqBar7_A2
        '
        Me.eqBar7_A2.DecimalPlaces = 8
        Me.eqBar7_A2.Enabled = False
        Me.eqBar7_A2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar7_A2.Location = New System.Drawing.Point(3, 170)
        Me.eqBar7_A2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar7_A2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar7_A2.Name = "eqBar7_A2"
        Me.eqBar7_A2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar7_A2.TabIndex = 9
        '
        'eqBar7_A1
        '
        Me.eqBar7_A1.DecimalPlaces = 8
        Me.eqBar7_A1.Enabled = False
        Me.eqBar7_A1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar7_A1.Location = New System.Drawing.Point(3, 133)
        Me.eqBar7_A1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar7_A1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar7_A1.Name = "eqBar7_A1"
        Me.eqBar7_A1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar7_A1.TabIndex = 7
        '
        'eqBar7_B2
        '
        Me.eqBar7_B2.DecimalPlaces = 8
        Me.eqBar7_B2.Enabled = False
        Me.eqBar7_B2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar7_B2.Location = New System.Drawing.Point(3, 94)
        Me.eqBar7_B2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar7_B2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar7_B2.Name = "eqBar7_B2"
        Me.eqBar7_B2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar7_B2.TabIndex = 5
        '
        'eqBar7_B1
        '
        Me.eqBar7_B1.DecimalPlaces = 8
        Me.eqBar7_B1.Enabled = False
        Me.eqBar7_B1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar7_B1.Location = New System.Drawing.Point(3, 57)
        Me.eqBar7_B1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar7_B1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar7_B1.Name = "eqBar7_B1"
        Me.eqBar7_B1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar7_B1.TabIndex = 3
        '
        'eqBar7_B0
        '
        Me.eqBar7_B0.DecimalPlaces = 8
        Me.eqBar7_B0.Enabled = False
        Me.eqBar7_B0.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar7_B0.Location = New System.Drawing.Point(3, 18)
        Me.eqBar7_B0.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar7_B0.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar7_B0.Name = "eqBar7_B0"
        Me.eqBar7_B0.Size = New System.Drawing.Size(79, 20)
        Me.eqBar7_B0.TabIndex = 1
        '
        'panelControlesEQ_coef_6
        '
        Me.panelControlesEQ_coef_6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelControlesEQ_coef_6.Controls.Add(Me.eqBar6_btn_discard)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.eqBar6_btn_edit)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.eqBar6_btn_load)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.Label62)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.Label63)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.Label64)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.Label65)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.Label66)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.eqBar6_A2)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.eqBar6_A1)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.eqBar6_B2)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.eqBar6_B1)
        Me.panelControlesEQ_coef_6.Controls.Add(Me.eqBar6_B0)
        Me.panelControlesEQ_coef_6.Location = New System.Drawing.Point(542, 227)
        Me.panelControlesEQ_coef_6.Name = "panelControlesEQ_coef_6"
        Me.panelControlesEQ_coef_6.Size = New System.Drawing.Size(85, 248)
        Me.panelControlesEQ_coef_6.TabIndex = 0
        Me.panelControlesEQ_coef_6.Visible = False
        '
        'eqBar6_btn_discard
        '
        Me.eqBar6_btn_discard.Enabled = False
        Me.eqBar6_btn_discard.Location = New System.Drawing.Point(43, 196)
        Me.eqBar6_btn_discard.Name = "eqBar6_btn_discard"
        Me.eqBar6_btn_discard.Size = New System.Drawing.Size(40, 23)
        Me.eqBar6_btn_discard.TabIndex = 11
        Me.eqBar6_btn_discard.Text = "Discard"
        Me.eqBar6_btn_discard.UseVisualStyleBackColor = True
        '
        'eqBar6_btn_edit
        '
        Me.eqBar6_btn_edit.Location = New System.Drawing.Point(19, 219)
        Me.eqBar6_btn_edit.Name = "eqBar6_btn_edit"
        Me.eqBar6_btn_edit.Size = New System.Drawing.Size(39, 23)
        Me.eqBar6_btn_edit.TabIndex = 12
        Me.eqBar6_btn_edit.Text = "Edit"
        Me.eqBar6_btn_edit.UseVisualStyleBackColor = True
        '
        'eqBar6_btn_load
        '
        Me.eqBar6_btn_load.Enabled = False
        Me.eqBar6_btn_load.Location = New System.Drawing.Point(3, 196)
        Me.eqBar6_btn_load.Name = "eqBar6_btn_load"
        Me.eqBar6_btn_load.Size = New System.Drawing.Size(39, 23)
        Me.eqBar6_btn_load.TabIndex = 10
        Me.eqBar6_btn_load.Text = "Load"
        Me.eqBar6_btn_load.UseVisualStyleBackColor = True
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(4, 156)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(19, 13)
        Me.Label62.TabIndex = 8
        Me.Label62.Text = "a2"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(4, 117)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(19, 13)
        Me.Label63.TabIndex = 6
        Me.Label63.Text = "a1"
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(4, 80)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(19, 13)
        Me.Label64.TabIndex = 4
        Me.Label64.Text = "b2"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(4, 41)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(19, 13)
        Me.Label65.TabIndex = 2
        Me.Label65.Text = "b1"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(4, 2)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(19, 13)
        Me.Label66.TabIndex = 0
        Me.Label66.Text = "b0"
        '
        'eqBar6_A2
        '
        Me.eqBar6_A2.DecimalPlaces = 8
        Me.eqBar6_A2.Enabled = False
        Me.eqBar6_A2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar6_A2.Location = New System.Drawing.Point(3, 170)
        Me.eqBar6_A2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar6_A2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar6_A2.Name = "eqBar6_A2"
        Me.eqBar6_A2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar6_A2.TabIndex = 9
        '
        'eqBar6_A1
        '
        Me.eqBar6_A1.DecimalPlaces = 8
        Me.eqBar6_A1.Enabled = False
        Me.eqBar6_A1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar6_A1.Location = New System.Drawing.Point(3, 133)
        Me.eqBar6_A1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar6_A1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar6_A1.Name = "eqBar6_A1"
        Me.eqBar6_A1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar6_A1.TabIndex = 7
        '
        'eqBar6_B2
        '
        Me.eqBar6_B2.DecimalPlaces = 8
        Me.eqBar6_B2.Enabled = False
        Me.eqBar6_B2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar6_B2.Location = New System.Drawing.Point(3, 94)
        Me.eqBar6_B2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar6_B2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar6_B2.Name = "eqBar6_B2"
        Me.eqBar6_B2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar6_B2.TabIndex = 5
        '
        'eqBar6_B1
        '
        Me.eqBar6_B1.DecimalPlaces = 8
        Me.eqBar6_B1.Enabled = False
        Me.eqBar6_B1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar6_B1.Location = New System.Drawing.Point(3, 57)
        Me.eqBar6_B1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar6_B1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar6_B1.Name = "eqBar6_B1"
        Me.eqBar6_B1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar6_B1.TabIndex = 3
        '
        'eqBar6_B0
        '
        Me.eqBar6_B0.DecimalPlaces = 8
        Me.eqBar6_B0.Enabled = False
        Me.eqBar6_B0.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar6_B0.Location = New System.Drawing.Point(3, 18)
        Me.eqBar6_B0.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar6_B0.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar6_B0.Name = "eqBar6_B0"
        Me.eqBar6_B0.Size = New System.Drawing.Size(79, 20)
        Me.eqBar6_B0.TabIndex = 1
        '
        'panelControlesEQ_coef_3
        '
        Me.panelControlesEQ_coef_3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelControlesEQ_coef_3.Controls.Add(Me.eqBar3_btn_discard)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.eqBar3_btn_edit)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.eqBar3_btn_load)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.Label47)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.Label48)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.Label49)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.Label50)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.Label51)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.eqBar3_A2)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.eqBar3_A1)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.eqBar3_B2)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.eqBar3_B1)
        Me.panelControlesEQ_coef_3.Controls.Add(Me.eqBar3_B0)
        Me.panelControlesEQ_coef_3.Location = New System.Drawing.Point(271, 227)
        Me.panelControlesEQ_coef_3.Name = "panelControlesEQ_coef_3"
        Me.panelControlesEQ_coef_3.Size = New System.Drawing.Size(85, 248)
        Me.panelControlesEQ_coef_3.TabIndex = 330
        Me.panelControlesEQ_coef_3.Visible = False
        '
        'eqBar3_btn_discard
        '
        Me.eqBar3_btn_discard.Enabled = False
        Me.eqBar3_btn_discard.Location = New System.Drawing.Point(43, 196)
        Me.eqBar3_btn_discard.Name = "eqBar3_btn_discard"
        Me.eqBar3_btn_discard.Size = New System.Drawing.Size(40, 23)
        Me.eqBar3_btn_discard.TabIndex = 12
        Me.eqBar3_btn_discard.Text = "Discard"
        Me.eqBar3_btn_discard.UseVisualStyleBackColor = True
        '
        'eqBar3_btn_edit
        '
        Me.eqBar3_btn_edit.Location = New System.Drawing.Point(25, 219)
        Me.eqBar3_btn_edit.Name = "eqBar3_btn_edit"
        Me.eqBar3_btn_edit.Size = New System.Drawing.Size(39, 23)
        Me.eqBar3_btn_edit.TabIndex = 0
        Me.eqBar3_btn_edit.Text = "Edit"
        Me.eqBar3_btn_edit.UseVisualStyleBackColor = True
        '
        'eqBar3_btn_load
        '
        Me.eqBar3_btn_load.Enabled = False
        Me.eqBar3_btn_load.Location = New System.Drawing.Point(3, 196)
        Me.eqBar3_btn_load.Name = "eqBar3_btn_load"
        Me.eqBar3_btn_load.Size = New System.Drawing.Size(39, 23)
        Me.eqBar3_btn_load.TabIndex = 11
        Me.eqBar3_btn_load.Text = "Load"
        Me.eqBar3_btn_load.UseVisualStyleBackColor = True
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(4, 156)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(19, 13)
        Me.Label47.TabIndex = 9
        Me.Label47.Text = "a2"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(4, 117)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(19, 13)
        Me.Label48.TabIndex = 7
        Me.Label48.Text = "a1"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(4, 80)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(19, 13)
        Me.Label49.TabIndex = 5
        Me.Label49.Text = "b2"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(4, 41)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(19, 13)
        Me.Label50.TabIndex = 3
        Me.Label50.Text = "b1"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(4, 2)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(19, 13)
        Me.Label51.TabIndex = 1
        Me.Label51.Text = "b0"
        '
        'eqBar3_A2
        '
        Me.eqBar3_A2.DecimalPlaces = 8
        Me.eqBar3_A2.Enabled = False
        Me.eqBar3_A2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar3_A2.Location = New System.Drawing.Point(3, 170)
        Me.eqBar3_A2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar3_A2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar3_A2.Name = "eqBar3_A2"
        Me.eqBar3_A2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar3_A2.TabIndex = 10
        '
        'eqBar3_A1
        '
        Me.eqBar3_A1.DecimalPlaces = 8
        Me.eqBar3_A1.Enabled = False
        Me.eqBar3_A1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar3_A1.Location = New System.Drawing.Point(3, 133)
        Me.eqBar3_A1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar3_A1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar3_A1.Name = "eqBar3_A1"
        Me.eqBar3_A1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar3_A1.TabIndex = 8
        '
        'eqBar3_B2
        '
        Me.eqBar3_B2.DecimalPlaces = 8
        Me.eqBar3_B2.Enabled = False
        Me.eqBar3_B2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar3_B2.Location = New System.Drawing.Point(3, 94)
        Me.eqBar3_B2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar3_B2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar3_B2.Name = "eqBar3_B2"
        Me.eqBar3_B2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar3_B2.TabIndex = 6
        '
        'eqBar3_B1
        '
        Me.eqBar3_B1.DecimalPlaces = 8
        Me.eqBar3_B1.Enabled = False
        Me.eqBar3_B1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar3_B1.Location = New System.Drawing.Point(3, 57)
        Me.eqBar3_B1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar3_B1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar3_B1.Name = "eqBar3_B1"
        Me.eqBar3_B1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar3_B1.TabIndex = 4
        '
        'eqBar3_B0
        '
        Me.eqBar3_B0.DecimalPlaces = 8
        Me.eqBar3_B0.Enabled = False
        Me.eqBar3_B0.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar3_B0.Location = New System.Drawing.Point(3, 18)
        Me.eqBar3_B0.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar3_B0.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar3_B0.Name = "eqBar3_B0"
        Me.eqBar3_B0.Size = New System.Drawing.Size(79, 20)
        Me.eqBar3_B0.TabIndex = 2
        '
        'eqBar1_filterType
        '
        Me.eqBar1_filterType.BackColor = System.Drawing.SystemColors.Info
        Me.eqBar1_filterType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.eqBar1_filterType.FormattingEnabled = True
        Me.eqBar1_filterType.Items.AddRange(New Object() {"Peaking", "Low Shelf", "Hi Shelf", "-None-"})
        Me.eqBar1_filterType.Location = New System.Drawing.Point(91, 10)
        Me.eqBar1_filterType.Name = "eqBar1_filterType"
        Me.eqBar1_filterType.Size = New System.Drawing.Size(82, 21)
        Me.eqBar1_filterType.TabIndex = 291
        '
        'eqBar2_boost
        '
        Me.eqBar2_boost.Location = New System.Drawing.Point(200, 44)
        Me.eqBar2_boost.Minimum = -10
        Me.eqBar2_boost.Name = "eqBar2_boost"
        Me.eqBar2_boost.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.eqBar2_boost.Size = New System.Drawing.Size(45, 124)
        Me.eqBar2_boost.TabIndex = 290
        Me.eqBar2_boost.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'eqBar7_filterType
        '
        Me.eqBar7_filterType.BackColor = System.Drawing.SystemColors.Info
        Me.eqBar7_filterType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.eqBar7_filterType.FormattingEnabled = True
        Me.eqBar7_filterType.Items.AddRange(New Object() {"Peaking", "Low Shelf", "Hi Shelf", "-None-"})
        Me.eqBar7_filterType.Location = New System.Drawing.Point(631, 10)
        Me.eqBar7_filterType.Name = "eqBar7_filterType"
        Me.eqBar7_filterType.Size = New System.Drawing.Size(82, 21)
        Me.eqBar7_filterType.TabIndex = 327
        '
        'eqBar3_boost
        '
        Me.eqBar3_boost.Location = New System.Drawing.Point(290, 44)
        Me.eqBar3_boost.Minimum = -10
        Me.eqBar3_boost.Name = "eqBar3_boost"
        Me.eqBar3_boost.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.eqBar3_boost.Size = New System.Drawing.Size(45, 124)
        Me.eqBar3_boost.TabIndex = 292
        Me.eqBar3_boost.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'eqBar6_filterType
        '
        Me.eqBar6_filterType.BackColor = System.Drawing.SystemColors.Info
        Me.eqBar6_filterType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.eqBar6_filterType.FormattingEnabled = True
        Me.eqBar6_filterType.Items.AddRange(New Object() {"Peaking", "Low Shelf", "Hi Shelf", "-None-"})
        Me.eqBar6_filterType.Location = New System.Drawing.Point(541, 10)
        Me.eqBar6_filterType.Name = "eqBar6_filterType"
        Me.eqBar6_filterType.Size = New System.Drawing.Size(82, 21)
        Me.eqBar6_filterType.TabIndex = 326
        '
        'eqBar5_filterType
        '
        Me.eqBar5_filterType.BackColor = System.Drawing.SystemColors.Info
        Me.eqBar5_filterType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.eqBar5_filterType.FormattingEnabled = True
        Me.eqBar5_filterType.Items.AddRange(New Object() {"Peaking", "Low Shelf", "Hi Shelf", "-None-"})
        Me.eqBar5_filterType.Location = New System.Drawing.Point(451, 10)
        Me.eqBar5_filterType.Name = "eqBar5_filterType"
        Me.eqBar5_filterType.Size = New System.Drawing.Size(82, 21)
        Me.eqBar5_filterType.TabIndex = 325
        '
        'eqBar4_filterType
        '
        Me.eqBar4_filterType.BackColor = System.Drawing.SystemColors.Info
        Me.eqBar4_filterType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.eqBar4_filterType.FormattingEnabled = True
        Me.eqBar4_filterType.Items.AddRange(New Object() {"Peaking", "Low Shelf", "Hi Shelf", "-None-"})
        Me.eqBar4_filterType.Location = New System.Drawing.Point(361, 10)
        Me.eqBar4_filterType.Name = "eqBar4_filterType"
        Me.eqBar4_filterType.Size = New System.Drawing.Size(82, 21)
        Me.eqBar4_filterType.TabIndex = 324
        '
        'eqBar1_freq
        '
        Me.eqBar1_freq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar1_freq.Location = New System.Drawing.Point(91, 174)
        Me.eqBar1_freq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.eqBar1_freq.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.eqBar1_freq.Name = "eqBar1_freq"
        Me.eqBar1_freq.Size = New System.Drawing.Size(82, 20)
        Me.eqBar1_freq.TabIndex = 295
        Me.eqBar1_freq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar1_freq.ThousandsSeparator = True
        Me.eqBar1_freq.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'eqBar3_filterType
        '
        Me.eqBar3_filterType.BackColor = System.Drawing.SystemColors.Info
        Me.eqBar3_filterType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.eqBar3_filterType.FormattingEnabled = True
        Me.eqBar3_filterType.Items.AddRange(New Object() {"Peaking", "Low Shelf", "Hi Shelf", "-None-"})
        Me.eqBar3_filterType.Location = New System.Drawing.Point(271, 10)
        Me.eqBar3_filterType.Name = "eqBar3_filterType"
        Me.eqBar3_filterType.Size = New System.Drawing.Size(82, 21)
        Me.eqBar3_filterType.TabIndex = 323
        '
        'eqBar2_freq
        '
        Me.eqBar2_freq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar2_freq.Location = New System.Drawing.Point(181, 174)
        Me.eqBar2_freq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.eqBar2_freq.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.eqBar2_freq.Name = "eqBar2_freq"
        Me.eqBar2_freq.Size = New System.Drawing.Size(82, 20)
        Me.eqBar2_freq.TabIndex = 296
        Me.eqBar2_freq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar2_freq.ThousandsSeparator = True
        Me.eqBar2_freq.Value = New Decimal(New Integer() {140, 0, 0, 0})
        '
        'eqBar2_filterType
        '
        Me.eqBar2_filterType.BackColor = System.Drawing.SystemColors.Info
        Me.eqBar2_filterType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.eqBar2_filterType.FormattingEnabled = True
        Me.eqBar2_filterType.Items.AddRange(New Object() {"Peaking", "Low Shelf", "Hi Shelf", "-None-"})
        Me.eqBar2_filterType.Location = New System.Drawing.Point(181, 10)
        Me.eqBar2_filterType.Name = "eqBar2_filterType"
        Me.eqBar2_filterType.Size = New System.Drawing.Size(82, 21)
        Me.eqBar2_filterType.TabIndex = 322
        '
        'eqBar3_freq
        '
        Me.eqBar3_freq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar3_freq.Location = New System.Drawing.Point(271, 174)
        Me.eqBar3_freq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.eqBar3_freq.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.eqBar3_freq.Name = "eqBar3_freq"
        Me.eqBar3_freq.Size = New System.Drawing.Size(82, 20)
        Me.eqBar3_freq.TabIndex = 297
        Me.eqBar3_freq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar3_freq.ThousandsSeparator = True
        Me.eqBar3_freq.Value = New Decimal(New Integer() {350, 0, 0, 0})
        '
        'eqBar4_freq
        '
        Me.eqBar4_freq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar4_freq.Location = New System.Drawing.Point(361, 174)
        Me.eqBar4_freq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.eqBar4_freq.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.eqBar4_freq.Name = "eqBar4_freq"
        Me.eqBar4_freq.Size = New System.Drawing.Size(82, 20)
        Me.eqBar4_freq.TabIndex = 298
        Me.eqBar4_freq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar4_freq.ThousandsSeparator = True
        Me.eqBar4_freq.Value = New Decimal(New Integer() {820, 0, 0, 0})
        '
        'eqBar7_freq
        '
        Me.eqBar7_freq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar7_freq.Location = New System.Drawing.Point(631, 174)
        Me.eqBar7_freq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.eqBar7_freq.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.eqBar7_freq.Name = "eqBar7_freq"
        Me.eqBar7_freq.Size = New System.Drawing.Size(82, 20)
        Me.eqBar7_freq.TabIndex = 301
        Me.eqBar7_freq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar7_freq.ThousandsSeparator = True
        Me.eqBar7_freq.Value = New Decimal(New Integer() {12000, 0, 0, 0})
        '
        'eqBar7_QSlope
        '
        Me.eqBar7_QSlope.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar7_QSlope.DecimalPlaces = 2
        Me.eqBar7_QSlope.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar7_QSlope.Location = New System.Drawing.Point(631, 200)
        Me.eqBar7_QSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar7_QSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar7_QSlope.Name = "eqBar7_QSlope"
        Me.eqBar7_QSlope.Size = New System.Drawing.Size(82, 20)
        Me.eqBar7_QSlope.TabIndex = 315
        Me.eqBar7_QSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar7_QSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
        '
        'eqBar4_QSlope
        '
        Me.eqBar4_QSlope.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar4_QSlope.DecimalPlaces = 2
        Me.eqBar4_QSlope.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar4_QSlope.Location = New System.Drawing.Point(361, 200)
        Me.eqBar4_QSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar4_QSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar4_QSlope.Name = "eqBar4_QSlope"
        Me.eqBar4_QSlope.Size = New System.Drawing.Size(82, 20)
        Me.eqBar4_QSlope.TabIndex = 312
        Me.eqBar4_QSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar4_QSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
        '
        'eqBar3_QSlope
        '
        Me.eqBar3_QSlope.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar3_QSlope.DecimalPlaces = 2
        Me.eqBar3_QSlope.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar3_QSlope.Location = New System.Drawing.Point(271, 200)
        Me.eqBar3_QSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar3_QSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar3_QSlope.Name = "eqBar3_QSlope"
        Me.eqBar3_QSlope.Size = New System.Drawing.Size(82, 20)
        Me.eqBar3_QSlope.TabIndex = 311
        Me.eqBar3_QSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar3_QSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
        '
        'eqBar2_QSlope
        '
        Me.eqBar2_QSlope.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar2_QSlope.DecimalPlaces = 2
        Me.eqBar2_QSlope.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar2_QSlope.Location = New System.Drawing.Point(181, 200)
        Me.eqBar2_QSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar2_QSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar2_QSlope.Name = "eqBar2_QSlope"
        Me.eqBar2_QSlope.Size = New System.Drawing.Size(82, 20)
        Me.eqBar2_QSlope.TabIndex = 310
        Me.eqBar2_QSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar2_QSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
        '
        'eqBar1_QSlope
        '
        Me.eqBar1_QSlope.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar1_QSlope.DecimalPlaces = 2
        Me.eqBar1_QSlope.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar1_QSlope.Location = New System.Drawing.Point(91, 200)
        Me.eqBar1_QSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar1_QSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar1_QSlope.Name = "eqBar1_QSlope"
        Me.eqBar1_QSlope.Size = New System.Drawing.Size(82, 20)
        Me.eqBar1_QSlope.TabIndex = 309
        Me.eqBar1_QSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar1_QSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
        '
        'panelControlesEQ_coef_2
        '
        Me.panelControlesEQ_coef_2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelControlesEQ_coef_2.Controls.Add(Me.eqBar2_btn_discard)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.eqBar2_btn_edit)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.eqBar2_btn_load)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.Label42)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.Label43)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.Label44)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.Label45)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.Label46)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.eqBar2_A2)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.eqBar2_A1)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.eqBar2_B2)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.eqBar2_B1)
        Me.panelControlesEQ_coef_2.Controls.Add(Me.eqBar2_B0)
        Me.panelControlesEQ_coef_2.Location = New System.Drawing.Point(178, 227)
        Me.panelControlesEQ_coef_2.Name = "panelControlesEQ_coef_2"
        Me.panelControlesEQ_coef_2.Size = New System.Drawing.Size(85, 248)
        Me.panelControlesEQ_coef_2.TabIndex = 0
        Me.panelControlesEQ_coef_2.Visible = False
        '
        'eqBar2_btn_discard
        '
        Me.eqBar2_btn_discard.Enabled = False
        Me.eqBar2_btn_discard.Location = New System.Drawing.Point(43, 196)
        Me.eqBar2_btn_discard.Name = "eqBar2_btn_discard"
        Me.eqBar2_btn_discard.Size = New System.Drawing.Size(40, 23)
        Me.eqBar2_btn_discard.TabIndex = 11
        Me.eqBar2_btn_discard.Text = "Discard"
        Me.eqBar2_btn_discard.UseVisualStyleBackColor = True
        '
        'eqBar2_btn_edit
        '
        Me.eqBar2_btn_edit.Location = New System.Drawing.Point(24, 219)
        Me.eqBar2_btn_edit.Name = "eqBar2_btn_edit"
        Me.eqBar2_btn_edit.Size = New System.Drawing.Size(39, 23)
        Me.eqBar2_btn_edit.TabIndex = 12
        Me.eqBar2_btn_edit.Text = "Edit"
        Me.eqBar2_btn_edit.UseVisualStyleBackColor = True
        '
        'eqBar2_btn_load
        '
        Me.eqBar2_btn_load.Enabled = False
        Me.eqBar2_btn_load.Location = New System.Drawing.Point(3, 196)
        Me.eqBar2_btn_load.Name = "eqBar2_btn_load"
        Me.eqBar2_btn_load.Size = New System.Drawing.Size(39, 23)
        Me.eqBar2_btn_load.TabIndex = 10
        Me.eqBar2_btn_load.Text = "Load"
        Me.eqBar2_btn_load.UseVisualStyleBackColor = True
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Location = New System.Drawing.Point(4, 156)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(19, 13)
        Me.Label42.TabIndex = 8
        Me.Label42.Text = "a2"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Location = New System.Drawing.Point(4, 117)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(19, 13)
        Me.Label43.TabIndex = 6
        Me.Label43.Text = "a1"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(4, 80)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(19, 13)
        Me.Label44.TabIndex = 4
        Me.Label44.Text = "b2"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(4, 41)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(19, 13)
        Me.Label45.TabIndex = 2
        Me.Label45.Text = "b1"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(4, 2)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(19, 13)
        Me.Label46.TabIndex = 0
        Me.Label46.Text = "b0"
        '
        'eqBar2_A2
        '
        Me.eqBar2_A2.DecimalPlaces = 8
        Me.eqBar2_A2.Enabled = False
        Me.eqBar2_A2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar2_A2.Location = New System.Drawing.Point(3, 170)
        Me.eqBar2_A2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar2_A2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar2_A2.Name = "eqBar2_A2"
        Me.eqBar2_A2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar2_A2.TabIndex = 9
        '
        'eqBar2_A1
        '
        Me.eqBar2_A1.DecimalPlaces = 8
        Me.eqBar2_A1.Enabled = False
        Me.eqBar2_A1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar2_A1.Location = New System.Drawing.Point(3, 133)
        Me.eqBar2_A1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar2_A1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar2_A1.Name = "eqBar2_A1"
        Me.eqBar2_A1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar2_A1.TabIndex = 7
        '
        'eqBar2_B2
        '
        Me.eqBar2_B2.DecimalPlaces = 8
        Me.eqBar2_B2.Enabled = False
        Me.eqBar2_B2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar2_B2.Location = New System.Drawing.Point(3, 94)
        Me.eqBar2_B2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar2_B2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar2_B2.Name = "eqBar2_B2"
        Me.eqBar2_B2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar2_B2.TabIndex = 5
        '
        'eqBar2_B1
        '
        Me.eqBar2_B1.DecimalPlaces = 8
        Me.eqBar2_B1.Enabled = False
        Me.eqBar2_B1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar2_B1.Location = New System.Drawing.Point(3, 57)
        Me.eqBar2_B1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar2_B1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar2_B1.Name = "eqBar2_B1"
        Me.eqBar2_B1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar2_B1.TabIndex = 3
        '
        'eqBar2_B0
        '
        Me.eqBar2_B0.DecimalPlaces = 8
        Me.eqBar2_B0.Enabled = False
        Me.eqBar2_B0.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar2_B0.Location = New System.Drawing.Point(3, 18)
        Me.eqBar2_B0.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar2_B0.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar2_B0.Name = "eqBar2_B0"
        Me.eqBar2_B0.Size = New System.Drawing.Size(79, 20)
        Me.eqBar2_B0.TabIndex = 1
        '
        'panelControlesEQ_coef_4
        '
        Me.panelControlesEQ_coef_4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelControlesEQ_coef_4.Controls.Add(Me.eqBar4_btn_discard)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.eqBar4_btn_edit)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.eqBar4_btn_load)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.Label52)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.Label53)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.Label54)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.Label55)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.Label56)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.eqBar4_A2)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.eqBar4_A1)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.eqBar4_B2)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.eqBar4_B1)
        Me.panelControlesEQ_coef_4.Controls.Add(Me.eqBar4_B0)
        Me.panelControlesEQ_coef_4.Location = New System.Drawing.Point(361, 227)
        Me.panelControlesEQ_coef_4.Name = "panelControlesEQ_coef_4"
        Me.panelControlesEQ_coef_4.Size = New System.Drawing.Size(85, 248)
        Me.panelControlesEQ_coef_4.TabIndex = 0
        Me.panelControlesEQ_coef_4.Visible = False
        '
        'eqBar4_btn_discard
        '
        Me.eqBar4_btn_discard.Enabled = False
        Me.eqBar4_btn_discard.Location = New System.Drawing.Point(43, 196)
        Me.eqBar4_btn_discard.Name = "eqBar4_btn_discard"
        Me.eqBar4_btn_discard.Size = New System.Drawing.Size(40, 23)
        Me.eqBar4_btn_discard.TabIndex = 11
        Me.eqBar4_btn_discard.Text = "Discard"
        Me.eqBar4_btn_discard.UseVisualStyleBackColor = True
        '
        'eqBar4_btn_edit
        '
        Me.eqBar4_btn_edit.Location = New System.Drawing.Point(18, 219)
        Me.eqBar4_btn_edit.Name = "eqBar4_btn_edit"
        Me.eqBar4_btn_edit.Size = New System.Drawing.Size(39, 23)
        Me.eqBar4_btn_edit.TabIndex = 12
        Me.eqBar4_btn_edit.Text = "Edit"
        Me.eqBar4_btn_edit.UseVisualStyleBackColor = True
        '
        'eqBar4_btn_load
        '
        Me.eqBar4_btn_load.Enabled = False
        Me.eqBar4_btn_load.Location = New System.Drawing.Point(3, 196)
        Me.eqBar4_btn_load.Name = "eqBar4_btn_load"
        Me.eqBar4_btn_load.Size = New System.Drawing.Size(39, 23)
        Me.eqBar4_btn_load.TabIndex = 10
        Me.eqBar4_btn_load.Text = "Load"
        Me.eqBar4_btn_load.UseVisualStyleBackColor = True
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(4, 156)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(19, 13)
        Me.Label52.TabIndex = 8
        Me.Label52.Text = "a2"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(4, 117)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(19, 13)
        Me.Label53.TabIndex = 6
        Me.Label53.Text = "a1"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(4, 80)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(19, 13)
        Me.Label54.TabIndex = 4
        Me.Label54.Text = "b2"
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(4, 41)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(19, 13)
        Me.Label55.TabIndex = 2
        Me.Label55.Text = "b1"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(4, 2)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(19, 13)
        Me.Label56.TabIndex = 0
        Me.Label56.Text = "b0"
        '
        'eqBar4_A2
        '
        Me.eqBar4_A2.DecimalPlaces = 8
        Me.eqBar4_A2.Enabled = False
        Me.eqBar4_A2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar4_A2.Location = New System.Drawing.Point(3, 170)
        Me.eqBar4_A2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar4_A2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar4_A2.Name = "eqBar4_A2"
        Me.eqBar4_A2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar4_A2.TabIndex = 9
        '
        'eqBar4_A1
        '
        Me.eqBar4_A1.DecimalPlaces = 8
        Me.eqBar4_A1.Enabled = False
        Me.eqBar4_A1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar4_A1.Location = New System.Drawing.Point(3, 133)
        Me.eqBar4_A1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar4_A1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar4_A1.Name = "eqBar4_A1"
        Me.eqBar4_A1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar4_A1.TabIndex = 7
        '
        'eqBar4_B2
        '
        Me.eqBar4_B2.DecimalPlaces = 8
        Me.eqBar4_B2.Enabled = False
        Me.eqBar4_B2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar4_B2.Location = New System.Drawing.Point(3, 94)
        Me.eqBar4_B2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar4_B2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar4_B2.Name = "eqBar4_B2"
        Me.eqBar4_B2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar4_B2.TabIndex = 5
        '
        'eqBar4_B1
        '
        Me.eqBar4_B1.DecimalPlaces = 8
        Me.eqBar4_B1.Enabled = False
        Me.eqBar4_B1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar4_B1.Location = New System.Drawing.Point(3, 57)
        Me.eqBar4_B1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar4_B1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar4_B1.Name = "eqBar4_B1"
        Me.eqBar4_B1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar4_B1.TabIndex = 3
        '
        'eqBar4_B0
        '
        Me.eqBar4_B0.DecimalPlaces = 8
        Me.eqBar4_B0.Enabled = False
        Me.eqBar4_B0.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar4_B0.Location = New System.Drawing.Point(3, 18)
        Me.eqBar4_B0.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar4_B0.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar4_B0.Name = "eqBar4_B0"
        Me.eqBar4_B0.Size = New System.Drawing.Size(79, 20)
        Me.eqBar4_B0.TabIndex = 1
        '
        'panelControlesEQ_coef_5
        '
        Me.panelControlesEQ_coef_5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelControlesEQ_coef_5.Controls.Add(Me.eqBar5_btn_discard)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.eqBar5_btn_edit)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.eqBar5_btn_load)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.Label57)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.Label58)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.Label59)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.Label60)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.Label61)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.eqBar5_A2)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.eqBar5_A1)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.eqBar5_B2)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.eqBar5_B1)
        Me.panelControlesEQ_coef_5.Controls.Add(Me.eqBar5_B0)
        Me.panelControlesEQ_coef_5.Location = New System.Drawing.Point(450, 227)
        Me.panelControlesEQ_coef_5.Name = "panelControlesEQ_coef_5"
        Me.panelControlesEQ_coef_5.Size = New System.Drawing.Size(85, 248)
        Me.panelControlesEQ_coef_5.TabIndex = 0
        Me.panelControlesEQ_coef_5.Visible = False
        '
        'eqBar5_btn_discard
        '
        Me.eqBar5_btn_discard.Enabled = False
        Me.eqBar5_btn_discard.Location = New System.Drawing.Point(43, 196)
        Me.eqBar5_btn_discard.Name = "eqBar5_btn_discard"
        Me.eqBar5_btn_discard.Size = New System.Drawing.Size(40, 23)
        Me.eqBar5_btn_discard.TabIndex = 11
        Me.eqBar5_btn_discard.Text = "Discard"
        Me.eqBar5_btn_discard.UseVisualStyleBackColor = True
        '
        'eqBar5_btn_edit
        '
        Me.eqBar5_btn_edit.Location = New System.Drawing.Point(20, 219)
        Me.eqBar5_btn_edit.Name = "eqBar5_btn_edit"
        Me.eqBar5_btn_edit.Size = New System.Drawing.Size(39, 23)
        Me.eqBar5_btn_edit.TabIndex = 12
        Me.eqBar5_btn_edit.Text = "Edit"
        Me.eqBar5_btn_edit.UseVisualStyleBackColor = True
        '
        'eqBar5_btn_load
        '
        Me.eqBar5_btn_load.Enabled = False
        Me.eqBar5_btn_load.Location = New System.Drawing.Point(3, 196)
        Me.eqBar5_btn_load.Name = "eqBar5_btn_load"
        Me.eqBar5_btn_load.Size = New System.Drawing.Size(39, 23)
        Me.eqBar5_btn_load.TabIndex = 10
        Me.eqBar5_btn_load.Text = "Load"
        Me.eqBar5_btn_load.UseVisualStyleBackColor = True
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(4, 156)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(19, 13)
        Me.Label57.TabIndex = 8
        Me.Label57.Text = "a2"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(4, 117)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(19, 13)
        Me.Label58.TabIndex = 6
        Me.Label58.Text = "a1"
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(4, 80)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(19, 13)
        Me.Label59.TabIndex = 4
        Me.Label59.Text = "b2"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(4, 41)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(19, 13)
        Me.Label60.TabIndex = 2
        Me.Label60.Text = "b1"
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(4, 2)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(19, 13)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "b0"
        '
        'eqBar5_A2
        '
        Me.eqBar5_A2.DecimalPlaces = 8
        Me.eqBar5_A2.Enabled = False
        Me.eqBar5_A2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar5_A2.Location = New System.Drawing.Point(3, 170)
        Me.eqBar5_A2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar5_A2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar5_A2.Name = "eqBar5_A2"
        Me.eqBar5_A2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar5_A2.TabIndex = 9
        '
        'eqBar5_A1
        '
        Me.eqBar5_A1.DecimalPlaces = 8
        Me.eqBar5_A1.Enabled = False
        Me.eqBar5_A1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar5_A1.Location = New System.Drawing.Point(3, 133)
        Me.eqBar5_A1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar5_A1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar5_A1.Name = "eqBar5_A1"
        Me.eqBar5_A1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar5_A1.TabIndex = 7
        '
        'eqBar5_B2
        '
        Me.eqBar5_B2.DecimalPlaces = 8
        Me.eqBar5_B2.Enabled = False
        Me.eqBar5_B2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar5_B2.Location = New System.Drawing.Point(3, 94)
        Me.eqBar5_B2.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar5_B2.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar5_B2.Name = "eqBar5_B2"
        Me.eqBar5_B2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar5_B2.TabIndex = 5
        '
        'eqBar5_B1
        '
        Me.eqBar5_B1.DecimalPlaces = 8
        Me.eqBar5_B1.Enabled = False
        Me.eqBar5_B1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar5_B1.Location = New System.Drawing.Point(3, 57)
        Me.eqBar5_B1.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar5_B1.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar5_B1.Name = "eqBar5_B1"
        Me.eqBar5_B1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar5_B1.TabIndex = 3
        '
        'eqBar5_B0
        '
        Me.eqBar5_B0.DecimalPlaces = 8
        Me.eqBar5_B0.Enabled = False
        Me.eqBar5_B0.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar5_B0.Location = New System.Drawing.Point(3, 18)
        Me.eqBar5_B0.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.eqBar5_B0.Minimum = New Decimal(New Integer() {15, 0, 0, -2147483648})
        Me.eqBar5_B0.Name = "eqBar5_B0"
        Me.eqBar5_B0.Size = New System.Drawing.Size(79, 20)
        Me.eqBar5_B0.TabIndex = 1
        '
        'eqBar5_freq
        '
        Me.eqBar5_freq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar5_freq.Location = New System.Drawing.Point(451, 174)
        Me.eqBar5_freq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.eqBar5_freq.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.eqBar5_freq.Name = "eqBar5_freq"
        Me.eqBar5_freq.Size = New System.Drawing.Size(82, 20)
        Me.eqBar5_freq.TabIndex = 299
        Me.eqBar5_freq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar5_freq.ThousandsSeparator = True
        Me.eqBar5_freq.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'eqBar6_freq
        '
        Me.eqBar6_freq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar6_freq.Location = New System.Drawing.Point(541, 174)
        Me.eqBar6_freq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.eqBar6_freq.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.eqBar6_freq.Name = "eqBar6_freq"
        Me.eqBar6_freq.Size = New System.Drawing.Size(82, 20)
        Me.eqBar6_freq.TabIndex = 300
        Me.eqBar6_freq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar6_freq.ThousandsSeparator = True
        Me.eqBar6_freq.Value = New Decimal(New Integer() {5000, 0, 0, 0})
        '
        'eqBar6_QSlope
        '
        Me.eqBar6_QSlope.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar6_QSlope.DecimalPlaces = 2
        Me.eqBar6_QSlope.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar6_QSlope.Location = New System.Drawing.Point(541, 200)
        Me.eqBar6_QSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar6_QSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar6_QSlope.Name = "eqBar6_QSlope"
        Me.eqBar6_QSlope.Size = New System.Drawing.Size(82, 20)
        Me.eqBar6_QSlope.TabIndex = 314
        Me.eqBar6_QSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar6_QSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
        '
        'eqBar5_QSlope
        '
        Me.eqBar5_QSlope.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar5_QSlope.DecimalPlaces = 2
        Me.eqBar5_QSlope.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar5_QSlope.Location = New System.Drawing.Point(451, 200)
        Me.eqBar5_QSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar5_QSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar5_QSlope.Name = "eqBar5_QSlope"
        Me.eqBar5_QSlope.Size = New System.Drawing.Size(82, 20)
        Me.eqBar5_QSlope.TabIndex = 313
        Me.eqBar5_QSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar5_QSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
        '
        'eqBar7_boost
        '
        Me.eqBar7_boost.Location = New System.Drawing.Point(650, 44)
        Me.eqBar7_boost.Minimum = -10
        Me.eqBar7_boost.Name = "eqBar7_boost"
        Me.eqBar7_boost.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.eqBar7_boost.Size = New System.Drawing.Size(45, 124)
        Me.eqBar7_boost.TabIndex = 294
        Me.eqBar7_boost.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'eqBar6_boost
        '
        Me.eqBar6_boost.Location = New System.Drawing.Point(560, 44)
        Me.eqBar6_boost.Minimum = -10
        Me.eqBar6_boost.Name = "eqBar6_boost"
        Me.eqBar6_boost.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.eqBar6_boost.Size = New System.Drawing.Size(45, 124)
        Me.eqBar6_boost.TabIndex = 293
        Me.eqBar6_boost.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'eqBar5_boost
        '
        Me.eqBar5_boost.Location = New System.Drawing.Point(470, 44)
        Me.eqBar5_boost.Minimum = -10
        Me.eqBar5_boost.Name = "eqBar5_boost"
        Me.eqBar5_boost.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.eqBar5_boost.Size = New System.Drawing.Size(45, 124)
        Me.eqBar5_boost.TabIndex = 289
        Me.eqBar5_boost.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'eqBar4_boost
        '
        Me.eqBar4_boost.Location = New System.Drawing.Point(380, 44)
        Me.eqBar4_boost.Minimum = -10
        Me.eqBar4_boost.Name = "eqBar4_boost"
        Me.eqBar4_boost.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.eqBar4_boost.Size = New System.Drawing.Size(45, 124)
        Me.eqBar4_boost.TabIndex = 291
        Me.eqBar4_boost.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'panelControlesEQ_coef_1
        '
        Me.panelControlesEQ_coef_1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panelControlesEQ_coef_1.Controls.Add(Me.eqBar1_btn_discard)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.eqBar1_btn_edit)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.eqBar1_btn_load)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.Label41)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.Label40)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.Label39)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.Label38)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.Label37)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.eqBar1_A2)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.eqBar1_A1)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.eqBar1_B2)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.eqBar1_B1)
        Me.panelControlesEQ_coef_1.Controls.Add(Me.eqBar1_B0)
        Me.panelControlesEQ_coef_1.Location = New System.Drawing.Point(88, 226)
        Me.panelControlesEQ_coef_1.Name = "panelControlesEQ_coef_1"
        Me.panelControlesEQ_coef_1.Size = New System.Drawing.Size(85, 248)
        Me.panelControlesEQ_coef_1.TabIndex = 0
        Me.panelControlesEQ_coef_1.Visible = False
        '
        'eqBar1_btn_discard
        '
        Me.eqBar1_btn_discard.Enabled = False
        Me.eqBar1_btn_discard.Location = New System.Drawing.Point(43, 196)
        Me.eqBar1_btn_discard.Name = "eqBar1_btn_discard"
        Me.eqBar1_btn_discard.Size = New System.Drawing.Size(40, 23)
        Me.eqBar1_btn_discard.TabIndex = 11
        Me.eqBar1_btn_discard.Text = "Discard"
        Me.eqBar1_btn_discard.UseVisualStyleBackColor = True
        '
        'eqBar1_btn_edit
        '
        Me.eqBar1_btn_edit.Location = New System.Drawing.Point(22, 219)
        Me.eqBar1_btn_edit.Name = "eqBar1_btn_edit"
        Me.eqBar1_btn_edit.Size = New System.Drawing.Size(39, 23)
        Me.eqBar1_btn_edit.TabIndex = 12
        Me.eqBar1_btn_edit.Text = "Edit"
        Me.eqBar1_btn_edit.UseVisualStyleBackColor = True
        '
        'eqBar1_btn_load
        '
        Me.eqBar1_btn_load.Enabled = False
        Me.eqBar1_btn_load.Location = New System.Drawing.Point(3, 196)
        Me.eqBar1_btn_load.Name = "eqBar1_btn_load"
        Me.eqBar1_btn_load.Size = New System.Drawing.Size(39, 23)
        Me.eqBar1_btn_load.TabIndex = 10
        Me.eqBar1_btn_load.Text = "Load"
        Me.eqBar1_btn_load.UseVisualStyleBackColor = True
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(4, 156)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(19, 13)
        Me.Label41.TabIndex = 8
        Me.Label41.Text = "a2"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(4, 117)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(19, 13)
        Me.Label40.TabIndex = 6
        Me.Label40.Text = "a1"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(4, 80)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(19, 13)
        Me.Label39.TabIndex = 4
        Me.Label39.Text = "b2"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(4, 41)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(19, 13)
        Me.Label38.TabIndex = 2
        Me.Label38.Text = "b1"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(4, 2)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(19, 13)
        Me.Label37.TabIndex = 0
        Me.Label37.Text = "b0"
        '
        'eqBar1_A2
        '
        Me.eqBar1_A2.DecimalPlaces = 8
        Me.eqBar1_A2.Enabled = False
        Me.eqBar1_A2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar1_A2.Location = New System.Drawing.Point(3, 170)
        Me.eqBar1_A2.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar1_A2.Minimum = New Decimal(New Integer() {16, 0, 0, -2147483648})
        Me.eqBar1_A2.Name = "eqBar1_A2"
        Me.eqBar1_A2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar1_A2.TabIndex = 9
        '
        'eqBar1_A1
        '
        Me.eqBar1_A1.DecimalPlaces = 8
        Me.eqBar1_A1.Enabled = False
        Me.eqBar1_A1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar1_A1.Location = New System.Drawing.Point(3, 133)
        Me.eqBar1_A1.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar1_A1.Minimum = New Decimal(New Integer() {16, 0, 0, -2147483648})
        Me.eqBar1_A1.Name = "eqBar1_A1"
        Me.eqBar1_A1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar1_A1.TabIndex = 7
        '
        'eqBar1_B2
        '
        Me.eqBar1_B2.DecimalPlaces = 8
        Me.eqBar1_B2.Enabled = False
        Me.eqBar1_B2.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar1_B2.Location = New System.Drawing.Point(3, 94)
        Me.eqBar1_B2.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar1_B2.Minimum = New Decimal(New Integer() {16, 0, 0, -2147483648})
        Me.eqBar1_B2.Name = "eqBar1_B2"
        Me.eqBar1_B2.Size = New System.Drawing.Size(79, 20)
        Me.eqBar1_B2.TabIndex = 5
        '
        'eqBar1_B1
        '
        Me.eqBar1_B1.DecimalPlaces = 8
        Me.eqBar1_B1.Enabled = False
        Me.eqBar1_B1.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar1_B1.Location = New System.Drawing.Point(3, 57)
        Me.eqBar1_B1.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar1_B1.Minimum = New Decimal(New Integer() {16, 0, 0, -2147483648})
        Me.eqBar1_B1.Name = "eqBar1_B1"
        Me.eqBar1_B1.Size = New System.Drawing.Size(79, 20)
        Me.eqBar1_B1.TabIndex = 3
        '
        'eqBar1_B0
        '
        Me.eqBar1_B0.DecimalPlaces = 8
        Me.eqBar1_B0.Enabled = False
        Me.eqBar1_B0.Increment = New Decimal(New Integer() {1, 0, 0, 524288})
        Me.eqBar1_B0.Location = New System.Drawing.Point(3, 18)
        Me.eqBar1_B0.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar1_B0.Minimum = New Decimal(New Integer() {16, 0, 0, -2147483648})
        Me.eqBar1_B0.Name = "eqBar1_B0"
        Me.eqBar1_B0.Size = New System.Drawing.Size(79, 20)
        Me.eqBar1_B0.TabIndex = 1
        '
        'groupVolume
        '
        Me.groupVolume.Controls.Add(Me.btnMuteOFF)
        Me.groupVolume.Controls.Add(Me.btnMuteON)
        Me.groupVolume.Controls.Add(Me.labelMute)
        Me.groupVolume.Controls.Add(Label9)
        Me.groupVolume.Controls.Add(Label8)
        Me.groupVolume.Controls.Add(Me.labelGain)
        Me.groupVolume.Controls.Add(Me.scrollGain)
        Me.groupVolume.Location = New System.Drawing.Point(10, 10)
        Me.groupVolume.Name = "groupVolume"
        Me.groupVolume.Size = New System.Drawing.Size(130, 189)
        Me.groupVolume.TabIndex = 290
        Me.groupVolume.TabStop = False
        Me.groupVolume.Text = "Channel Volume"
        '
        'btnMuteOFF
        '
        Me.btnMuteOFF.Location = New System.Drawing.Point(86, 150)
        Me.btnMuteOFF.Name = "btnMuteOFF"
        Me.btnMuteOFF.Size = New System.Drawing.Size(41, 20)
        Me.btnMuteOFF.TabIndex = 336
        Me.btnMuteOFF.Text = "OFF"
        Me.btnMuteOFF.UseVisualStyleBackColor = True
        '
        'btnMuteON
        '
        Me.btnMuteON.Location = New System.Drawing.Point(46, 150)
        Me.btnMuteON.Name = "btnMuteON"
        Me.btnMuteON.Size = New System.Drawing.Size(41, 20)
        Me.btnMuteON.TabIndex = 335
        Me.btnMuteON.Text = "ON"
        Me.btnMuteON.UseVisualStyleBackColor = True
        '
        'labelMute
        '
        Me.labelMute.AutoSize = True
        Me.labelMute.Location = New System.Drawing.Point(7, 153)
        Me.labelMute.Name = "labelMute"
        Me.labelMute.Size = New System.Drawing.Size(38, 13)
        Me.labelMute.TabIndex = 334
        Me.labelMute.Text = "MUTE"
        '
        'groupLoudness
        '
        Me.groupLoudness.Controls.Add(Me.panelLoudness)
        Me.groupLoudness.Controls.Add(Me.checkLoudnessEnable)
        Me.groupLoudness.Location = New System.Drawing.Point(148, 10)
        Me.groupLoudness.Name = "groupLoudness"
        Me.groupLoudness.Size = New System.Drawing.Size(291, 189)
        Me.groupLoudness.TabIndex = 291
        Me.groupLoudness.TabStop = False
        Me.groupLoudness.Text = "Loudness"
        '
        'panelLoudness
        '
        Me.panelLoudness.Controls.Add(Label19)
        Me.panelLoudness.Controls.Add(Me.GroupBox4)
        Me.panelLoudness.Controls.Add(Me.GroupBox5)
        Me.panelLoudness.Controls.Add(Me.scrollLoudnessLevel)
        Me.panelLoudness.Controls.Add(Label10)
        Me.panelLoudness.Controls.Add(Me.labelLoudnessLevel)
        Me.panelLoudness.Controls.Add(Label11)
        Me.panelLoudness.Location = New System.Drawing.Point(12, 19)
        Me.panelLoudness.Name = "panelLoudness"
        Me.panelLoudness.Size = New System.Drawing.Size(267, 147)
        Me.panelLoudness.TabIndex = 333
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Label13)
        Me.GroupBox4.Controls.Add(Me.numLoBoost)
        Me.GroupBox4.Controls.Add(Label14)
        Me.GroupBox4.Controls.Add(Me.numLoFreq)
        Me.GroupBox4.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox4.Location = New System.Drawing.Point(96, -2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(166, 69)
        Me.GroupBox4.TabIndex = 333
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Low Pass"
        '
        'numLoBoost
        '
        Me.numLoBoost.BackColor = System.Drawing.SystemColors.Info
        Me.numLoBoost.DecimalPlaces = 1
        Me.numLoBoost.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numLoBoost.Location = New System.Drawing.Point(92, 17)
        Me.numLoBoost.Maximum = New Decimal(New Integer() {96, 0, 0, 0})
        Me.numLoBoost.Name = "numLoBoost"
        Me.numLoBoost.Size = New System.Drawing.Size(64, 20)
        Me.numLoBoost.TabIndex = 343
        Me.numLoBoost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numLoFreq
        '
        Me.numLoFreq.BackColor = System.Drawing.SystemColors.Info
        Me.numLoFreq.Location = New System.Drawing.Point(92, 43)
        Me.numLoFreq.Maximum = New Decimal(New Integer() {60, 0, 0, 0})
        Me.numLoFreq.Name = "numLoFreq"
        Me.numLoFreq.Size = New System.Drawing.Size(64, 20)
        Me.numLoFreq.TabIndex = 345
        Me.numLoFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numLoFreq.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Label17)
        Me.GroupBox5.Controls.Add(Me.numHiBoost)
        Me.GroupBox5.Controls.Add(Label18)
        Me.GroupBox5.Controls.Add(Me.numHiFreq)
        Me.GroupBox5.ForeColor = System.Drawing.Color.Blue
        Me.GroupBox5.Location = New System.Drawing.Point(96, 73)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(166, 69)
        Me.GroupBox5.TabIndex = 347
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "High Pass"
        '
        'numHiBoost
        '
        Me.numHiBoost.BackColor = System.Drawing.SystemColors.Info
        Me.numHiBoost.DecimalPlaces = 1
        Me.numHiBoost.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numHiBoost.Location = New System.Drawing.Point(92, 17)
        Me.numHiBoost.Maximum = New Decimal(New Integer() {96, 0, 0, 0})
        Me.numHiBoost.Name = "numHiBoost"
        Me.numHiBoost.Size = New System.Drawing.Size(64, 20)
        Me.numHiBoost.TabIndex = 343
        Me.numHiBoost.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numHiFreq
        '
        Me.numHiFreq.BackColor = System.Drawing.SystemColors.Info
        Me.numHiFreq.Location = New System.Drawing.Point(92, 43)
        Me.numHiFreq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.numHiFreq.Minimum = New Decimal(New Integer() {7000, 0, 0, 0})
        Me.numHiFreq.Name = "numHiFreq"
        Me.numHiFreq.Size = New System.Drawing.Size(64, 20)
        Me.numHiFreq.TabIndex = 345
        Me.numHiFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numHiFreq.Value = New Decimal(New Integer() {24000, 0, 0, 0})
        '
        'scrollLoudnessLevel
        '
        Me.scrollLoudnessLevel.Location = New System.Drawing.Point(38, 37)
        Me.scrollLoudnessLevel.Maximum = 0
        Me.scrollLoudnessLevel.Minimum = -50
        Me.scrollLoudnessLevel.Name = "scrollLoudnessLevel"
        Me.scrollLoudnessLevel.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.scrollLoudnessLevel.Size = New System.Drawing.Size(45, 104)
        Me.scrollLoudnessLevel.TabIndex = 321
        Me.scrollLoudnessLevel.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'labelLoudnessLevel
        '
        Me.labelLoudnessLevel.AutoSize = True
        Me.labelLoudnessLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLoudnessLevel.Location = New System.Drawing.Point(51, 21)
        Me.labelLoudnessLevel.Name = "labelLoudnessLevel"
        Me.labelLoudnessLevel.Size = New System.Drawing.Size(15, 15)
        Me.labelLoudnessLevel.TabIndex = 321
        Me.labelLoudnessLevel.Text = "0"
        '
        'checkLoudnessEnable
        '
        Me.checkLoudnessEnable.AutoSize = True
        Me.checkLoudnessEnable.Checked = True
        Me.checkLoudnessEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkLoudnessEnable.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.checkLoudnessEnable.Location = New System.Drawing.Point(70, -1)
        Me.checkLoudnessEnable.Name = "checkLoudnessEnable"
        Me.checkLoudnessEnable.Size = New System.Drawing.Size(59, 17)
        Me.checkLoudnessEnable.TabIndex = 331
        Me.checkLoudnessEnable.Text = "Enable"
        Me.checkLoudnessEnable.UseVisualStyleBackColor = True
        '
        'groupHardClip
        '
        Me.groupHardClip.Controls.Add(Label16)
        Me.groupHardClip.Controls.Add(Me.numHardClipLOW)
        Me.groupHardClip.Controls.Add(Label15)
        Me.groupHardClip.Controls.Add(Me.numHardClipHI)
        Me.groupHardClip.Location = New System.Drawing.Point(641, 107)
        Me.groupHardClip.Name = "groupHardClip"
        Me.groupHardClip.Size = New System.Drawing.Size(176, 92)
        Me.groupHardClip.TabIndex = 332
        Me.groupHardClip.TabStop = False
        Me.groupHardClip.Text = "Hard Clip"
        '
        'numHardClipLOW
        '
        Me.numHardClipLOW.BackColor = System.Drawing.SystemColors.Info
        Me.numHardClipLOW.DecimalPlaces = 2
        Me.numHardClipLOW.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numHardClipLOW.Location = New System.Drawing.Point(92, 53)
        Me.numHardClipLOW.Minimum = New Decimal(New Integer() {16, 0, 0, -2147483648})
        Me.numHardClipLOW.Name = "numHardClipLOW"
        Me.numHardClipLOW.Size = New System.Drawing.Size(64, 20)
        Me.numHardClipLOW.TabIndex = 341
        Me.numHardClipLOW.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numHardClipLOW.Value = New Decimal(New Integer() {2, 0, 0, -2147483648})
        '
        'numHardClipHI
        '
        Me.numHardClipHI.BackColor = System.Drawing.SystemColors.Info
        Me.numHardClipHI.DecimalPlaces = 2
        Me.numHardClipHI.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numHardClipHI.Location = New System.Drawing.Point(92, 27)
        Me.numHardClipHI.Minimum = New Decimal(New Integer() {16, 0, 0, -2147483648})
        Me.numHardClipHI.Name = "numHardClipHI"
        Me.numHardClipHI.Size = New System.Drawing.Size(64, 20)
        Me.numHardClipHI.TabIndex = 339
        Me.numHardClipHI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numHardClipHI.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'groupLimiter
        '
        Me.groupLimiter.Controls.Add(Me.checkLimiterEnable)
        Me.groupLimiter.Controls.Add(Me.panelLimiter)
        Me.groupLimiter.Location = New System.Drawing.Point(445, 107)
        Me.groupLimiter.Name = "groupLimiter"
        Me.groupLimiter.Size = New System.Drawing.Size(190, 92)
        Me.groupLimiter.TabIndex = 333
        Me.groupLimiter.TabStop = False
        Me.groupLimiter.Text = "Limiter"
        '
        'checkLimiterEnable
        '
        Me.checkLimiterEnable.AutoSize = True
        Me.checkLimiterEnable.Checked = True
        Me.checkLimiterEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkLimiterEnable.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.checkLimiterEnable.Location = New System.Drawing.Point(99, 0)
        Me.checkLimiterEnable.Name = "checkLimiterEnable"
        Me.checkLimiterEnable.Size = New System.Drawing.Size(59, 17)
        Me.checkLimiterEnable.TabIndex = 334
        Me.checkLimiterEnable.Text = "Enable"
        Me.checkLimiterEnable.UseVisualStyleBackColor = True
        '
        'panelLimiter
        '
        Me.panelLimiter.Controls.Add(Me.numThreshold_limiter)
        Me.panelLimiter.Controls.Add(Label22)
        Me.panelLimiter.Controls.Add(Me.numDecay_limiter)
        Me.panelLimiter.Controls.Add(Label21)
        Me.panelLimiter.Controls.Add(Me.numRMSTC_limiter)
        Me.panelLimiter.Controls.Add(Label20)
        Me.panelLimiter.Location = New System.Drawing.Point(7, 14)
        Me.panelLimiter.Name = "panelLimiter"
        Me.panelLimiter.Size = New System.Drawing.Size(177, 67)
        Me.panelLimiter.TabIndex = 0
        '
        'numThreshold_limiter
        '
        Me.numThreshold_limiter.BackColor = System.Drawing.SystemColors.Info
        Me.numThreshold_limiter.DecimalPlaces = 1
        Me.numThreshold_limiter.Location = New System.Drawing.Point(96, 46)
        Me.numThreshold_limiter.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numThreshold_limiter.Minimum = New Decimal(New Integer() {24, 0, 0, -2147483648})
        Me.numThreshold_limiter.Name = "numThreshold_limiter"
        Me.numThreshold_limiter.Size = New System.Drawing.Size(64, 20)
        Me.numThreshold_limiter.TabIndex = 351
        Me.numThreshold_limiter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numDecay_limiter
        '
        Me.numDecay_limiter.BackColor = System.Drawing.SystemColors.Info
        Me.numDecay_limiter.Location = New System.Drawing.Point(96, 25)
        Me.numDecay_limiter.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.numDecay_limiter.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numDecay_limiter.Name = "numDecay_limiter"
        Me.numDecay_limiter.Size = New System.Drawing.Size(64, 20)
        Me.numDecay_limiter.TabIndex = 349
        Me.numDecay_limiter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numDecay_limiter.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'numRMSTC_limiter
        '
        Me.numRMSTC_limiter.BackColor = System.Drawing.SystemColors.Info
        Me.numRMSTC_limiter.Location = New System.Drawing.Point(96, 3)
        Me.numRMSTC_limiter.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numRMSTC_limiter.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRMSTC_limiter.Name = "numRMSTC_limiter"
        Me.numRMSTC_limiter.Size = New System.Drawing.Size(64, 20)
        Me.numRMSTC_limiter.TabIndex = 347
        Me.numRMSTC_limiter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRMSTC_limiter.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'groupToneGen
        '
        Me.groupToneGen.Controls.Add(Label23)
        Me.groupToneGen.Controls.Add(Me.rbToneOFF)
        Me.groupToneGen.Controls.Add(Me.numToneFreq)
        Me.groupToneGen.Controls.Add(Me.rbToneOn)
        Me.groupToneGen.Location = New System.Drawing.Point(641, 10)
        Me.groupToneGen.Name = "groupToneGen"
        Me.groupToneGen.Size = New System.Drawing.Size(176, 92)
        Me.groupToneGen.TabIndex = 334
        Me.groupToneGen.TabStop = False
        Me.groupToneGen.Text = "Tone Generator"
        '
        'rbToneOFF
        '
        Me.rbToneOFF.AutoSize = True
        Me.rbToneOFF.Checked = True
        Me.rbToneOFF.Location = New System.Drawing.Point(92, 55)
        Me.rbToneOFF.Name = "rbToneOFF"
        Me.rbToneOFF.Size = New System.Drawing.Size(45, 17)
        Me.rbToneOFF.TabIndex = 1
        Me.rbToneOFF.TabStop = True
        Me.rbToneOFF.Text = "OFF"
        Me.rbToneOFF.UseVisualStyleBackColor = True
        '
        'numToneFreq
        '
        Me.numToneFreq.BackColor = System.Drawing.SystemColors.Info
        Me.numToneFreq.DecimalPlaces = 2
        Me.numToneFreq.Location = New System.Drawing.Point(92, 26)
        Me.numToneFreq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.numToneFreq.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numToneFreq.Name = "numToneFreq"
        Me.numToneFreq.Size = New System.Drawing.Size(76, 20)
        Me.numToneFreq.TabIndex = 347
        Me.numToneFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numToneFreq.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'rbToneOn
        '
        Me.rbToneOn.AutoSize = True
        Me.rbToneOn.Location = New System.Drawing.Point(45, 54)
        Me.rbToneOn.Name = "rbToneOn"
        Me.rbToneOn.Size = New System.Drawing.Size(41, 17)
        Me.rbToneOn.TabIndex = 0
        Me.rbToneOn.Text = "ON"
        Me.rbToneOn.UseVisualStyleBackColor = True
        '
        'groupFilter
        '
        Me.groupFilter.Controls.Add(Me.panelFilter)
        Me.groupFilter.Controls.Add(Me.checkFilterEnable)
        Me.groupFilter.Location = New System.Drawing.Point(824, 10)
        Me.groupFilter.Name = "groupFilter"
        Me.groupFilter.Size = New System.Drawing.Size(199, 189)
        Me.groupFilter.TabIndex = 349
        Me.groupFilter.TabStop = False
        Me.groupFilter.Text = "Filter"
        '
        'panelFilter
        '
        Me.panelFilter.Controls.Add(Me.comboFilterType)
        Me.panelFilter.Controls.Add(Me.numFilterQSlope)
        Me.panelFilter.Controls.Add(Label30)
        Me.panelFilter.Controls.Add(Me.numFilterGain)
        Me.panelFilter.Controls.Add(Me.numFilterFreq)
        Me.panelFilter.Controls.Add(Label26)
        Me.panelFilter.Controls.Add(Label28)
        Me.panelFilter.Controls.Add(Label27)
        Me.panelFilter.Location = New System.Drawing.Point(6, 40)
        Me.panelFilter.Name = "panelFilter"
        Me.panelFilter.Size = New System.Drawing.Size(187, 127)
        Me.panelFilter.TabIndex = 350
        '
        'comboFilterType
        '
        Me.comboFilterType.BackColor = System.Drawing.SystemColors.Info
        Me.comboFilterType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.comboFilterType.FormattingEnabled = True
        Me.comboFilterType.Items.AddRange(New Object() {"Low Pass", "High Pass", "LP-Shelv", "HP-Shelv", "LP_Butter", "HP_Butter"})
        Me.comboFilterType.Location = New System.Drawing.Point(89, 8)
        Me.comboFilterType.Name = "comboFilterType"
        Me.comboFilterType.Size = New System.Drawing.Size(82, 21)
        Me.comboFilterType.TabIndex = 337
        '
        'numFilterQSlope
        '
        Me.numFilterQSlope.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.numFilterQSlope.DecimalPlaces = 2
        Me.numFilterQSlope.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numFilterQSlope.Location = New System.Drawing.Point(89, 93)
        Me.numFilterQSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.numFilterQSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numFilterQSlope.Name = "numFilterQSlope"
        Me.numFilterQSlope.Size = New System.Drawing.Size(82, 20)
        Me.numFilterQSlope.TabIndex = 340
        Me.numFilterQSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numFilterQSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
        '
        'numFilterGain
        '
        Me.numFilterGain.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.numFilterGain.Location = New System.Drawing.Point(89, 65)
        Me.numFilterGain.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numFilterGain.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.numFilterGain.Name = "numFilterGain"
        Me.numFilterGain.Size = New System.Drawing.Size(82, 20)
        Me.numFilterGain.TabIndex = 339
        Me.numFilterGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numFilterFreq
        '
        Me.numFilterFreq.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.numFilterFreq.Location = New System.Drawing.Point(89, 37)
        Me.numFilterFreq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.numFilterFreq.Minimum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.numFilterFreq.Name = "numFilterFreq"
        Me.numFilterFreq.Size = New System.Drawing.Size(82, 20)
        Me.numFilterFreq.TabIndex = 338
        Me.numFilterFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numFilterFreq.ThousandsSeparator = True
        Me.numFilterFreq.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'checkFilterEnable
        '
        Me.checkFilterEnable.AutoSize = True
        Me.checkFilterEnable.Checked = True
        Me.checkFilterEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkFilterEnable.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.checkFilterEnable.Location = New System.Drawing.Point(60, 0)
        Me.checkFilterEnable.Name = "checkFilterEnable"
        Me.checkFilterEnable.Size = New System.Drawing.Size(59, 17)
        Me.checkFilterEnable.TabIndex = 335
        Me.checkFilterEnable.Text = "Enable"
        Me.checkFilterEnable.UseVisualStyleBackColor = True
        '
        'groupMixer
        '
        Me.groupMixer.Controls.Add(Me.checkNoiseMute)
        Me.groupMixer.Controls.Add(Label32)
        Me.groupMixer.Controls.Add(Me.labelNoiseLevel)
        Me.groupMixer.Controls.Add(Me.scrollNoiseLevel)
        Me.groupMixer.Controls.Add(Me.labelLineLevel)
        Me.groupMixer.Controls.Add(Me.labelToneLevel)
        Me.groupMixer.Controls.Add(Label31)
        Me.groupMixer.Controls.Add(Label29)
        Me.groupMixer.Controls.Add(Me.scrollLineLevel)
        Me.groupMixer.Controls.Add(Me.scrollToneLevel)
        Me.groupMixer.Controls.Add(Label24)
        Me.groupMixer.Controls.Add(Label25)
        Me.groupMixer.Location = New System.Drawing.Point(754, 206)
        Me.groupMixer.Name = "groupMixer"
        Me.groupMixer.Size = New System.Drawing.Size(270, 147)
        Me.groupMixer.TabIndex = 343
        Me.groupMixer.TabStop = False
        Me.groupMixer.Text = "Mixer"
        '
        'checkNoiseMute
        '
        Me.checkNoiseMute.AutoSize = True
        Me.checkNoiseMute.Checked = True
        Me.checkNoiseMute.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkNoiseMute.Location = New System.Drawing.Point(136, 123)
        Me.checkNoiseMute.Name = "checkNoiseMute"
        Me.checkNoiseMute.Size = New System.Drawing.Size(80, 17)
        Me.checkNoiseMute.TabIndex = 352
        Me.checkNoiseMute.Text = "Mute Noise"
        Me.checkNoiseMute.UseVisualStyleBackColor = True
        '
        'labelNoiseLevel
        '
        Me.labelNoiseLevel.AutoSize = True
        Me.labelNoiseLevel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelNoiseLevel.Location = New System.Drawing.Point(214, 102)
        Me.labelNoiseLevel.Name = "labelNoiseLevel"
        Me.labelNoiseLevel.Size = New System.Drawing.Size(13, 13)
        Me.labelNoiseLevel.TabIndex = 351
        Me.labelNoiseLevel.Text = "0"
        '
        'scrollNoiseLevel
        '
        Me.scrollNoiseLevel.Location = New System.Drawing.Point(128, 83)
        Me.scrollNoiseLevel.Maximum = 0
        Me.scrollNoiseLevel.Minimum = -100
        Me.scrollNoiseLevel.Name = "scrollNoiseLevel"
        Me.scrollNoiseLevel.Size = New System.Drawing.Size(91, 45)
        Me.scrollNoiseLevel.TabIndex = 350
        Me.scrollNoiseLevel.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'scrollLineLevel
        '
        Me.scrollLineLevel.Location = New System.Drawing.Point(128, 51)
        Me.scrollLineLevel.Maximum = 0
        Me.scrollLineLevel.Minimum = -100
        Me.scrollLineLevel.Name = "scrollLineLevel"
        Me.scrollLineLevel.Size = New System.Drawing.Size(91, 45)
        Me.scrollLineLevel.TabIndex = 344
        Me.scrollLineLevel.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'scrollToneLevel
        '
        Me.scrollToneLevel.Location = New System.Drawing.Point(128, 18)
        Me.scrollToneLevel.Maximum = 0
        Me.scrollToneLevel.Minimum = -100
        Me.scrollToneLevel.Name = "scrollToneLevel"
        Me.scrollToneLevel.Size = New System.Drawing.Size(91, 45)
        Me.scrollToneLevel.TabIndex = 343
        Me.scrollToneLevel.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Enabled = True
        '
        'groupNoise
        '
        Me.groupNoise.Controls.Add(Me.ComboNoiseType)
        Me.groupNoise.Controls.Add(Label12)
        Me.groupNoise.Location = New System.Drawing.Point(754, 373)
        Me.groupNoise.Name = "groupNoise"
        Me.groupNoise.Size = New System.Drawing.Size(270, 46)
        Me.groupNoise.TabIndex = 349
        Me.groupNoise.TabStop = False
        Me.groupNoise.Text = "Global Noise Generator"
        '
        'ComboNoiseType
        '
        Me.ComboNoiseType.BackColor = System.Drawing.SystemColors.Info
        Me.ComboNoiseType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ComboNoiseType.FormattingEnabled = True
        Me.ComboNoiseType.Items.AddRange(New Object() {"PINK", "WHITE"})
        Me.ComboNoiseType.Location = New System.Drawing.Point(122, 18)
        Me.ComboNoiseType.MaxDropDownItems = 2
        Me.ComboNoiseType.Name = "ComboNoiseType"
        Me.ComboNoiseType.Size = New System.Drawing.Size(104, 21)
        Me.ComboNoiseType.TabIndex = 346
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(943, 504)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 350
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'groupLinGainOut
        '
        Me.groupLinGainOut.Controls.Add(Label33)
        Me.groupLinGainOut.Controls.Add(Me.numLinearGainOut)
        Me.groupLinGainOut.Location = New System.Drawing.Point(754, 442)
        Me.groupLinGainOut.Name = "groupLinGainOut"
        Me.groupLinGainOut.Size = New System.Drawing.Size(270, 40)
        Me.groupLinGainOut.TabIndex = 351
        Me.groupLinGainOut.TabStop = False
        Me.groupLinGainOut.Text = "Linear Gain Out"
        '
        'numLinearGainOut
        '
        Me.numLinearGainOut.BackColor = System.Drawing.SystemColors.Info
        Me.numLinearGainOut.DecimalPlaces = 6
        Me.numLinearGainOut.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numLinearGainOut.Location = New System.Drawing.Point(120, 14)
        Me.numLinearGainOut.Maximum = New Decimal(New Integer() {1599, 0, 0, 131072})
        Me.numLinearGainOut.Name = "numLinearGainOut"
        Me.numLinearGainOut.Size = New System.Drawing.Size(104, 20)
        Me.numLinearGainOut.TabIndex = 341
        Me.numLinearGainOut.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numLinearGainOut.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'groupSlowLimiter
        '
        Me.groupSlowLimiter.Controls.Add(Me.checkSlowLimiterEnable)
        Me.groupSlowLimiter.Controls.Add(Me.Panel1)
        Me.groupSlowLimiter.Location = New System.Drawing.Point(445, 10)
        Me.groupSlowLimiter.Name = "groupSlowLimiter"
        Me.groupSlowLimiter.Size = New System.Drawing.Size(190, 92)
        Me.groupSlowLimiter.TabIndex = 333
        Me.groupSlowLimiter.TabStop = False
        Me.groupSlowLimiter.Text = "Slow Limiter"
        '
        'checkSlowLimiterEnable
        '
        Me.checkSlowLimiterEnable.AutoSize = True
        Me.checkSlowLimiterEnable.Checked = True
        Me.checkSlowLimiterEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkSlowLimiterEnable.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.checkSlowLimiterEnable.Location = New System.Drawing.Point(99, 0)
        Me.checkSlowLimiterEnable.Name = "checkSlowLimiterEnable"
        Me.checkSlowLimiterEnable.Size = New System.Drawing.Size(59, 17)
        Me.checkSlowLimiterEnable.TabIndex = 334
        Me.checkSlowLimiterEnable.Text = "Enable"
        Me.checkSlowLimiterEnable.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.numThreshold_SlowLimiter)
        Me.Panel1.Controls.Add(Label34)
        Me.Panel1.Controls.Add(Me.numDecay_SlowLimiter)
        Me.Panel1.Controls.Add(Label35)
        Me.Panel1.Controls.Add(Me.numRMSTC_SlowLimiter)
        Me.Panel1.Controls.Add(Label36)
        Me.Panel1.Location = New System.Drawing.Point(7, 14)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(177, 67)
        Me.Panel1.TabIndex = 0
        '
        'numThreshold_SlowLimiter
        '
        Me.numThreshold_SlowLimiter.BackColor = System.Drawing.SystemColors.Info
        Me.numThreshold_SlowLimiter.DecimalPlaces = 1
        Me.numThreshold_SlowLimiter.Location = New System.Drawing.Point(96, 46)
        Me.numThreshold_SlowLimiter.Maximum = New Decimal(New Integer() {24, 0, 0, 0})
        Me.numThreshold_SlowLimiter.Minimum = New Decimal(New Integer() {24, 0, 0, -2147483648})
        Me.numThreshold_SlowLimiter.Name = "numThreshold_SlowLimiter"
        Me.numThreshold_SlowLimiter.Size = New System.Drawing.Size(64, 20)
        Me.numThreshold_SlowLimiter.TabIndex = 351
        Me.numThreshold_SlowLimiter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numDecay_SlowLimiter
        '
        Me.numDecay_SlowLimiter.BackColor = System.Drawing.SystemColors.Info
        Me.numDecay_SlowLimiter.Location = New System.Drawing.Point(96, 25)
        Me.numDecay_SlowLimiter.Maximum = New Decimal(New Integer() {23, 0, 0, 0})
        Me.numDecay_SlowLimiter.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numDecay_SlowLimiter.Name = "numDecay_SlowLimiter"
        Me.numDecay_SlowLimiter.Size = New System.Drawing.Size(64, 20)
        Me.numDecay_SlowLimiter.TabIndex = 349
        Me.numDecay_SlowLimiter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numDecay_SlowLimiter.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'numRMSTC_SlowLimiter
        '
        Me.numRMSTC_SlowLimiter.BackColor = System.Drawing.SystemColors.Info
        Me.numRMSTC_SlowLimiter.Location = New System.Drawing.Point(96, 3)
        Me.numRMSTC_SlowLimiter.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numRMSTC_SlowLimiter.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRMSTC_SlowLimiter.Name = "numRMSTC_SlowLimiter"
        Me.numRMSTC_SlowLimiter.Size = New System.Drawing.Size(64, 20)
        Me.numRMSTC_SlowLimiter.TabIndex = 347
        Me.numRMSTC_SlowLimiter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRMSTC_SlowLimiter.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'formOutputConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1028, 734)
        Me.Controls.Add(Me.groupLinGainOut)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.groupNoise)
        Me.Controls.Add(Me.groupMixer)
        Me.Controls.Add(Me.groupFilter)
        Me.Controls.Add(Me.groupToneGen)
        Me.Controls.Add(Me.groupSlowLimiter)
        Me.Controls.Add(Me.groupLimiter)
        Me.Controls.Add(Me.groupHardClip)
        Me.Controls.Add(Me.groupLoudness)
        Me.Controls.Add(Me.groupVolume)
        Me.Controls.Add(Me.groupEqualizer)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1044, 536)
        Me.Name = "formOutputConfig"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Output Configuration"
        CType(Me.scrollGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar1_boost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupEqualizer.ResumeLayout(False)
        Me.groupEqualizer.PerformLayout()
        Me.panelControlesEQ.ResumeLayout(False)
        Me.panelControlesEQ.PerformLayout()
        Me.panelControlesEQ_coef_7.ResumeLayout(False)
        Me.panelControlesEQ_coef_7.PerformLayout()
        CType(Me.eqBar7_A2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar7_A1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar7_B2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar7_B1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar7_B0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelControlesEQ_coef_6.ResumeLayout(False)
        Me.panelControlesEQ_coef_6.PerformLayout()
        CType(Me.eqBar6_A2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar6_A1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar6_B2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar6_B1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar6_B0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelControlesEQ_coef_3.ResumeLayout(False)
        Me.panelControlesEQ_coef_3.PerformLayout()
        CType(Me.eqBar3_A2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar3_A1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar3_B2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar3_B1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar3_B0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar2_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar3_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar1_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar2_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar3_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar4_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar7_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar7_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar4_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar3_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar2_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar1_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelControlesEQ_coef_2.ResumeLayout(False)
        Me.panelControlesEQ_coef_2.PerformLayout()
        CType(Me.eqBar2_A2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar2_A1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar2_B2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar2_B1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar2_B0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelControlesEQ_coef_4.ResumeLayout(False)
        Me.panelControlesEQ_coef_4.PerformLayout()
        CType(Me.eqBar4_A2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar4_A1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar4_B2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar4_B1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar4_B0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelControlesEQ_coef_5.ResumeLayout(False)
        Me.panelControlesEQ_coef_5.PerformLayout()
        CType(Me.eqBar5_A2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar5_A1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar5_B2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar5_B1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar5_B0, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar5_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar6_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar6_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar5_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar7_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar6_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar5_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar4_boost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelControlesEQ_coef_1.ResumeLayout(False)
        Me.panelControlesEQ_coef_1.PerformLayout()
        CType(Me.eqBar1_A2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar1_A1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar1_B2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar1_B1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar1_B0, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupVolume.ResumeLayout(False)
        Me.groupVolume.PerformLayout()
        Me.groupLoudness.ResumeLayout(False)
        Me.groupLoudness.PerformLayout()
        Me.panelLoudness.ResumeLayout(False)
        Me.panelLoudness.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.numLoBoost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLoFreq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        CType(Me.numHiBoost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHiFreq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.scrollLoudnessLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupHardClip.ResumeLayout(False)
        Me.groupHardClip.PerformLayout()
        CType(Me.numHardClipLOW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHardClipHI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupLimiter.ResumeLayout(False)
        Me.groupLimiter.PerformLayout()
        Me.panelLimiter.ResumeLayout(False)
        Me.panelLimiter.PerformLayout()
        CType(Me.numThreshold_limiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDecay_limiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRMSTC_limiter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupToneGen.ResumeLayout(False)
        Me.groupToneGen.PerformLayout()
        CType(Me.numToneFreq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupFilter.ResumeLayout(False)
        Me.groupFilter.PerformLayout()
        Me.panelFilter.ResumeLayout(False)
        Me.panelFilter.PerformLayout()
        CType(Me.numFilterQSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFilterGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFilterFreq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupMixer.ResumeLayout(False)
        Me.groupMixer.PerformLayout()
        CType(Me.scrollNoiseLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.scrollLineLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.scrollToneLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupNoise.ResumeLayout(False)
        Me.groupNoise.PerformLayout()
        Me.groupLinGainOut.ResumeLayout(False)
        Me.groupLinGainOut.PerformLayout()
        CType(Me.numLinearGainOut, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupSlowLimiter.ResumeLayout(False)
        Me.groupSlowLimiter.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numThreshold_SlowLimiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDecay_SlowLimiter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRMSTC_SlowLimiter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formInputConfig
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formInputConfig))
        Me.labelVolumeMax = New System.Windows.Forms.Label()
        Me.labelVolumeMin = New System.Windows.Forms.Label()
        Me.scrollGain = New System.Windows.Forms.TrackBar()
        Me.labelVolume = New System.Windows.Forms.Label()
        Me.eqBar1_boost = New System.Windows.Forms.TrackBar()
        Me.groupEq = New System.Windows.Forms.GroupBox()
        Me.panelControlesEQ = New System.Windows.Forms.Panel()
        Me.eqBar7_lblGain = New System.Windows.Forms.Label()
        Me.eqBar6_lblGain = New System.Windows.Forms.Label()
        Me.eqBar5_lblGain = New System.Windows.Forms.Label()
        Me.eqBar4_lblGain = New System.Windows.Forms.Label()
        Me.eqBar3_lblGain = New System.Windows.Forms.Label()
        Me.eqBar2_lblGain = New System.Windows.Forms.Label()
        Me.eqBar1_lblGain = New System.Windows.Forms.Label()
        Me.eqBar1_filterType = New System.Windows.Forms.ComboBox()
        Me.eqBar5_boost = New System.Windows.Forms.TrackBar()
        Me.eqBar2_boost = New System.Windows.Forms.TrackBar()
        Me.eqBar4_boost = New System.Windows.Forms.TrackBar()
        Me.eqBar7_filterType = New System.Windows.Forms.ComboBox()
        Me.eqBar3_boost = New System.Windows.Forms.TrackBar()
        Me.eqBar6_filterType = New System.Windows.Forms.ComboBox()
        Me.eqBar6_boost = New System.Windows.Forms.TrackBar()
        Me.eqBar5_filterType = New System.Windows.Forms.ComboBox()
        Me.eqBar7_boost = New System.Windows.Forms.TrackBar()
        Me.eqBar4_filterType = New System.Windows.Forms.ComboBox()
        Me.eqBar1_freq = New System.Windows.Forms.NumericUpDown()
        Me.eqBar3_filterType = New System.Windows.Forms.ComboBox()
        Me.eqBar2_freq = New System.Windows.Forms.NumericUpDown()
        Me.eqBar2_filterType = New System.Windows.Forms.ComboBox()
        Me.eqBar3_freq = New System.Windows.Forms.NumericUpDown()
        Me.eqBar4_freq = New System.Windows.Forms.NumericUpDown()
        Me.eqBar5_freq = New System.Windows.Forms.NumericUpDown()
        Me.eqBar6_freq = New System.Windows.Forms.NumericUpDown()
        Me.eqBar7_freq = New System.Windows.Forms.NumericUpDown()
        Me.eqBar7_QSlope = New System.Windows.Forms.NumericUpDown()
        Me.eqBar6_QSlope = New System.Windows.Forms.NumericUpDown()
        Me.eqBar5_QSlope = New System.Windows.Forms.NumericUpDown()
        Me.eqBar4_QSlope = New System.Windows.Forms.NumericUpDown()
        Me.eqBar3_QSlope = New System.Windows.Forms.NumericUpDown()
        Me.eqBar2_QSlope = New System.Windows.Forms.NumericUpDown()
        Me.eqBar1_QSlope = New System.Windows.Forms.NumericUpDown()
        Me.eqEnable = New System.Windows.Forms.CheckBox()
        Me.groupVolume = New System.Windows.Forms.GroupBox()
        Me.btnMuteOFF = New System.Windows.Forms.Button()
        Me.btnMuteON = New System.Windows.Forms.Button()
        Me.labelMute = New System.Windows.Forms.Label()
        Me.groupAVC = New System.Windows.Forms.GroupBox()
        Me.panelAVC = New System.Windows.Forms.Panel()
        Me.numDecayRate = New System.Windows.Forms.NumericUpDown()
        Me.numAVCFreezeLvl = New System.Windows.Forms.NumericUpDown()
        Me.numAVCOutputLvl = New System.Windows.Forms.NumericUpDown()
        Me.numAVCMaxGain = New System.Windows.Forms.NumericUpDown()
        Me.numAVCMaxAtt = New System.Windows.Forms.NumericUpDown()
        Me.checkAVCEnable = New System.Windows.Forms.CheckBox()
        Me.groupCompressor = New System.Windows.Forms.GroupBox()
        Me.checkCompressorEnable = New System.Windows.Forms.CheckBox()
        Me.groupHardClip = New System.Windows.Forms.GroupBox()
        Me.numHardClipLOW = New System.Windows.Forms.NumericUpDown()
        Me.numHardClipHI = New System.Windows.Forms.NumericUpDown()
        Me.groupLinGain = New System.Windows.Forms.GroupBox()
        Me.numLinearGain = New System.Windows.Forms.NumericUpDown()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.btnBack = New System.Windows.Forms.Button()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        CType(Me.scrollGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar1_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupEq.SuspendLayout()
        Me.panelControlesEQ.SuspendLayout()
        CType(Me.eqBar5_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar2_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar4_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar3_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar6_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar7_boost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar1_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar2_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar3_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar4_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar5_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar6_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar7_freq, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar7_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar6_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar5_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar4_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar3_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar2_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.eqBar1_QSlope, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupVolume.SuspendLayout()
        Me.groupAVC.SuspendLayout()
        Me.panelAVC.SuspendLayout()
        CType(Me.numDecayRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAVCFreezeLvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAVCOutputLvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAVCMaxGain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAVCMaxAtt, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupCompressor.SuspendLayout()
        Me.groupHardClip.SuspendLayout()
        CType(Me.numHardClipLOW, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numHardClipHI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupLinGain.SuspendLayout()
        CType(Me.numLinearGain, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Label5.Location = New System.Drawing.Point(8, 207)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(53, 13)
        Label5.TabIndex = 321
        Label5.Text = "Q / Slope"
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(72, 50)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(41, 13)
        Label6.TabIndex = 328
        Label6.Text = "+10 dB"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(75, 145)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(38, 13)
        Label7.TabIndex = 329
        Label7.Text = "-10 dB"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.Location = New System.Drawing.Point(10, 10)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(90, 13)
        Label10.TabIndex = 330
        Label10.Text = "Decay Rate (sec)"
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.Location = New System.Drawing.Point(10, 37)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(65, 13)
        Label11.TabIndex = 332
        Label11.Text = "Max Att (dB)"
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.Location = New System.Drawing.Point(10, 64)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(74, 13)
        Label12.TabIndex = 334
        Label12.Text = "Max Gain (dB)"
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.Location = New System.Drawing.Point(10, 91)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(90, 13)
        Label13.TabIndex = 336
        Label13.Text = "Output Level (dB)"
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.Location = New System.Drawing.Point(10, 118)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(90, 13)
        Label14.TabIndex = 338
        Label14.Text = "Freeze Level (dB)"
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.Location = New System.Drawing.Point(36, 26)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(62, 13)
        Label15.TabIndex = 340
        Label15.Text = "Higher Limit"
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.Location = New System.Drawing.Point(36, 63)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(60, 13)
        Label16.TabIndex = 342
        Label16.Text = "Lower Limit"
        '
        'labelVolumeMax
        '
        Me.labelVolumeMax.AutoSize = True
        Me.labelVolumeMax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelVolumeMax.Location = New System.Drawing.Point(20, 37)
        Me.labelVolumeMax.Name = "labelVolumeMax"
        Me.labelVolumeMax.Size = New System.Drawing.Size(41, 13)
        Me.labelVolumeMax.TabIndex = 319
        Me.labelVolumeMax.Text = "+12 dB"
        '
        'labelVolumeMin
        '
        Me.labelVolumeMin.AutoSize = True
        Me.labelVolumeMin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelVolumeMin.Location = New System.Drawing.Point(17, 123)
        Me.labelVolumeMin.Name = "labelVolumeMin"
        Me.labelVolumeMin.Size = New System.Drawing.Size(44, 13)
        Me.labelVolumeMin.TabIndex = 320
        Me.labelVolumeMin.Text = "-100 dB"
        '
        'scrollGain
        '
        Me.scrollGain.Location = New System.Drawing.Point(61, 34)
        Me.scrollGain.Maximum = 12
        Me.scrollGain.Minimum = -100
        Me.scrollGain.Name = "scrollGain"
        Me.scrollGain.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.scrollGain.Size = New System.Drawing.Size(45, 116)
        Me.scrollGain.TabIndex = 286
        Me.scrollGain.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'labelVolume
        '
        Me.labelVolume.AutoSize = True
        Me.labelVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelVolume.Location = New System.Drawing.Point(75, 20)
        Me.labelVolume.Name = "labelVolume"
        Me.labelVolume.Size = New System.Drawing.Size(15, 15)
        Me.labelVolume.TabIndex = 287
        Me.labelVolume.Text = "0"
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
        'groupEq
        '
        Me.groupEq.Controls.Add(Me.panelControlesEQ)
        Me.groupEq.Controls.Add(Me.eqEnable)
        Me.groupEq.Location = New System.Drawing.Point(10, 188)
        Me.groupEq.Name = "groupEq"
        Me.groupEq.Size = New System.Drawing.Size(738, 265)
        Me.groupEq.TabIndex = 289
        Me.groupEq.TabStop = False
        Me.groupEq.Text = "Equalizer"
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
        Me.panelControlesEQ.Controls.Add(Me.eqBar1_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar1_boost)
        Me.panelControlesEQ.Controls.Add(Me.eqBar5_boost)
        Me.panelControlesEQ.Controls.Add(Label7)
        Me.panelControlesEQ.Controls.Add(Me.eqBar2_boost)
        Me.panelControlesEQ.Controls.Add(Label6)
        Me.panelControlesEQ.Controls.Add(Me.eqBar4_boost)
        Me.panelControlesEQ.Controls.Add(Me.eqBar7_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar3_boost)
        Me.panelControlesEQ.Controls.Add(Me.eqBar6_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar6_boost)
        Me.panelControlesEQ.Controls.Add(Me.eqBar5_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar7_boost)
        Me.panelControlesEQ.Controls.Add(Me.eqBar4_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar1_freq)
        Me.panelControlesEQ.Controls.Add(Me.eqBar3_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar2_freq)
        Me.panelControlesEQ.Controls.Add(Me.eqBar2_filterType)
        Me.panelControlesEQ.Controls.Add(Me.eqBar3_freq)
        Me.panelControlesEQ.Controls.Add(Me.eqBar4_freq)
        Me.panelControlesEQ.Controls.Add(Label5)
        Me.panelControlesEQ.Controls.Add(Me.eqBar5_freq)
        Me.panelControlesEQ.Controls.Add(Me.eqBar6_freq)
        Me.panelControlesEQ.Controls.Add(Label3)
        Me.panelControlesEQ.Controls.Add(Me.eqBar7_freq)
        Me.panelControlesEQ.Controls.Add(Label2)
        Me.panelControlesEQ.Controls.Add(Label1)
        Me.panelControlesEQ.Controls.Add(Me.eqBar7_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar6_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar5_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar4_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar3_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar2_QSlope)
        Me.panelControlesEQ.Controls.Add(Me.eqBar1_QSlope)
        Me.panelControlesEQ.Location = New System.Drawing.Point(4, 19)
        Me.panelControlesEQ.Name = "panelControlesEQ"
        Me.panelControlesEQ.Size = New System.Drawing.Size(726, 235)
        Me.panelControlesEQ.TabIndex = 291
        '
        'eqBar7_lblGain
        '
        Me.eqBar7_lblGain.AutoSize = True
        Me.eqBar7_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar7_lblGain.Location = New System.Drawing.Point(663, 34)
        Me.eqBar7_lblGain.Name = "eqBar7_lblGain"
        Me.eqBar7_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar7_lblGain.TabIndex = 330
        Me.eqBar7_lblGain.Text = "0"
        '
        'eqBar6_lblGain
        '
        Me.eqBar6_lblGain.AutoSize = True
        Me.eqBar6_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar6_lblGain.Location = New System.Drawing.Point(573, 34)
        Me.eqBar6_lblGain.Name = "eqBar6_lblGain"
        Me.eqBar6_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar6_lblGain.TabIndex = 330
        Me.eqBar6_lblGain.Text = "0"
        '
        'eqBar5_lblGain
        '
        Me.eqBar5_lblGain.AutoSize = True
        Me.eqBar5_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar5_lblGain.Location = New System.Drawing.Point(483, 34)
        Me.eqBar5_lblGain.Name = "eqBar5_lblGain"
        Me.eqBar5_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar5_lblGain.TabIndex = 330
        Me.eqBar5_lblGain.Text = "0"
        '
        'eqBar4_lblGain
        '
        Me.eqBar4_lblGain.AutoSize = True
        Me.eqBar4_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar4_lblGain.Location = New System.Drawing.Point(393, 34)
        Me.eqBar4_lblGain.Name = "eqBar4_lblGain"
        Me.eqBar4_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar4_lblGain.TabIndex = 330
        Me.eqBar4_lblGain.Text = "0"
        '
        'eqBar3_lblGain
        '
        Me.eqBar3_lblGain.AutoSize = True
        Me.eqBar3_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar3_lblGain.Location = New System.Drawing.Point(303, 34)
        Me.eqBar3_lblGain.Name = "eqBar3_lblGain"
        Me.eqBar3_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar3_lblGain.TabIndex = 330
        Me.eqBar3_lblGain.Text = "0"
        '
        'eqBar2_lblGain
        '
        Me.eqBar2_lblGain.AutoSize = True
        Me.eqBar2_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar2_lblGain.Location = New System.Drawing.Point(213, 34)
        Me.eqBar2_lblGain.Name = "eqBar2_lblGain"
        Me.eqBar2_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar2_lblGain.TabIndex = 330
        Me.eqBar2_lblGain.Text = "0"
        '
        'eqBar1_lblGain
        '
        Me.eqBar1_lblGain.AutoSize = True
        Me.eqBar1_lblGain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eqBar1_lblGain.Location = New System.Drawing.Point(123, 34)
        Me.eqBar1_lblGain.Name = "eqBar1_lblGain"
        Me.eqBar1_lblGain.Size = New System.Drawing.Size(15, 15)
        Me.eqBar1_lblGain.TabIndex = 330
        Me.eqBar1_lblGain.Text = "0"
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
        Me.eqBar7_QSlope.Location = New System.Drawing.Point(631, 205)
        Me.eqBar7_QSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar7_QSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar7_QSlope.Name = "eqBar7_QSlope"
        Me.eqBar7_QSlope.Size = New System.Drawing.Size(82, 20)
        Me.eqBar7_QSlope.TabIndex = 315
        Me.eqBar7_QSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar7_QSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
        '
        'eqBar6_QSlope
        '
        Me.eqBar6_QSlope.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar6_QSlope.DecimalPlaces = 2
        Me.eqBar6_QSlope.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar6_QSlope.Location = New System.Drawing.Point(541, 205)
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
        Me.eqBar5_QSlope.Location = New System.Drawing.Point(451, 205)
        Me.eqBar5_QSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar5_QSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar5_QSlope.Name = "eqBar5_QSlope"
        Me.eqBar5_QSlope.Size = New System.Drawing.Size(82, 20)
        Me.eqBar5_QSlope.TabIndex = 313
        Me.eqBar5_QSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar5_QSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
        '
        'eqBar4_QSlope
        '
        Me.eqBar4_QSlope.BackColor = System.Drawing.SystemColors.InactiveBorder
        Me.eqBar4_QSlope.DecimalPlaces = 2
        Me.eqBar4_QSlope.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar4_QSlope.Location = New System.Drawing.Point(361, 205)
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
        Me.eqBar3_QSlope.Location = New System.Drawing.Point(271, 205)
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
        Me.eqBar2_QSlope.Location = New System.Drawing.Point(181, 205)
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
        Me.eqBar1_QSlope.Location = New System.Drawing.Point(91, 205)
        Me.eqBar1_QSlope.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.eqBar1_QSlope.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.eqBar1_QSlope.Name = "eqBar1_QSlope"
        Me.eqBar1_QSlope.Size = New System.Drawing.Size(82, 20)
        Me.eqBar1_QSlope.TabIndex = 309
        Me.eqBar1_QSlope.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.eqBar1_QSlope.Value = New Decimal(New Integer() {141, 0, 0, 131072})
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
        'groupVolume
        '
        Me.groupVolume.Controls.Add(Me.btnMuteOFF)
        Me.groupVolume.Controls.Add(Me.btnMuteON)
        Me.groupVolume.Controls.Add(Me.labelVolumeMin)
        Me.groupVolume.Controls.Add(Me.labelMute)
        Me.groupVolume.Controls.Add(Me.labelVolumeMax)
        Me.groupVolume.Controls.Add(Me.labelVolume)
        Me.groupVolume.Controls.Add(Me.scrollGain)
        Me.groupVolume.Location = New System.Drawing.Point(149, 12)
        Me.groupVolume.Name = "groupVolume"
        Me.groupVolume.Size = New System.Drawing.Size(130, 170)
        Me.groupVolume.TabIndex = 290
        Me.groupVolume.TabStop = False
        Me.groupVolume.Text = "Channel Volume"
        '
        'btnMuteOFF
        '
        Me.btnMuteOFF.Location = New System.Drawing.Point(87, 148)
        Me.btnMuteOFF.Name = "btnMuteOFF"
        Me.btnMuteOFF.Size = New System.Drawing.Size(41, 20)
        Me.btnMuteOFF.TabIndex = 339
        Me.btnMuteOFF.Text = "OFF"
        Me.btnMuteOFF.UseVisualStyleBackColor = True
        '
        'btnMuteON
        '
        Me.btnMuteON.Location = New System.Drawing.Point(47, 148)
        Me.btnMuteON.Name = "btnMuteON"
        Me.btnMuteON.Size = New System.Drawing.Size(41, 20)
        Me.btnMuteON.TabIndex = 338
        Me.btnMuteON.Text = "ON"
        Me.btnMuteON.UseVisualStyleBackColor = True
        '
        'labelMute
        '
        Me.labelMute.AutoSize = True
        Me.labelMute.Location = New System.Drawing.Point(6, 152)
        Me.labelMute.Name = "labelMute"
        Me.labelMute.Size = New System.Drawing.Size(38, 13)
        Me.labelMute.TabIndex = 337
        Me.labelMute.Text = "MUTE"
        '
        'groupAVC
        '
        Me.groupAVC.Controls.Add(Me.panelAVC)
        Me.groupAVC.Controls.Add(Me.checkAVCEnable)
        Me.groupAVC.Location = New System.Drawing.Point(287, 12)
        Me.groupAVC.Name = "groupAVC"
        Me.groupAVC.Size = New System.Drawing.Size(245, 170)
        Me.groupAVC.TabIndex = 291
        Me.groupAVC.TabStop = False
        Me.groupAVC.Text = "Automatic Volume Control"
        Me.groupAVC.Visible = False
        '
        'panelAVC
        '
        Me.panelAVC.Controls.Add(Me.numDecayRate)
        Me.panelAVC.Controls.Add(Label14)
        Me.panelAVC.Controls.Add(Me.numAVCFreezeLvl)
        Me.panelAVC.Controls.Add(Label13)
        Me.panelAVC.Controls.Add(Me.numAVCOutputLvl)
        Me.panelAVC.Controls.Add(Label12)
        Me.panelAVC.Controls.Add(Me.numAVCMaxGain)
        Me.panelAVC.Controls.Add(Label11)
        Me.panelAVC.Controls.Add(Me.numAVCMaxAtt)
        Me.panelAVC.Controls.Add(Label10)
        Me.panelAVC.Location = New System.Drawing.Point(35, 22)
        Me.panelAVC.Name = "panelAVC"
        Me.panelAVC.Size = New System.Drawing.Size(178, 139)
        Me.panelAVC.TabIndex = 0
        '
        'numDecayRate
        '
        Me.numDecayRate.BackColor = System.Drawing.SystemColors.Info
        Me.numDecayRate.DecimalPlaces = 2
        Me.numDecayRate.Location = New System.Drawing.Point(107, 6)
        Me.numDecayRate.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.numDecayRate.Minimum = New Decimal(New Integer() {2, 0, 0, 131072})
        Me.numDecayRate.Name = "numDecayRate"
        Me.numDecayRate.Size = New System.Drawing.Size(64, 20)
        Me.numDecayRate.TabIndex = 339
        Me.numDecayRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numDecayRate.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numAVCFreezeLvl
        '
        Me.numAVCFreezeLvl.BackColor = System.Drawing.SystemColors.Info
        Me.numAVCFreezeLvl.Location = New System.Drawing.Point(107, 114)
        Me.numAVCFreezeLvl.Maximum = New Decimal(New Integer() {20, 0, 0, -2147483648})
        Me.numAVCFreezeLvl.Minimum = New Decimal(New Integer() {36, 0, 0, -2147483648})
        Me.numAVCFreezeLvl.Name = "numAVCFreezeLvl"
        Me.numAVCFreezeLvl.Size = New System.Drawing.Size(64, 20)
        Me.numAVCFreezeLvl.TabIndex = 337
        Me.numAVCFreezeLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numAVCFreezeLvl.Value = New Decimal(New Integer() {20, 0, 0, -2147483648})
        '
        'numAVCOutputLvl
        '
        Me.numAVCOutputLvl.BackColor = System.Drawing.SystemColors.Info
        Me.numAVCOutputLvl.Location = New System.Drawing.Point(107, 87)
        Me.numAVCOutputLvl.Maximum = New Decimal(New Integer() {3, 0, 0, -2147483648})
        Me.numAVCOutputLvl.Minimum = New Decimal(New Integer() {18, 0, 0, -2147483648})
        Me.numAVCOutputLvl.Name = "numAVCOutputLvl"
        Me.numAVCOutputLvl.Size = New System.Drawing.Size(64, 20)
        Me.numAVCOutputLvl.TabIndex = 335
        Me.numAVCOutputLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numAVCOutputLvl.Value = New Decimal(New Integer() {3, 0, 0, -2147483648})
        '
        'numAVCMaxGain
        '
        Me.numAVCMaxGain.BackColor = System.Drawing.SystemColors.Info
        Me.numAVCMaxGain.Location = New System.Drawing.Point(107, 60)
        Me.numAVCMaxGain.Maximum = New Decimal(New Integer() {15, 0, 0, 0})
        Me.numAVCMaxGain.Name = "numAVCMaxGain"
        Me.numAVCMaxGain.Size = New System.Drawing.Size(64, 20)
        Me.numAVCMaxGain.TabIndex = 333
        Me.numAVCMaxGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numAVCMaxAtt
        '
        Me.numAVCMaxAtt.BackColor = System.Drawing.SystemColors.Info
        Me.numAVCMaxAtt.Location = New System.Drawing.Point(107, 33)
        Me.numAVCMaxAtt.Maximum = New Decimal(New Integer() {18, 0, 0, 0})
        Me.numAVCMaxAtt.Minimum = New Decimal(New Integer() {11, 0, 0, 0})
        Me.numAVCMaxAtt.Name = "numAVCMaxAtt"
        Me.numAVCMaxAtt.Size = New System.Drawing.Size(64, 20)
        Me.numAVCMaxAtt.TabIndex = 331
        Me.numAVCMaxAtt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numAVCMaxAtt.Value = New Decimal(New Integer() {11, 0, 0, 0})
        '
        'checkAVCEnable
        '
        Me.checkAVCEnable.AutoSize = True
        Me.checkAVCEnable.Checked = True
        Me.checkAVCEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkAVCEnable.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.checkAVCEnable.Location = New System.Drawing.Point(154, -1)
        Me.checkAVCEnable.Name = "checkAVCEnable"
        Me.checkAVCEnable.Size = New System.Drawing.Size(59, 17)
        Me.checkAVCEnable.TabIndex = 331
        Me.checkAVCEnable.Text = "Enable"
        Me.checkAVCEnable.UseVisualStyleBackColor = True
        '
        'groupCompressor
        '
        Me.groupCompressor.Controls.Add(Me.checkCompressorEnable)
        Me.groupCompressor.Location = New System.Drawing.Point(287, 11)
        Me.groupCompressor.Name = "groupCompressor"
        Me.groupCompressor.Size = New System.Drawing.Size(244, 101)
        Me.groupCompressor.TabIndex = 335
        Me.groupCompressor.TabStop = False
        Me.groupCompressor.Text = "Compressor"
        '
        'checkCompressorEnable
        '
        Me.checkCompressorEnable.AutoSize = True
        Me.checkCompressorEnable.Checked = True
        Me.checkCompressorEnable.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkCompressorEnable.ForeColor = System.Drawing.Color.DarkSlateBlue
        Me.checkCompressorEnable.Location = New System.Drawing.Point(46, 36)
        Me.checkCompressorEnable.Name = "checkCompressorEnable"
        Me.checkCompressorEnable.Size = New System.Drawing.Size(59, 17)
        Me.checkCompressorEnable.TabIndex = 332
        Me.checkCompressorEnable.Text = "Enable"
        Me.checkCompressorEnable.UseVisualStyleBackColor = True
        '
        'groupHardClip
        '
        Me.groupHardClip.Controls.Add(Label16)
        Me.groupHardClip.Controls.Add(Me.numHardClipLOW)
        Me.groupHardClip.Controls.Add(Label15)
        Me.groupHardClip.Controls.Add(Me.numHardClipHI)
        Me.groupHardClip.Location = New System.Drawing.Point(540, 12)
        Me.groupHardClip.Name = "groupHardClip"
        Me.groupHardClip.Size = New System.Drawing.Size(208, 101)
        Me.groupHardClip.TabIndex = 332
        Me.groupHardClip.TabStop = False
        Me.groupHardClip.Text = "Hard Clip"
        '
        'numHardClipLOW
        '
        Me.numHardClipLOW.BackColor = System.Drawing.SystemColors.Info
        Me.numHardClipLOW.DecimalPlaces = 1
        Me.numHardClipLOW.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numHardClipLOW.Location = New System.Drawing.Point(108, 59)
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
        Me.numHardClipHI.DecimalPlaces = 1
        Me.numHardClipHI.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numHardClipHI.Location = New System.Drawing.Point(108, 22)
        Me.numHardClipHI.Minimum = New Decimal(New Integer() {16, 0, 0, -2147483648})
        Me.numHardClipHI.Name = "numHardClipHI"
        Me.numHardClipHI.Size = New System.Drawing.Size(64, 20)
        Me.numHardClipHI.TabIndex = 339
        Me.numHardClipHI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numHardClipHI.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'groupLinGain
        '
        Me.groupLinGain.Controls.Add(Me.numLinearGain)
        Me.groupLinGain.Location = New System.Drawing.Point(14, 16)
        Me.groupLinGain.Name = "groupLinGain"
        Me.groupLinGain.Size = New System.Drawing.Size(127, 73)
        Me.groupLinGain.TabIndex = 333
        Me.groupLinGain.TabStop = False
        Me.groupLinGain.Text = "Linear Gain In"
        '
        'numLinearGain
        '
        Me.numLinearGain.BackColor = System.Drawing.SystemColors.Info
        Me.numLinearGain.DecimalPlaces = 6
        Me.numLinearGain.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numLinearGain.Location = New System.Drawing.Point(24, 31)
        Me.numLinearGain.Maximum = New Decimal(New Integer() {1599, 0, 0, 131072})
        Me.numLinearGain.Name = "numLinearGain"
        Me.numLinearGain.Size = New System.Drawing.Size(83, 20)
        Me.numLinearGain.TabIndex = 341
        Me.numLinearGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numLinearGain.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Enabled = True
        Me.TimerRefresco.Interval = 300
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(674, 155)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 334
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'formInputConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(764, 459)
        Me.Controls.Add(Me.groupCompressor)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.groupLinGain)
        Me.Controls.Add(Me.groupHardClip)
        Me.Controls.Add(Me.groupVolume)
        Me.Controls.Add(Me.groupEq)
        Me.Controls.Add(Me.groupAVC)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(780, 498)
        Me.Name = "formInputConfig"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Input Configuration"
        CType(Me.scrollGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar1_boost, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupEq.ResumeLayout(False)
        Me.groupEq.PerformLayout()
        Me.panelControlesEQ.ResumeLayout(False)
        Me.panelControlesEQ.PerformLayout()
        CType(Me.eqBar5_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar2_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar4_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar3_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar6_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar7_boost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar1_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar2_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar3_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar4_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar5_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar6_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar7_freq, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar7_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar6_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar5_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar4_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar3_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar2_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.eqBar1_QSlope, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupVolume.ResumeLayout(False)
        Me.groupVolume.PerformLayout()
        Me.groupAVC.ResumeLayout(False)
        Me.groupAVC.PerformLayout()
        Me.panelAVC.ResumeLayout(False)
        Me.panelAVC.PerformLayout()
        CType(Me.numDecayRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAVCFreezeLvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAVCOutputLvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAVCMaxGain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAVCMaxAtt, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupCompressor.ResumeLayout(False)
        Me.groupCompressor.PerformLayout()
        Me.groupHardClip.ResumeLayout(False)
        Me.groupHardClip.PerformLayout()
        CType(Me.numHardClipLOW, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numHardClipHI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupLinGain.ResumeLayout(False)
        CType(Me.numLinearGain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents scrollGain As System.Windows.Forms.TrackBar
    Friend WithEvents labelVolume As System.Windows.Forms.Label
    Friend WithEvents eqBar1_boost As System.Windows.Forms.TrackBar
    Friend WithEvents groupEq As System.Windows.Forms.GroupBox
    Friend WithEvents eqBar7_boost As System.Windows.Forms.TrackBar
    Friend WithEvents eqBar6_boost As System.Windows.Forms.TrackBar
    Friend WithEvents eqBar3_boost As System.Windows.Forms.TrackBar
    Friend WithEvents eqBar4_boost As System.Windows.Forms.TrackBar
    Friend WithEvents eqBar2_boost As System.Windows.Forms.TrackBar
    Friend WithEvents eqBar5_boost As System.Windows.Forms.TrackBar
    Friend WithEvents eqBar7_QSlope As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar6_QSlope As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar5_QSlope As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar4_QSlope As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar3_QSlope As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar2_QSlope As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar1_QSlope As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar7_freq As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar6_freq As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar5_freq As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar4_freq As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar3_freq As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar2_freq As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar1_freq As System.Windows.Forms.NumericUpDown
    Friend WithEvents eqBar1_filterType As System.Windows.Forms.ComboBox
    Friend WithEvents eqBar2_filterType As System.Windows.Forms.ComboBox
    Friend WithEvents eqBar3_filterType As System.Windows.Forms.ComboBox
    Friend WithEvents eqBar4_filterType As System.Windows.Forms.ComboBox
    Friend WithEvents eqBar5_filterType As System.Windows.Forms.ComboBox
    Friend WithEvents eqBar6_filterType As System.Windows.Forms.ComboBox
    Friend WithEvents eqBar7_filterType As System.Windows.Forms.ComboBox
    Friend WithEvents eqEnable As System.Windows.Forms.CheckBox
    Friend WithEvents groupVolume As System.Windows.Forms.GroupBox
    Friend WithEvents panelControlesEQ As System.Windows.Forms.Panel
    Friend WithEvents groupAVC As System.Windows.Forms.GroupBox
    Friend WithEvents panelAVC As System.Windows.Forms.Panel
    Friend WithEvents checkAVCEnable As System.Windows.Forms.CheckBox
    Friend WithEvents numAVCFreezeLvl As System.Windows.Forms.NumericUpDown
    Friend WithEvents numAVCOutputLvl As System.Windows.Forms.NumericUpDown
    Friend WithEvents numAVCMaxGain As System.Windows.Forms.NumericUpDown
    Friend WithEvents numAVCMaxAtt As System.Windows.Forms.NumericUpDown
    Friend WithEvents groupHardClip As System.Windows.Forms.GroupBox
    Friend WithEvents numHardClipLOW As System.Windows.Forms.NumericUpDown
    Friend WithEvents numHardClipHI As System.Windows.Forms.NumericUpDown
    Friend WithEvents groupLinGain As System.Windows.Forms.GroupBox
    Friend WithEvents numLinearGain As System.Windows.Forms.NumericUpDown
    Friend WithEvents numDecayRate As System.Windows.Forms.NumericUpDown
    Friend WithEvents TimerRefresco As System.Windows.Forms.Timer
    Friend WithEvents labelVolumeMax As System.Windows.Forms.Label
    Friend WithEvents labelVolumeMin As System.Windows.Forms.Label
    Friend WithEvents btnMuteOFF As System.Windows.Forms.Button
    Friend WithEvents btnMuteON As System.Windows.Forms.Button
    Friend WithEvents labelMute As System.Windows.Forms.Label
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents groupCompressor As System.Windows.Forms.GroupBox
    Friend WithEvents checkCompressorEnable As System.Windows.Forms.CheckBox
    Friend WithEvents eqBar1_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar7_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar6_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar5_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar4_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar3_lblGain As System.Windows.Forms.Label
    Friend WithEvents eqBar2_lblGain As System.Windows.Forms.Label
End Class

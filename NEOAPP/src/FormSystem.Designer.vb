Partial Class formSystem
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label20 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label
        Dim Label31 As System.Windows.Forms.Label
        Dim Label36 As System.Windows.Forms.Label
        Dim Label37 As System.Windows.Forms.Label
        Dim Label39 As System.Windows.Forms.Label
        Dim Label40 As System.Windows.Forms.Label
        Dim Label35 As System.Windows.Forms.Label
        Dim Label38 As System.Windows.Forms.Label
        Dim Label41 As System.Windows.Forms.Label
        Dim Label43 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formSystem))
        Me.btnBack = New System.Windows.Forms.Button
        Me.labelGateway = New System.Windows.Forms.Label
        Me.labelSubMask = New System.Windows.Forms.Label
        Me.labelIP = New System.Windows.Forms.Label
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.numVlanAudio = New System.Windows.Forms.NumericUpDown
        Me.btnVLANDefault = New System.Windows.Forms.Button
        Me.numVlanData = New System.Windows.Forms.NumericUpDown
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.labelMipaudFWError = New System.Windows.Forms.Label
        Me.labelFWError = New System.Windows.Forms.Label
        Me.SafeModeText = New System.Windows.Forms.Label
        Me.labelManuf = New System.Windows.Forms.Label
        Me.labelManufTitle = New System.Windows.Forms.Label
        Me.labelIsOEMDevice = New System.Windows.Forms.Label
        Me.chkOEM = New System.Windows.Forms.CheckBox
        Me.labelInstallationVer = New System.Windows.Forms.Label
        Me.labelMcuRevTitle = New System.Windows.Forms.Label
        Me.labelMcuRev = New System.Windows.Forms.Label
        Me.labelBLver = New System.Windows.Forms.Label
        Me.btnSetPlace = New System.Windows.Forms.Button
        Me.panelNEOInVersion = New System.Windows.Forms.Panel
        Me.comboNeoIn = New System.Windows.Forms.ComboBox
        Me.btnSetSerial = New System.Windows.Forms.Button
        Me.textSerial = New System.Windows.Forms.TextBox
        Me.textPlace = New System.Windows.Forms.TextBox
        Me.labelMAC = New System.Windows.Forms.Label
        Me.labelBuildNums = New System.Windows.Forms.Label
        Me.labelAP = New System.Windows.Forms.Label
        Me.labelOS = New System.Windows.Forms.Label
        Me.labelModel = New System.Windows.Forms.Label
        Me.panelMipaud = New System.Windows.Forms.Panel
        Me.labelMipaudVer = New System.Windows.Forms.Label
        Me.labelDateTime = New System.Windows.Forms.Label
        Me.btnUpdateDateTime = New System.Windows.Forms.Button
        Me.checkPassL3 = New System.Windows.Forms.CheckBox
        Me.checkPassL2 = New System.Windows.Forms.CheckBox
        Me.GroupBoxSpecialFeat = New System.Windows.Forms.GroupBox
        Me.checkEnableAudioLinkSupervision = New System.Windows.Forms.CheckBox
        Me.PanelMasterSpecialFeat2 = New System.Windows.Forms.Panel
        Me.checkEnablePortXDuringHibernation = New System.Windows.Forms.CheckBox
        Me.checkEnableBackupLinkSupervision = New System.Windows.Forms.CheckBox
        Me.checkAllCallPttPa = New System.Windows.Forms.CheckBox
        Me.checkAllCallPttVa = New System.Windows.Forms.CheckBox
        Me.checkEnablePaMicsOverride = New System.Windows.Forms.CheckBox
        Me.checkUDPTriggerEcho = New System.Windows.Forms.CheckBox
        Me.checkEnableXAudio = New System.Windows.Forms.CheckBox
        Me.checkEnableXData = New System.Windows.Forms.CheckBox
        Me.PanelMasterSpecialFeat1 = New System.Windows.Forms.Panel
        Me.checkEnableSystemBeep = New System.Windows.Forms.CheckBox
        Me.checkEnablePttSupervision = New System.Windows.Forms.CheckBox
        Me.checkDingDongVA = New System.Windows.Forms.CheckBox
        Me.checkDingDongPA = New System.Windows.Forms.CheckBox
        Me.checkPASrcInBatt = New System.Windows.Forms.CheckBox
        Me.checkPASrcInVA = New System.Windows.Forms.CheckBox
        Me.checkUnderSimeCtrl = New System.Windows.Forms.CheckBox
        Me.checkPAMicInVA = New System.Windows.Forms.CheckBox
        Me.checkEnableDinamicLimiters = New System.Windows.Forms.CheckBox
        Me.checkEnableCM2Supervision = New System.Windows.Forms.CheckBox
        Me.checkSupervisionDateTime = New System.Windows.Forms.CheckBox
        Me.CheckUdpPassAccess = New System.Windows.Forms.CheckBox
        Me.textPassL3 = New System.Windows.Forms.TextBox
        Me.textPassL2 = New System.Windows.Forms.TextBox
        Me.Label32 = New System.Windows.Forms.Label
        Me.Label30 = New System.Windows.Forms.Label
        Me.numScreenSaverLO = New System.Windows.Forms.NumericUpDown
        Me.numScreenSaverHI = New System.Windows.Forms.NumericUpDown
        Me.checkScreenSaverEnable = New System.Windows.Forms.CheckBox
        Me.GroupBoxSysFlags = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.labelRecordPlaying = New System.Windows.Forms.Label
        Me.labelFLTBeep = New System.Windows.Forms.Label
        Me.labelEMGBeep = New System.Windows.Forms.Label
        Me.labelEMGsrcALERT = New System.Windows.Forms.Label
        Me.labelEMGsrcEVAC = New System.Windows.Forms.Label
        Me.labelEMGsrcEMIC = New System.Windows.Forms.Label
        Me.labelEMGNet = New System.Windows.Forms.Label
        Me.labelEMGEvent = New System.Windows.Forms.Label
        Me.labelEMGECI = New System.Windows.Forms.Label
        Me.labelEMGFr = New System.Windows.Forms.Label
        Me.labelDIS = New System.Windows.Forms.Label
        Me.labelFLT = New System.Windows.Forms.Label
        Me.labelEMG = New System.Windows.Forms.Label
        Me.labelTestMode = New System.Windows.Forms.Label
        Me.labelACSIMode = New System.Windows.Forms.Label
        Me.btnLoadFactoryDefaults = New System.Windows.Forms.Button
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.checkKeepEthConfig = New System.Windows.Forms.CheckBox
        Me.groupBoxDataVer = New System.Windows.Forms.GroupBox
        Me.dgDataVersions = New System.Windows.Forms.DataGridView
        Me.GroupBoxConductor = New System.Windows.Forms.GroupBox
        Me.panelCM2Advanced = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.numCM2FatalThreshold = New System.Windows.Forms.NumericUpDown
        Me.numCM2RuntimeThreshold = New System.Windows.Forms.NumericUpDown
        Me.checkCM2Advanced = New System.Windows.Forms.CheckBox
        Me.numConductorPriority = New System.Windows.Forms.NumericUpDown
        Me.checkEnableCM2SwitchRestart = New System.Windows.Forms.CheckBox
        Me.numAdjustRtc = New System.Windows.Forms.NumericUpDown
        Me.GroupBoxPass = New System.Windows.Forms.GroupBox
        Me.GroupBoxScreen = New System.Windows.Forms.GroupBox
        Me.TimerGetDateTime = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox6 = New System.Windows.Forms.GroupBox
        Me.btnCustomTime = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.btnEditIP = New System.Windows.Forms.Button
        Me.textGateway = New System.Windows.Forms.TextBox
        Me.textSubmask = New System.Windows.Forms.TextBox
        Me.textIP = New System.Windows.Forms.TextBox
        Me.btnDiscardIP = New System.Windows.Forms.Button
        Me.btnConfirmIP = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.labelWarningVLAN = New System.Windows.Forms.Label
        Me.labelVLANData = New System.Windows.Forms.Label
        Me.labelVLANAudio = New System.Windows.Forms.Label
        Me.btnEditVLAN = New System.Windows.Forms.Button
        Me.btnDiscardVLAN = New System.Windows.Forms.Button
        Me.btnConfirmVLAN = New System.Windows.Forms.Button
        Me.checkLocalVlanEdit = New System.Windows.Forms.CheckBox
        Me.rbVLANLocal = New System.Windows.Forms.RadioButton
        Me.rbVLANSystem = New System.Windows.Forms.RadioButton
        Label1 = New System.Windows.Forms.Label
        Label2 = New System.Windows.Forms.Label
        Label3 = New System.Windows.Forms.Label
        Label7 = New System.Windows.Forms.Label
        Label8 = New System.Windows.Forms.Label
        Label12 = New System.Windows.Forms.Label
        Label14 = New System.Windows.Forms.Label
        Label6 = New System.Windows.Forms.Label
        Label9 = New System.Windows.Forms.Label
        Label13 = New System.Windows.Forms.Label
        Label15 = New System.Windows.Forms.Label
        Label16 = New System.Windows.Forms.Label
        Label17 = New System.Windows.Forms.Label
        Label18 = New System.Windows.Forms.Label
        Label19 = New System.Windows.Forms.Label
        Label20 = New System.Windows.Forms.Label
        Label21 = New System.Windows.Forms.Label
        Label22 = New System.Windows.Forms.Label
        Label23 = New System.Windows.Forms.Label
        Label24 = New System.Windows.Forms.Label
        Label25 = New System.Windows.Forms.Label
        Label26 = New System.Windows.Forms.Label
        Label27 = New System.Windows.Forms.Label
        Label28 = New System.Windows.Forms.Label
        Label29 = New System.Windows.Forms.Label
        Label31 = New System.Windows.Forms.Label
        Label36 = New System.Windows.Forms.Label
        Label37 = New System.Windows.Forms.Label
        Label39 = New System.Windows.Forms.Label
        Label40 = New System.Windows.Forms.Label
        Label35 = New System.Windows.Forms.Label
        Label38 = New System.Windows.Forms.Label
        Label41 = New System.Windows.Forms.Label
        Label43 = New System.Windows.Forms.Label
        Label4 = New System.Windows.Forms.Label
        CType(Me.numVlanAudio, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVlanData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.panelNEOInVersion.SuspendLayout()
        Me.panelMipaud.SuspendLayout()
        Me.GroupBoxSpecialFeat.SuspendLayout()
        Me.PanelMasterSpecialFeat2.SuspendLayout()
        Me.PanelMasterSpecialFeat1.SuspendLayout()
        CType(Me.numScreenSaverLO, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numScreenSaverHI, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSysFlags.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.groupBoxDataVer.SuspendLayout()
        CType(Me.dgDataVersions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxConductor.SuspendLayout()
        Me.panelCM2Advanced.SuspendLayout()
        CType(Me.numCM2FatalThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numCM2RuntimeThreshold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numConductorPriority, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAdjustRtc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxPass.SuspendLayout()
        Me.GroupBoxScreen.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(62, 25)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(61, 13)
        Label1.TabIndex = 22
        Label1.Text = "IP Address:"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.Location = New System.Drawing.Point(69, 44)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(54, 13)
        Label2.TabIndex = 23
        Label2.Text = "Submask:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.Location = New System.Drawing.Point(71, 63)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(52, 13)
        Label3.TabIndex = 24
        Label3.Text = "Gateway:"
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.Location = New System.Drawing.Point(29, 22)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(39, 13)
        Label7.TabIndex = 0
        Label7.Text = "Model:"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.Location = New System.Drawing.Point(25, 44)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(43, 13)
        Label8.TabIndex = 1
        Label8.Text = "OS ver:"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.Location = New System.Drawing.Point(26, 66)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(42, 13)
        Label12.TabIndex = 2
        Label12.Text = "AP ver:"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Label14.AutoSize = True
        Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.Location = New System.Drawing.Point(35, 110)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(33, 13)
        Label14.TabIndex = 24
        Label14.Text = "MAC:"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.Location = New System.Drawing.Point(32, 176)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(36, 13)
        Label6.TabIndex = 24
        Label6.Text = "Serial:"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.Location = New System.Drawing.Point(16, 30)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(22, 13)
        Label9.TabIndex = 0
        Label9.Text = "L2:"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label13
        '
        Label13.AutoSize = True
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.Location = New System.Drawing.Point(16, 52)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(22, 13)
        Label13.TabIndex = 2
        Label13.Text = "L3:"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Label15.AutoSize = True
        Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.Location = New System.Drawing.Point(31, 199)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(37, 13)
        Label15.TabIndex = 24
        Label15.Text = "Place:"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label16
        '
        Label16.AutoSize = True
        Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Label16.Location = New System.Drawing.Point(3, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(138, 22)
        Label16.TabIndex = 0
        Label16.Text = "EMG Active"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Dock = System.Windows.Forms.DockStyle.Fill
        Label17.Location = New System.Drawing.Point(3, 22)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(138, 22)
        Label17.TabIndex = 1
        Label17.Text = "FLT Active"
        Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Dock = System.Windows.Forms.DockStyle.Fill
        Label18.Location = New System.Drawing.Point(3, 44)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(138, 22)
        Label18.TabIndex = 2
        Label18.Text = "DIS Active"
        Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.Dock = System.Windows.Forms.DockStyle.Fill
        Label19.Location = New System.Drawing.Point(3, 66)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(138, 22)
        Label19.TabIndex = 3
        Label19.Text = "Test Mode"
        Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Label20.Location = New System.Drawing.Point(3, 110)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(138, 22)
        Label20.TabIndex = 4
        Label20.Text = "EMG Active from FR"
        Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Dock = System.Windows.Forms.DockStyle.Fill
        Label21.Location = New System.Drawing.Point(3, 132)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(138, 22)
        Label21.TabIndex = 5
        Label21.Text = "EMG Active from ECI"
        Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Dock = System.Windows.Forms.DockStyle.Fill
        Label22.Location = New System.Drawing.Point(3, 154)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(138, 22)
        Label22.TabIndex = 6
        Label22.Text = "EMG Active from Event"
        Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Dock = System.Windows.Forms.DockStyle.Fill
        Label23.Location = New System.Drawing.Point(3, 176)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(138, 22)
        Label23.TabIndex = 7
        Label23.Text = "EMG Active from NET"
        Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Dock = System.Windows.Forms.DockStyle.Fill
        Label24.Location = New System.Drawing.Point(3, 198)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(138, 22)
        Label24.TabIndex = 8
        Label24.Text = "EMG Source EMIC"
        Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Dock = System.Windows.Forms.DockStyle.Fill
        Label25.Location = New System.Drawing.Point(3, 220)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(138, 22)
        Label25.TabIndex = 9
        Label25.Text = "EMG Source EVAC"
        Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.Dock = System.Windows.Forms.DockStyle.Fill
        Label26.Location = New System.Drawing.Point(3, 242)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(138, 22)
        Label26.TabIndex = 10
        Label26.Text = "EMG Source ALERT"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Label27.AutoSize = True
        Label27.Dock = System.Windows.Forms.DockStyle.Fill
        Label27.Location = New System.Drawing.Point(3, 264)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(138, 22)
        Label27.TabIndex = 11
        Label27.Text = "EMG Beep Active"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Dock = System.Windows.Forms.DockStyle.Fill
        Label28.Location = New System.Drawing.Point(3, 286)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(138, 22)
        Label28.TabIndex = 12
        Label28.Text = "FLT Beep Active"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label29
        '
        Label29.AutoSize = True
        Label29.Dock = System.Windows.Forms.DockStyle.Fill
        Label29.Location = New System.Drawing.Point(3, 88)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(138, 22)
        Label29.TabIndex = 13
        Label29.Text = "ACSI Mode"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label31
        '
        Label31.AutoSize = True
        Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label31.Location = New System.Drawing.Point(27, 88)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(41, 13)
        Label31.TabIndex = 36
        Label31.Text = "BL ver:"
        Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label36
        '
        Label36.AutoSize = True
        Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label36.Location = New System.Drawing.Point(16, 132)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(52, 13)
        Label36.TabIndex = 38
        Label36.Text = "Inst. Ver.:"
        Label36.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label37
        '
        Label37.AutoSize = True
        Label37.Dock = System.Windows.Forms.DockStyle.Fill
        Label37.Location = New System.Drawing.Point(3, 308)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(138, 21)
        Label37.TabIndex = 29
        Label37.Text = "Playing message (any slot)"
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label39
        '
        Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label39.Location = New System.Drawing.Point(5, 23)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(108, 13)
        Label39.TabIndex = 37
        Label39.Text = "Conductor Priority"
        Label39.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label40
        '
        Label40.AutoSize = True
        Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label40.Location = New System.Drawing.Point(4, 46)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(64, 13)
        Label40.TabIndex = 37
        Label40.Text = "PPM adjust:"
        Label40.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label35
        '
        Label35.AutoSize = True
        Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label35.Location = New System.Drawing.Point(12, 24)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(56, 13)
        Label35.TabIndex = 24
        Label35.Text = "Dev Time:"
        Label35.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label38
        '
        Label38.AutoSize = True
        Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label38.Location = New System.Drawing.Point(5, 6)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(82, 13)
        Label38.TabIndex = 24
        Label38.Text = "NEOIN Version:"
        Label38.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label41
        '
        Label41.AutoSize = True
        Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label41.Location = New System.Drawing.Point(65, 24)
        Label41.Name = "Label41"
        Label41.Size = New System.Drawing.Size(74, 13)
        Label41.TabIndex = 39
        Label41.Text = "VLAN Control:"
        '
        'Label43
        '
        Label43.AutoSize = True
        Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label43.Location = New System.Drawing.Point(71, 45)
        Label43.Name = "Label43"
        Label43.Size = New System.Drawing.Size(68, 13)
        Label43.TabIndex = 40
        Label43.Text = "VLAN Audio:"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.Location = New System.Drawing.Point(5, 7)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(69, 13)
        Label4.TabIndex = 25
        Label4.Text = "AES Module:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(956, 687)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 11
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'labelGateway
        '
        Me.labelGateway.AutoSize = True
        Me.labelGateway.Location = New System.Drawing.Point(126, 63)
        Me.labelGateway.Name = "labelGateway"
        Me.labelGateway.Size = New System.Drawing.Size(88, 13)
        Me.labelGateway.TabIndex = 31
        Me.labelGateway.Text = "000:000:000:000"
        '
        'labelSubMask
        '
        Me.labelSubMask.AutoSize = True
        Me.labelSubMask.Location = New System.Drawing.Point(126, 44)
        Me.labelSubMask.Name = "labelSubMask"
        Me.labelSubMask.Size = New System.Drawing.Size(88, 13)
        Me.labelSubMask.TabIndex = 30
        Me.labelSubMask.Text = "000:000:000:000"
        '
        'labelIP
        '
        Me.labelIP.AutoSize = True
        Me.labelIP.Location = New System.Drawing.Point(126, 25)
        Me.labelIP.Name = "labelIP"
        Me.labelIP.Size = New System.Drawing.Size(88, 13)
        Me.labelIP.TabIndex = 0
        Me.labelIP.Text = "000:000:000:000"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'numVlanAudio
        '
        Me.numVlanAudio.Location = New System.Drawing.Point(145, 42)
        Me.numVlanAudio.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numVlanAudio.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numVlanAudio.Name = "numVlanAudio"
        Me.numVlanAudio.Size = New System.Drawing.Size(55, 20)
        Me.numVlanAudio.TabIndex = 18
        Me.numVlanAudio.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numVlanAudio.Value = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numVlanAudio.Visible = False
        '
        'btnVLANDefault
        '
        Me.btnVLANDefault.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnVLANDefault.Location = New System.Drawing.Point(204, 23)
        Me.btnVLANDefault.Name = "btnVLANDefault"
        Me.btnVLANDefault.Size = New System.Drawing.Size(77, 39)
        Me.btnVLANDefault.TabIndex = 19
        Me.btnVLANDefault.Text = "Load Default Values"
        Me.btnVLANDefault.UseVisualStyleBackColor = True
        Me.btnVLANDefault.Visible = False
        '
        'numVlanData
        '
        Me.numVlanData.Location = New System.Drawing.Point(145, 22)
        Me.numVlanData.Maximum = New Decimal(New Integer() {4095, 0, 0, 0})
        Me.numVlanData.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numVlanData.Name = "numVlanData"
        Me.numVlanData.Size = New System.Drawing.Size(55, 20)
        Me.numVlanData.TabIndex = 17
        Me.numVlanData.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numVlanData.Value = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numVlanData.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.labelMipaudFWError)
        Me.GroupBox2.Controls.Add(Me.labelFWError)
        Me.GroupBox2.Controls.Add(Me.SafeModeText)
        Me.GroupBox2.Controls.Add(Me.labelManuf)
        Me.GroupBox2.Controls.Add(Me.labelManufTitle)
        Me.GroupBox2.Controls.Add(Me.labelIsOEMDevice)
        Me.GroupBox2.Controls.Add(Me.chkOEM)
        Me.GroupBox2.Controls.Add(Me.labelInstallationVer)
        Me.GroupBox2.Controls.Add(Me.labelMcuRevTitle)
        Me.GroupBox2.Controls.Add(Me.labelMcuRev)
        Me.GroupBox2.Controls.Add(Label36)
        Me.GroupBox2.Controls.Add(Me.labelBLver)
        Me.GroupBox2.Controls.Add(Me.btnSetPlace)
        Me.GroupBox2.Controls.Add(Label31)
        Me.GroupBox2.Controls.Add(Me.panelNEOInVersion)
        Me.GroupBox2.Controls.Add(Me.btnSetSerial)
        Me.GroupBox2.Controls.Add(Me.textSerial)
        Me.GroupBox2.Controls.Add(Me.textPlace)
        Me.GroupBox2.Controls.Add(Label6)
        Me.GroupBox2.Controls.Add(Me.labelMAC)
        Me.GroupBox2.Controls.Add(Label15)
        Me.GroupBox2.Controls.Add(Label14)
        Me.GroupBox2.Controls.Add(Me.labelBuildNums)
        Me.GroupBox2.Controls.Add(Me.labelAP)
        Me.GroupBox2.Controls.Add(Label12)
        Me.GroupBox2.Controls.Add(Me.labelOS)
        Me.GroupBox2.Controls.Add(Label8)
        Me.GroupBox2.Controls.Add(Me.labelModel)
        Me.GroupBox2.Controls.Add(Label7)
        Me.GroupBox2.Controls.Add(Me.panelMipaud)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(314, 300)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "General Info"
        '
        'labelMipaudFWError
        '
        Me.labelMipaudFWError.AutoSize = True
        Me.labelMipaudFWError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMipaudFWError.ForeColor = System.Drawing.Color.Chocolate
        Me.labelMipaudFWError.Location = New System.Drawing.Point(204, 226)
        Me.labelMipaudFWError.Name = "labelMipaudFWError"
        Me.labelMipaudFWError.Size = New System.Drawing.Size(105, 13)
        Me.labelMipaudFWError.TabIndex = 45
        Me.labelMipaudFWError.Text = "FW update available"
        Me.labelMipaudFWError.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelMipaudFWError.Visible = False
        '
        'labelFWError
        '
        Me.labelFWError.AutoSize = True
        Me.labelFWError.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelFWError.ForeColor = System.Drawing.Color.Chocolate
        Me.labelFWError.Location = New System.Drawing.Point(208, 66)
        Me.labelFWError.Name = "labelFWError"
        Me.labelFWError.Size = New System.Drawing.Size(105, 13)
        Me.labelFWError.TabIndex = 44
        Me.labelFWError.Text = "FW update available"
        Me.labelFWError.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelFWError.Visible = False
        '
        'SafeModeText
        '
        Me.SafeModeText.AutoSize = True
        Me.SafeModeText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SafeModeText.ForeColor = System.Drawing.Color.Chocolate
        Me.SafeModeText.Location = New System.Drawing.Point(185, 31)
        Me.SafeModeText.Name = "SafeModeText"
        Me.SafeModeText.Size = New System.Drawing.Size(120, 13)
        Me.SafeModeText.TabIndex = 43
        Me.SafeModeText.Text = "Error: Safe Mode Active"
        Me.SafeModeText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SafeModeText.Visible = False
        '
        'labelManuf
        '
        Me.labelManuf.AutoSize = True
        Me.labelManuf.Location = New System.Drawing.Point(73, 154)
        Me.labelManuf.Name = "labelManuf"
        Me.labelManuf.Size = New System.Drawing.Size(16, 13)
        Me.labelManuf.TabIndex = 40
        Me.labelManuf.Text = "..."
        '
        'labelManufTitle
        '
        Me.labelManufTitle.AutoSize = True
        Me.labelManufTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelManufTitle.Location = New System.Drawing.Point(25, 154)
        Me.labelManufTitle.Name = "labelManufTitle"
        Me.labelManufTitle.Size = New System.Drawing.Size(43, 13)
        Me.labelManufTitle.TabIndex = 41
        Me.labelManufTitle.Text = "Manuf.:"
        Me.labelManufTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelIsOEMDevice
        '
        Me.labelIsOEMDevice.AutoSize = True
        Me.labelIsOEMDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.labelIsOEMDevice.ForeColor = System.Drawing.Color.Maroon
        Me.labelIsOEMDevice.Location = New System.Drawing.Point(241, 13)
        Me.labelIsOEMDevice.Name = "labelIsOEMDevice"
        Me.labelIsOEMDevice.Size = New System.Drawing.Size(67, 13)
        Me.labelIsOEMDevice.TabIndex = 37
        Me.labelIsOEMDevice.Text = "OEM Device"
        Me.labelIsOEMDevice.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelIsOEMDevice.Visible = False
        '
        'chkOEM
        '
        Me.chkOEM.AutoSize = True
        Me.chkOEM.Location = New System.Drawing.Point(211, 176)
        Me.chkOEM.Name = "chkOEM"
        Me.chkOEM.Size = New System.Drawing.Size(94, 17)
        Me.chkOEM.TabIndex = 2
        Me.chkOEM.Text = "OEM (no logo)"
        Me.chkOEM.UseVisualStyleBackColor = True
        Me.chkOEM.Visible = False
        '
        'labelInstallationVer
        '
        Me.labelInstallationVer.AutoSize = True
        Me.labelInstallationVer.Location = New System.Drawing.Point(73, 132)
        Me.labelInstallationVer.Name = "labelInstallationVer"
        Me.labelInstallationVer.Size = New System.Drawing.Size(16, 13)
        Me.labelInstallationVer.TabIndex = 37
        Me.labelInstallationVer.Text = "..."
        '
        'labelMcuRevTitle
        '
        Me.labelMcuRevTitle.AutoSize = True
        Me.labelMcuRevTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelMcuRevTitle.Location = New System.Drawing.Point(8, 273)
        Me.labelMcuRevTitle.Name = "labelMcuRevTitle"
        Me.labelMcuRevTitle.Size = New System.Drawing.Size(78, 13)
        Me.labelMcuRevTitle.TabIndex = 46
        Me.labelMcuRevTitle.Text = "MCU version:"
        Me.labelMcuRevTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelMcuRevTitle.Visible = False
        '
        'labelMcuRev
        '
        Me.labelMcuRev.AutoSize = True
        Me.labelMcuRev.Location = New System.Drawing.Point(92, 273)
        Me.labelMcuRev.Name = "labelMcuRev"
        Me.labelMcuRev.Size = New System.Drawing.Size(16, 13)
        Me.labelMcuRev.TabIndex = 47
        Me.labelMcuRev.Text = "..."
        Me.labelMcuRev.Visible = False
        '
        'labelBLver
        '
        Me.labelBLver.AutoSize = True
        Me.labelBLver.Location = New System.Drawing.Point(73, 88)
        Me.labelBLver.Name = "labelBLver"
        Me.labelBLver.Size = New System.Drawing.Size(16, 13)
        Me.labelBLver.TabIndex = 35
        Me.labelBLver.Text = "..."
        '
        'btnSetPlace
        '
        Me.btnSetPlace.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.btnSetPlace.Location = New System.Drawing.Point(234, 196)
        Me.btnSetPlace.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSetPlace.Name = "btnSetPlace"
        Me.btnSetPlace.Size = New System.Drawing.Size(52, 22)
        Me.btnSetPlace.TabIndex = 4
        Me.btnSetPlace.Text = "Change"
        Me.btnSetPlace.UseVisualStyleBackColor = True
        '
        'panelNEOInVersion
        '
        Me.panelNEOInVersion.Controls.Add(Me.comboNeoIn)
        Me.panelNEOInVersion.Controls.Add(Label38)
        Me.panelNEOInVersion.Location = New System.Drawing.Point(3, 244)
        Me.panelNEOInVersion.Name = "panelNEOInVersion"
        Me.panelNEOInVersion.Size = New System.Drawing.Size(256, 26)
        Me.panelNEOInVersion.TabIndex = 42
        Me.panelNEOInVersion.Visible = False
        '
        'comboNeoIn
        '
        Me.comboNeoIn.Enabled = False
        Me.comboNeoIn.FormattingEnabled = True
        Me.comboNeoIn.Items.AddRange(New Object() {"NEOINSOD8", "NEOINSODA"})
        Me.comboNeoIn.Location = New System.Drawing.Point(89, 2)
        Me.comboNeoIn.Name = "comboNeoIn"
        Me.comboNeoIn.Size = New System.Drawing.Size(121, 21)
        Me.comboNeoIn.TabIndex = 0
        '
        'btnSetSerial
        '
        Me.btnSetSerial.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.btnSetSerial.Location = New System.Drawing.Point(147, 171)
        Me.btnSetSerial.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSetSerial.Name = "btnSetSerial"
        Me.btnSetSerial.Size = New System.Drawing.Size(52, 22)
        Me.btnSetSerial.TabIndex = 1
        Me.btnSetSerial.Text = "Change"
        Me.btnSetSerial.UseVisualStyleBackColor = True
        '
        'textSerial
        '
        Me.textSerial.Location = New System.Drawing.Point(73, 173)
        Me.textSerial.MaxLength = 8
        Me.textSerial.Name = "textSerial"
        Me.textSerial.Size = New System.Drawing.Size(71, 20)
        Me.textSerial.TabIndex = 0
        Me.textSerial.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textPlace
        '
        Me.textPlace.Location = New System.Drawing.Point(73, 197)
        Me.textPlace.MaxLength = 30
        Me.textPlace.Name = "textPlace"
        Me.textPlace.Size = New System.Drawing.Size(158, 20)
        Me.textPlace.TabIndex = 3
        '
        'labelMAC
        '
        Me.labelMAC.AutoSize = True
        Me.labelMAC.Location = New System.Drawing.Point(73, 110)
        Me.labelMAC.Name = "labelMAC"
        Me.labelMAC.Size = New System.Drawing.Size(16, 13)
        Me.labelMAC.TabIndex = 23
        Me.labelMAC.Text = "..."
        '
        'labelBuildNums
        '
        Me.labelBuildNums.AutoSize = True
        Me.labelBuildNums.ForeColor = System.Drawing.Color.DimGray
        Me.labelBuildNums.Location = New System.Drawing.Point(91, 66)
        Me.labelBuildNums.Name = "labelBuildNums"
        Me.labelBuildNums.Size = New System.Drawing.Size(16, 13)
        Me.labelBuildNums.TabIndex = 23
        Me.labelBuildNums.Text = "..."
        '
        'labelAP
        '
        Me.labelAP.AutoSize = True
        Me.labelAP.Location = New System.Drawing.Point(73, 66)
        Me.labelAP.Name = "labelAP"
        Me.labelAP.Size = New System.Drawing.Size(16, 13)
        Me.labelAP.TabIndex = 23
        Me.labelAP.Text = "..."
        '
        'labelOS
        '
        Me.labelOS.AutoSize = True
        Me.labelOS.Location = New System.Drawing.Point(73, 44)
        Me.labelOS.Name = "labelOS"
        Me.labelOS.Size = New System.Drawing.Size(16, 13)
        Me.labelOS.TabIndex = 23
        Me.labelOS.Text = "..."
        '
        'labelModel
        '
        Me.labelModel.AutoSize = True
        Me.labelModel.Location = New System.Drawing.Point(73, 22)
        Me.labelModel.Name = "labelModel"
        Me.labelModel.Size = New System.Drawing.Size(16, 13)
        Me.labelModel.TabIndex = 10
        Me.labelModel.Text = "..."
        '
        'panelMipaud
        '
        Me.panelMipaud.Controls.Add(Me.labelMipaudVer)
        Me.panelMipaud.Controls.Add(Label4)
        Me.panelMipaud.Location = New System.Drawing.Point(3, 219)
        Me.panelMipaud.Name = "panelMipaud"
        Me.panelMipaud.Size = New System.Drawing.Size(256, 26)
        Me.panelMipaud.TabIndex = 12
        '
        'labelMipaudVer
        '
        Me.labelMipaudVer.AutoSize = True
        Me.labelMipaudVer.Location = New System.Drawing.Point(89, 7)
        Me.labelMipaudVer.Name = "labelMipaudVer"
        Me.labelMipaudVer.Size = New System.Drawing.Size(16, 13)
        Me.labelMipaudVer.TabIndex = 36
        Me.labelMipaudVer.Text = "..."
        '
        'labelDateTime
        '
        Me.labelDateTime.AutoSize = True
        Me.labelDateTime.ForeColor = System.Drawing.Color.Black
        Me.labelDateTime.Location = New System.Drawing.Point(70, 24)
        Me.labelDateTime.Name = "labelDateTime"
        Me.labelDateTime.Size = New System.Drawing.Size(110, 13)
        Me.labelDateTime.TabIndex = 40
        Me.labelDateTime.Text = "01/01/2001 22:00:00"
        '
        'btnUpdateDateTime
        '
        Me.btnUpdateDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.btnUpdateDateTime.Location = New System.Drawing.Point(192, 20)
        Me.btnUpdateDateTime.Margin = New System.Windows.Forms.Padding(0)
        Me.btnUpdateDateTime.Name = "btnUpdateDateTime"
        Me.btnUpdateDateTime.Size = New System.Drawing.Size(89, 22)
        Me.btnUpdateDateTime.TabIndex = 4
        Me.btnUpdateDateTime.Text = "Update Now"
        Me.btnUpdateDateTime.UseVisualStyleBackColor = True
        '
        'checkPassL3
        '
        Me.checkPassL3.AutoSize = True
        Me.checkPassL3.Location = New System.Drawing.Point(95, 50)
        Me.checkPassL3.Name = "checkPassL3"
        Me.checkPassL3.Size = New System.Drawing.Size(157, 17)
        Me.checkPassL3.TabIndex = 5
        Me.checkPassL3.Text = "Request L3 Pass on Frontal"
        Me.checkPassL3.UseVisualStyleBackColor = True
        '
        'checkPassL2
        '
        Me.checkPassL2.AutoSize = True
        Me.checkPassL2.Location = New System.Drawing.Point(95, 29)
        Me.checkPassL2.Name = "checkPassL2"
        Me.checkPassL2.Size = New System.Drawing.Size(157, 17)
        Me.checkPassL2.TabIndex = 4
        Me.checkPassL2.Text = "Request L2 Pass on Frontal"
        Me.checkPassL2.UseVisualStyleBackColor = True
        '
        'GroupBoxSpecialFeat
        '
        Me.GroupBoxSpecialFeat.Controls.Add(Me.checkEnableAudioLinkSupervision)
        Me.GroupBoxSpecialFeat.Controls.Add(Me.PanelMasterSpecialFeat2)
        Me.GroupBoxSpecialFeat.Controls.Add(Me.PanelMasterSpecialFeat1)
        Me.GroupBoxSpecialFeat.Controls.Add(Me.checkEnableDinamicLimiters)
        Me.GroupBoxSpecialFeat.Location = New System.Drawing.Point(335, 6)
        Me.GroupBoxSpecialFeat.Name = "GroupBoxSpecialFeat"
        Me.GroupBoxSpecialFeat.Size = New System.Drawing.Size(276, 394)
        Me.GroupBoxSpecialFeat.TabIndex = 4
        Me.GroupBoxSpecialFeat.TabStop = False
        Me.GroupBoxSpecialFeat.Text = "Special Features"
        '
        'checkEnableAudioLinkSupervision
        '
        Me.checkEnableAudioLinkSupervision.AutoSize = True
        Me.checkEnableAudioLinkSupervision.Location = New System.Drawing.Point(25, 200)
        Me.checkEnableAudioLinkSupervision.Name = "checkEnableAudioLinkSupervision"
        Me.checkEnableAudioLinkSupervision.Size = New System.Drawing.Size(170, 17)
        Me.checkEnableAudioLinkSupervision.TabIndex = 3
        Me.checkEnableAudioLinkSupervision.Text = "Enable Audio Link Supervision"
        Me.checkEnableAudioLinkSupervision.UseVisualStyleBackColor = True
        '
        'PanelMasterSpecialFeat2
        '
        Me.PanelMasterSpecialFeat2.Controls.Add(Me.checkEnablePortXDuringHibernation)
        Me.PanelMasterSpecialFeat2.Controls.Add(Me.checkEnableBackupLinkSupervision)
        Me.PanelMasterSpecialFeat2.Controls.Add(Me.checkAllCallPttPa)
        Me.PanelMasterSpecialFeat2.Controls.Add(Me.checkAllCallPttVa)
        Me.PanelMasterSpecialFeat2.Controls.Add(Me.checkEnablePaMicsOverride)
        Me.PanelMasterSpecialFeat2.Controls.Add(Me.checkUDPTriggerEcho)
        Me.PanelMasterSpecialFeat2.Controls.Add(Me.checkEnableXAudio)
        Me.PanelMasterSpecialFeat2.Controls.Add(Me.checkEnableXData)
        Me.PanelMasterSpecialFeat2.Location = New System.Drawing.Point(16, 218)
        Me.PanelMasterSpecialFeat2.Name = "PanelMasterSpecialFeat2"
        Me.PanelMasterSpecialFeat2.Size = New System.Drawing.Size(247, 158)
        Me.PanelMasterSpecialFeat2.TabIndex = 4
        '
        'checkEnablePortXDuringHibernation
        '
        Me.checkEnablePortXDuringHibernation.AutoSize = True
        Me.checkEnablePortXDuringHibernation.Location = New System.Drawing.Point(9, 133)
        Me.checkEnablePortXDuringHibernation.Name = "checkEnablePortXDuringHibernation"
        Me.checkEnablePortXDuringHibernation.Size = New System.Drawing.Size(178, 17)
        Me.checkEnablePortXDuringHibernation.TabIndex = 8
        Me.checkEnablePortXDuringHibernation.Text = "Enable Port X during hibernation"
        Me.checkEnablePortXDuringHibernation.UseVisualStyleBackColor = True
        '
        'checkEnableBackupLinkSupervision
        '
        Me.checkEnableBackupLinkSupervision.AutoSize = True
        Me.checkEnableBackupLinkSupervision.Location = New System.Drawing.Point(9, 115)
        Me.checkEnableBackupLinkSupervision.Name = "checkEnableBackupLinkSupervision"
        Me.checkEnableBackupLinkSupervision.Size = New System.Drawing.Size(204, 17)
        Me.checkEnableBackupLinkSupervision.TabIndex = 7
        Me.checkEnableBackupLinkSupervision.Text = "Enable Loop Link Supervision (port B)"
        Me.checkEnableBackupLinkSupervision.UseVisualStyleBackColor = True
        '
        'checkAllCallPttPa
        '
        Me.checkAllCallPttPa.AutoSize = True
        Me.checkAllCallPttPa.Enabled = False
        Me.checkAllCallPttPa.Location = New System.Drawing.Point(9, 97)
        Me.checkAllCallPttPa.Name = "checkAllCallPttPa"
        Me.checkAllCallPttPa.Size = New System.Drawing.Size(144, 17)
        Me.checkAllCallPttPa.TabIndex = 6
        Me.checkAllCallPttPa.Text = "Enable All-call PTT in PA"
        Me.checkAllCallPttPa.UseVisualStyleBackColor = True
        '
        'checkAllCallPttVa
        '
        Me.checkAllCallPttVa.AutoSize = True
        Me.checkAllCallPttVa.Enabled = False
        Me.checkAllCallPttVa.Location = New System.Drawing.Point(9, 78)
        Me.checkAllCallPttVa.Name = "checkAllCallPttVa"
        Me.checkAllCallPttVa.Size = New System.Drawing.Size(144, 17)
        Me.checkAllCallPttVa.TabIndex = 5
        Me.checkAllCallPttVa.Text = "Enable All-call PTT in VA"
        Me.checkAllCallPttVa.UseVisualStyleBackColor = True
        '
        'checkEnablePaMicsOverride
        '
        Me.checkEnablePaMicsOverride.AutoSize = True
        Me.checkEnablePaMicsOverride.Location = New System.Drawing.Point(9, 59)
        Me.checkEnablePaMicsOverride.Name = "checkEnablePaMicsOverride"
        Me.checkEnablePaMicsOverride.Size = New System.Drawing.Size(231, 17)
        Me.checkEnablePaMicsOverride.TabIndex = 4
        Me.checkEnablePaMicsOverride.Text = "Enable Overrides and VA-vols with PA Mics"
        Me.checkEnablePaMicsOverride.UseVisualStyleBackColor = True
        '
        'checkUDPTriggerEcho
        '
        Me.checkUDPTriggerEcho.AutoSize = True
        Me.checkUDPTriggerEcho.Location = New System.Drawing.Point(9, 40)
        Me.checkUDPTriggerEcho.Name = "checkUDPTriggerEcho"
        Me.checkUDPTriggerEcho.Size = New System.Drawing.Size(149, 17)
        Me.checkUDPTriggerEcho.TabIndex = 3
        Me.checkUDPTriggerEcho.Text = "Enable Trigger UDP Echo"
        Me.checkUDPTriggerEcho.UseVisualStyleBackColor = True
        '
        'checkEnableXAudio
        '
        Me.checkEnableXAudio.AutoSize = True
        Me.checkEnableXAudio.Location = New System.Drawing.Point(9, 2)
        Me.checkEnableXAudio.Name = "checkEnableXAudio"
        Me.checkEnableXAudio.Size = New System.Drawing.Size(165, 17)
        Me.checkEnableXAudio.TabIndex = 0
        Me.checkEnableXAudio.Text = "Enable Port X Audio On EMG"
        Me.checkEnableXAudio.UseVisualStyleBackColor = True
        '
        'checkEnableXData
        '
        Me.checkEnableXData.AutoSize = True
        Me.checkEnableXData.Location = New System.Drawing.Point(9, 21)
        Me.checkEnableXData.Name = "checkEnableXData"
        Me.checkEnableXData.Size = New System.Drawing.Size(161, 17)
        Me.checkEnableXData.TabIndex = 1
        Me.checkEnableXData.Text = "Enable Port X Data On EMG"
        Me.checkEnableXData.UseVisualStyleBackColor = True
        '
        'PanelMasterSpecialFeat1
        '
        Me.PanelMasterSpecialFeat1.Controls.Add(Me.checkEnableSystemBeep)
        Me.PanelMasterSpecialFeat1.Controls.Add(Me.checkEnablePttSupervision)
        Me.PanelMasterSpecialFeat1.Controls.Add(Me.checkDingDongVA)
        Me.PanelMasterSpecialFeat1.Controls.Add(Me.checkDingDongPA)
        Me.PanelMasterSpecialFeat1.Controls.Add(Me.checkPASrcInBatt)
        Me.PanelMasterSpecialFeat1.Controls.Add(Me.checkPASrcInVA)
        Me.PanelMasterSpecialFeat1.Controls.Add(Me.checkUnderSimeCtrl)
        Me.PanelMasterSpecialFeat1.Controls.Add(Me.checkPAMicInVA)
        Me.PanelMasterSpecialFeat1.Location = New System.Drawing.Point(17, 28)
        Me.PanelMasterSpecialFeat1.Name = "PanelMasterSpecialFeat1"
        Me.PanelMasterSpecialFeat1.Size = New System.Drawing.Size(246, 152)
        Me.PanelMasterSpecialFeat1.TabIndex = 0
        '
        'checkEnableSystemBeep
        '
        Me.checkEnableSystemBeep.AutoSize = True
        Me.checkEnableSystemBeep.Location = New System.Drawing.Point(8, 134)
        Me.checkEnableSystemBeep.Name = "checkEnableSystemBeep"
        Me.checkEnableSystemBeep.Size = New System.Drawing.Size(124, 17)
        Me.checkEnableSystemBeep.TabIndex = 7
        Me.checkEnableSystemBeep.Text = "Enable System Beep"
        Me.checkEnableSystemBeep.UseVisualStyleBackColor = True
        '
        'checkEnablePttSupervision
        '
        Me.checkEnablePttSupervision.AutoSize = True
        Me.checkEnablePttSupervision.Location = New System.Drawing.Point(8, 115)
        Me.checkEnablePttSupervision.Name = "checkEnablePttSupervision"
        Me.checkEnablePttSupervision.Size = New System.Drawing.Size(133, 17)
        Me.checkEnablePttSupervision.TabIndex = 6
        Me.checkEnablePttSupervision.Text = "Enable Ptt Supervision"
        Me.checkEnablePttSupervision.UseVisualStyleBackColor = True
        '
        'checkDingDongVA
        '
        Me.checkDingDongVA.AutoSize = True
        Me.checkDingDongVA.Location = New System.Drawing.Point(8, 96)
        Me.checkDingDongVA.Name = "checkDingDongVA"
        Me.checkDingDongVA.Size = New System.Drawing.Size(157, 17)
        Me.checkDingDongVA.TabIndex = 5
        Me.checkDingDongVA.Text = "Enable Ptt Ding Dong in VA"
        Me.checkDingDongVA.UseVisualStyleBackColor = True
        '
        'checkDingDongPA
        '
        Me.checkDingDongPA.AutoSize = True
        Me.checkDingDongPA.Location = New System.Drawing.Point(8, 77)
        Me.checkDingDongPA.Name = "checkDingDongPA"
        Me.checkDingDongPA.Size = New System.Drawing.Size(157, 17)
        Me.checkDingDongPA.TabIndex = 4
        Me.checkDingDongPA.Text = "Enable Ptt Ding Dong in PA"
        Me.checkDingDongPA.UseVisualStyleBackColor = True
        '
        'checkPASrcInBatt
        '
        Me.checkPASrcInBatt.AutoSize = True
        Me.checkPASrcInBatt.Location = New System.Drawing.Point(8, 58)
        Me.checkPASrcInBatt.Name = "checkPASrcInBatt"
        Me.checkPASrcInBatt.Size = New System.Drawing.Size(181, 17)
        Me.checkPASrcInBatt.TabIndex = 3
        Me.checkPASrcInBatt.Text = "Enable PA Sources in Batt Mode"
        Me.checkPASrcInBatt.UseVisualStyleBackColor = True
        '
        'checkPASrcInVA
        '
        Me.checkPASrcInVA.AutoSize = True
        Me.checkPASrcInVA.Location = New System.Drawing.Point(8, 39)
        Me.checkPASrcInVA.Name = "checkPASrcInVA"
        Me.checkPASrcInVA.Size = New System.Drawing.Size(176, 17)
        Me.checkPASrcInVA.TabIndex = 2
        Me.checkPASrcInVA.Text = "Enable PA Sources in VA Mode"
        Me.checkPASrcInVA.UseVisualStyleBackColor = True
        '
        'checkUnderSimeCtrl
        '
        Me.checkUnderSimeCtrl.AutoSize = True
        Me.checkUnderSimeCtrl.Location = New System.Drawing.Point(8, 1)
        Me.checkUnderSimeCtrl.Name = "checkUnderSimeCtrl"
        Me.checkUnderSimeCtrl.Size = New System.Drawing.Size(119, 17)
        Me.checkUnderSimeCtrl.TabIndex = 0
        Me.checkUnderSimeCtrl.Text = "Under SIME control"
        Me.checkUnderSimeCtrl.UseVisualStyleBackColor = True
        '
        'checkPAMicInVA
        '
        Me.checkPAMicInVA.AutoSize = True
        Me.checkPAMicInVA.Location = New System.Drawing.Point(8, 20)
        Me.checkPAMicInVA.Name = "checkPAMicInVA"
        Me.checkPAMicInVA.Size = New System.Drawing.Size(159, 17)
        Me.checkPAMicInVA.TabIndex = 1
        Me.checkPAMicInVA.Text = "Enable PA Mics in VA Mode"
        Me.checkPAMicInVA.UseVisualStyleBackColor = True
        '
        'checkEnableDinamicLimiters
        '
        Me.checkEnableDinamicLimiters.AutoSize = True
        Me.checkEnableDinamicLimiters.Location = New System.Drawing.Point(25, 182)
        Me.checkEnableDinamicLimiters.Name = "checkEnableDinamicLimiters"
        Me.checkEnableDinamicLimiters.Size = New System.Drawing.Size(138, 17)
        Me.checkEnableDinamicLimiters.TabIndex = 1
        Me.checkEnableDinamicLimiters.Text = "Enable Dinamic Limiters"
        Me.checkEnableDinamicLimiters.UseVisualStyleBackColor = True
        '
        'checkEnableCM2Supervision
        '
        Me.checkEnableCM2Supervision.AutoSize = True
        Me.checkEnableCM2Supervision.Location = New System.Drawing.Point(16, 45)
        Me.checkEnableCM2Supervision.Name = "checkEnableCM2Supervision"
        Me.checkEnableCM2Supervision.Size = New System.Drawing.Size(142, 17)
        Me.checkEnableCM2Supervision.TabIndex = 2
        Me.checkEnableCM2Supervision.Text = "Enable CM2 Supervision"
        Me.checkEnableCM2Supervision.UseVisualStyleBackColor = True
        '
        'checkSupervisionDateTime
        '
        Me.checkSupervisionDateTime.AutoSize = True
        Me.checkSupervisionDateTime.Location = New System.Drawing.Point(95, 69)
        Me.checkSupervisionDateTime.Name = "checkSupervisionDateTime"
        Me.checkSupervisionDateTime.Size = New System.Drawing.Size(117, 17)
        Me.checkSupervisionDateTime.TabIndex = 7
        Me.checkSupervisionDateTime.Text = "Enable Supervision"
        Me.checkSupervisionDateTime.UseVisualStyleBackColor = True
        Me.checkSupervisionDateTime.Visible = False
        '
        'CheckUdpPassAccess
        '
        Me.CheckUdpPassAccess.AutoSize = True
        Me.CheckUdpPassAccess.Location = New System.Drawing.Point(95, 71)
        Me.CheckUdpPassAccess.Name = "CheckUdpPassAccess"
        Me.CheckUdpPassAccess.Size = New System.Drawing.Size(165, 17)
        Me.CheckUdpPassAccess.TabIndex = 6
        Me.CheckUdpPassAccess.Text = "Request L2/L3 Pass on UDP"
        Me.CheckUdpPassAccess.UseVisualStyleBackColor = True
        Me.CheckUdpPassAccess.Visible = False
        '
        'textPassL3
        '
        Me.textPassL3.Location = New System.Drawing.Point(37, 49)
        Me.textPassL3.MaxLength = 4
        Me.textPassL3.Name = "textPassL3"
        Me.textPassL3.Size = New System.Drawing.Size(46, 20)
        Me.textPassL3.TabIndex = 3
        Me.textPassL3.Text = "1234"
        Me.textPassL3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textPassL2
        '
        Me.textPassL2.Location = New System.Drawing.Point(37, 27)
        Me.textPassL2.MaxLength = 4
        Me.textPassL2.Name = "textPassL2"
        Me.textPassL2.Size = New System.Drawing.Size(46, 20)
        Me.textPassL2.TabIndex = 1
        Me.textPassL2.Text = "1234"
        Me.textPassL2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(56, 53)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(38, 13)
        Me.Label32.TabIndex = 1
        Me.Label32.Text = "LO [%]"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(156, 53)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(35, 13)
        Me.Label30.TabIndex = 3
        Me.Label30.Text = "HI [%]"
        '
        'numScreenSaverLO
        '
        Me.numScreenSaverLO.Location = New System.Drawing.Point(95, 50)
        Me.numScreenSaverLO.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numScreenSaverLO.Name = "numScreenSaverLO"
        Me.numScreenSaverLO.Size = New System.Drawing.Size(46, 20)
        Me.numScreenSaverLO.TabIndex = 2
        Me.numScreenSaverLO.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numScreenSaverLO.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'numScreenSaverHI
        '
        Me.numScreenSaverHI.Location = New System.Drawing.Point(191, 50)
        Me.numScreenSaverHI.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numScreenSaverHI.Name = "numScreenSaverHI"
        Me.numScreenSaverHI.Size = New System.Drawing.Size(46, 20)
        Me.numScreenSaverHI.TabIndex = 4
        Me.numScreenSaverHI.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numScreenSaverHI.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'checkScreenSaverEnable
        '
        Me.checkScreenSaverEnable.AutoSize = True
        Me.checkScreenSaverEnable.Location = New System.Drawing.Point(25, 30)
        Me.checkScreenSaverEnable.Name = "checkScreenSaverEnable"
        Me.checkScreenSaverEnable.Size = New System.Drawing.Size(127, 17)
        Me.checkScreenSaverEnable.TabIndex = 0
        Me.checkScreenSaverEnable.Text = "Enable Screen Saver"
        Me.checkScreenSaverEnable.UseVisualStyleBackColor = True
        '
        'GroupBoxSysFlags
        '
        Me.GroupBoxSysFlags.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxSysFlags.Location = New System.Drawing.Point(618, 6)
        Me.GroupBoxSysFlags.Name = "GroupBoxSysFlags"
        Me.GroupBoxSysFlags.Size = New System.Drawing.Size(313, 394)
        Me.GroupBoxSysFlags.TabIndex = 7
        Me.GroupBoxSysFlags.TabStop = False
        Me.GroupBoxSysFlags.Text = "System Status Flags"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 144.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 79.0!))
        Me.TableLayoutPanel1.Controls.Add(Label37, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.labelRecordPlaying, 0, 14)
        Me.TableLayoutPanel1.Controls.Add(Me.labelFLTBeep, 1, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.labelEMGBeep, 1, 12)
        Me.TableLayoutPanel1.Controls.Add(Me.labelEMGsrcALERT, 1, 11)
        Me.TableLayoutPanel1.Controls.Add(Me.labelEMGsrcEVAC, 1, 10)
        Me.TableLayoutPanel1.Controls.Add(Me.labelEMGsrcEMIC, 1, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.labelEMGNet, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.labelEMGEvent, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.labelEMGECI, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.labelEMGFr, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.labelDIS, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.labelFLT, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.labelEMG, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Label16, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Label17, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Label18, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Label20, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Label21, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Label22, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Label23, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Label24, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Label25, 0, 10)
        Me.TableLayoutPanel1.Controls.Add(Label26, 0, 11)
        Me.TableLayoutPanel1.Controls.Add(Label27, 0, 12)
        Me.TableLayoutPanel1.Controls.Add(Label28, 0, 13)
        Me.TableLayoutPanel1.Controls.Add(Me.labelTestMode, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Label19, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Label29, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.labelACSIMode, 1, 4)
        Me.TableLayoutPanel1.ForeColor = System.Drawing.Color.DimGray
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(42, 31)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 15
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(223, 329)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'labelRecordPlaying
        '
        Me.labelRecordPlaying.AutoSize = True
        Me.labelRecordPlaying.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelRecordPlaying.Location = New System.Drawing.Point(147, 308)
        Me.labelRecordPlaying.Name = "labelRecordPlaying"
        Me.labelRecordPlaying.Size = New System.Drawing.Size(73, 21)
        Me.labelRecordPlaying.TabIndex = 28
        Me.labelRecordPlaying.Text = "--"
        Me.labelRecordPlaying.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelFLTBeep
        '
        Me.labelFLTBeep.AutoSize = True
        Me.labelFLTBeep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelFLTBeep.Location = New System.Drawing.Point(147, 286)
        Me.labelFLTBeep.Name = "labelFLTBeep"
        Me.labelFLTBeep.Size = New System.Drawing.Size(73, 22)
        Me.labelFLTBeep.TabIndex = 26
        Me.labelFLTBeep.Text = "--"
        Me.labelFLTBeep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEMGBeep
        '
        Me.labelEMGBeep.AutoSize = True
        Me.labelEMGBeep.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEMGBeep.Location = New System.Drawing.Point(147, 264)
        Me.labelEMGBeep.Name = "labelEMGBeep"
        Me.labelEMGBeep.Size = New System.Drawing.Size(73, 22)
        Me.labelEMGBeep.TabIndex = 25
        Me.labelEMGBeep.Text = "--"
        Me.labelEMGBeep.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEMGsrcALERT
        '
        Me.labelEMGsrcALERT.AutoSize = True
        Me.labelEMGsrcALERT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEMGsrcALERT.Location = New System.Drawing.Point(147, 242)
        Me.labelEMGsrcALERT.Name = "labelEMGsrcALERT"
        Me.labelEMGsrcALERT.Size = New System.Drawing.Size(73, 22)
        Me.labelEMGsrcALERT.TabIndex = 24
        Me.labelEMGsrcALERT.Text = "--"
        Me.labelEMGsrcALERT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEMGsrcEVAC
        '
        Me.labelEMGsrcEVAC.AutoSize = True
        Me.labelEMGsrcEVAC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEMGsrcEVAC.Location = New System.Drawing.Point(147, 220)
        Me.labelEMGsrcEVAC.Name = "labelEMGsrcEVAC"
        Me.labelEMGsrcEVAC.Size = New System.Drawing.Size(73, 22)
        Me.labelEMGsrcEVAC.TabIndex = 23
        Me.labelEMGsrcEVAC.Text = "--"
        Me.labelEMGsrcEVAC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEMGsrcEMIC
        '
        Me.labelEMGsrcEMIC.AutoSize = True
        Me.labelEMGsrcEMIC.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEMGsrcEMIC.Location = New System.Drawing.Point(147, 198)
        Me.labelEMGsrcEMIC.Name = "labelEMGsrcEMIC"
        Me.labelEMGsrcEMIC.Size = New System.Drawing.Size(73, 22)
        Me.labelEMGsrcEMIC.TabIndex = 22
        Me.labelEMGsrcEMIC.Text = "--"
        Me.labelEMGsrcEMIC.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEMGNet
        '
        Me.labelEMGNet.AutoSize = True
        Me.labelEMGNet.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEMGNet.Location = New System.Drawing.Point(147, 176)
        Me.labelEMGNet.Name = "labelEMGNet"
        Me.labelEMGNet.Size = New System.Drawing.Size(73, 22)
        Me.labelEMGNet.TabIndex = 21
        Me.labelEMGNet.Text = "--"
        Me.labelEMGNet.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEMGEvent
        '
        Me.labelEMGEvent.AutoSize = True
        Me.labelEMGEvent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEMGEvent.Location = New System.Drawing.Point(147, 154)
        Me.labelEMGEvent.Name = "labelEMGEvent"
        Me.labelEMGEvent.Size = New System.Drawing.Size(73, 22)
        Me.labelEMGEvent.TabIndex = 20
        Me.labelEMGEvent.Text = "--"
        Me.labelEMGEvent.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEMGECI
        '
        Me.labelEMGECI.AutoSize = True
        Me.labelEMGECI.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEMGECI.Location = New System.Drawing.Point(147, 132)
        Me.labelEMGECI.Name = "labelEMGECI"
        Me.labelEMGECI.Size = New System.Drawing.Size(73, 22)
        Me.labelEMGECI.TabIndex = 19
        Me.labelEMGECI.Text = "--"
        Me.labelEMGECI.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEMGFr
        '
        Me.labelEMGFr.AutoSize = True
        Me.labelEMGFr.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEMGFr.Location = New System.Drawing.Point(147, 110)
        Me.labelEMGFr.Name = "labelEMGFr"
        Me.labelEMGFr.Size = New System.Drawing.Size(73, 22)
        Me.labelEMGFr.TabIndex = 18
        Me.labelEMGFr.Text = "--"
        Me.labelEMGFr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDIS
        '
        Me.labelDIS.AutoSize = True
        Me.labelDIS.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelDIS.Location = New System.Drawing.Point(147, 44)
        Me.labelDIS.Name = "labelDIS"
        Me.labelDIS.Size = New System.Drawing.Size(73, 22)
        Me.labelDIS.TabIndex = 16
        Me.labelDIS.Text = "--"
        Me.labelDIS.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelFLT
        '
        Me.labelFLT.AutoSize = True
        Me.labelFLT.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelFLT.Location = New System.Drawing.Point(147, 22)
        Me.labelFLT.Name = "labelFLT"
        Me.labelFLT.Size = New System.Drawing.Size(73, 22)
        Me.labelFLT.TabIndex = 15
        Me.labelFLT.Text = "--"
        Me.labelFLT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEMG
        '
        Me.labelEMG.AutoSize = True
        Me.labelEMG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEMG.Location = New System.Drawing.Point(147, 0)
        Me.labelEMG.Name = "labelEMG"
        Me.labelEMG.Size = New System.Drawing.Size(73, 22)
        Me.labelEMG.TabIndex = 14
        Me.labelEMG.Text = "--"
        Me.labelEMG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelTestMode
        '
        Me.labelTestMode.AutoSize = True
        Me.labelTestMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelTestMode.Location = New System.Drawing.Point(147, 66)
        Me.labelTestMode.Name = "labelTestMode"
        Me.labelTestMode.Size = New System.Drawing.Size(73, 22)
        Me.labelTestMode.TabIndex = 17
        Me.labelTestMode.Text = "--"
        Me.labelTestMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelACSIMode
        '
        Me.labelACSIMode.AutoSize = True
        Me.labelACSIMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelACSIMode.Location = New System.Drawing.Point(147, 88)
        Me.labelACSIMode.Name = "labelACSIMode"
        Me.labelACSIMode.Size = New System.Drawing.Size(73, 22)
        Me.labelACSIMode.TabIndex = 27
        Me.labelACSIMode.Text = "--"
        Me.labelACSIMode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnLoadFactoryDefaults
        '
        Me.btnLoadFactoryDefaults.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnLoadFactoryDefaults.ForeColor = System.Drawing.Color.DarkRed
        Me.btnLoadFactoryDefaults.Location = New System.Drawing.Point(97, 50)
        Me.btnLoadFactoryDefaults.Name = "btnLoadFactoryDefaults"
        Me.btnLoadFactoryDefaults.Size = New System.Drawing.Size(120, 27)
        Me.btnLoadFactoryDefaults.TabIndex = 1
        Me.btnLoadFactoryDefaults.Text = "Load Factory Defaults"
        Me.btnLoadFactoryDefaults.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.checkKeepEthConfig)
        Me.GroupBox5.Controls.Add(Me.btnLoadFactoryDefaults)
        Me.GroupBox5.Location = New System.Drawing.Point(618, 400)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(313, 111)
        Me.GroupBox5.TabIndex = 8
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Factory Reset"
        '
        'checkKeepEthConfig
        '
        Me.checkKeepEthConfig.AutoSize = True
        Me.checkKeepEthConfig.Location = New System.Drawing.Point(79, 32)
        Me.checkKeepEthConfig.Name = "checkKeepEthConfig"
        Me.checkKeepEthConfig.Size = New System.Drawing.Size(154, 17)
        Me.checkKeepEthConfig.TabIndex = 0
        Me.checkKeepEthConfig.Text = "Don't Clear Network Config"
        Me.checkKeepEthConfig.UseVisualStyleBackColor = True
        '
        'groupBoxDataVer
        '
        Me.groupBoxDataVer.Controls.Add(Me.dgDataVersions)
        Me.groupBoxDataVer.Location = New System.Drawing.Point(15, 624)
        Me.groupBoxDataVer.Name = "groupBoxDataVer"
        Me.groupBoxDataVer.Padding = New System.Windows.Forms.Padding(4)
        Me.groupBoxDataVer.Size = New System.Drawing.Size(917, 112)
        Me.groupBoxDataVer.TabIndex = 10
        Me.groupBoxDataVer.TabStop = False
        Me.groupBoxDataVer.Text = "Data Versions (DEBUG INFO)"
        '
        'dgDataVersions
        '
        Me.dgDataVersions.AllowUserToAddRows = False
        Me.dgDataVersions.AllowUserToDeleteRows = False
        Me.dgDataVersions.AllowUserToResizeColumns = False
        Me.dgDataVersions.AllowUserToResizeRows = False
        Me.dgDataVersions.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgDataVersions.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dgDataVersions.BackgroundColor = System.Drawing.Color.Silver
        Me.dgDataVersions.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDataVersions.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgDataVersions.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgDataVersions.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgDataVersions.ColumnHeadersVisible = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.Color.LightBlue
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDataVersions.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgDataVersions.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDataVersions.GridColor = System.Drawing.Color.White
        Me.dgDataVersions.Location = New System.Drawing.Point(4, 17)
        Me.dgDataVersions.MultiSelect = False
        Me.dgDataVersions.Name = "dgDataVersions"
        Me.dgDataVersions.ReadOnly = True
        Me.dgDataVersions.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgDataVersions.RowHeadersVisible = False
        Me.dgDataVersions.RowHeadersWidth = 51
        Me.dgDataVersions.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgDataVersions.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgDataVersions.ShowEditingIcon = False
        Me.dgDataVersions.Size = New System.Drawing.Size(909, 91)
        Me.dgDataVersions.StandardTab = True
        Me.dgDataVersions.TabIndex = 0
        '
        'GroupBoxConductor
        '
        Me.GroupBoxConductor.Controls.Add(Me.panelCM2Advanced)
        Me.GroupBoxConductor.Controls.Add(Me.checkCM2Advanced)
        Me.GroupBoxConductor.Controls.Add(Me.numConductorPriority)
        Me.GroupBoxConductor.Controls.Add(Me.checkEnableCM2SwitchRestart)
        Me.GroupBoxConductor.Controls.Add(Me.checkEnableCM2Supervision)
        Me.GroupBoxConductor.Controls.Add(Label39)
        Me.GroupBoxConductor.Location = New System.Drawing.Point(618, 517)
        Me.GroupBoxConductor.Name = "GroupBoxConductor"
        Me.GroupBoxConductor.Size = New System.Drawing.Size(313, 107)
        Me.GroupBoxConductor.TabIndex = 9
        Me.GroupBoxConductor.TabStop = False
        Me.GroupBoxConductor.Text = "Cobranet Config"
        Me.GroupBoxConductor.Visible = False
        '
        'panelCM2Advanced
        '
        Me.panelCM2Advanced.Controls.Add(Me.Label10)
        Me.panelCM2Advanced.Controls.Add(Me.Label5)
        Me.panelCM2Advanced.Controls.Add(Me.numCM2FatalThreshold)
        Me.panelCM2Advanced.Controls.Add(Me.numCM2RuntimeThreshold)
        Me.panelCM2Advanced.Location = New System.Drawing.Point(209, 17)
        Me.panelCM2Advanced.Name = "panelCM2Advanced"
        Me.panelCM2Advanced.Size = New System.Drawing.Size(100, 88)
        Me.panelCM2Advanced.TabIndex = 41
        Me.panelCM2Advanced.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(5, 45)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 13)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "Fatal Error Thresh."
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(5, 8)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(85, 13)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "Runtime Thresh."
        '
        'numCM2FatalThreshold
        '
        Me.numCM2FatalThreshold.Location = New System.Drawing.Point(14, 58)
        Me.numCM2FatalThreshold.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numCM2FatalThreshold.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numCM2FatalThreshold.Name = "numCM2FatalThreshold"
        Me.numCM2FatalThreshold.Size = New System.Drawing.Size(78, 20)
        Me.numCM2FatalThreshold.TabIndex = 39
        Me.numCM2FatalThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numCM2FatalThreshold.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'numCM2RuntimeThreshold
        '
        Me.numCM2RuntimeThreshold.Location = New System.Drawing.Point(14, 21)
        Me.numCM2RuntimeThreshold.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numCM2RuntimeThreshold.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.numCM2RuntimeThreshold.Name = "numCM2RuntimeThreshold"
        Me.numCM2RuntimeThreshold.Size = New System.Drawing.Size(78, 20)
        Me.numCM2RuntimeThreshold.TabIndex = 39
        Me.numCM2RuntimeThreshold.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numCM2RuntimeThreshold.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'checkCM2Advanced
        '
        Me.checkCM2Advanced.AutoSize = True
        Me.checkCM2Advanced.Location = New System.Drawing.Point(16, 83)
        Me.checkCM2Advanced.Name = "checkCM2Advanced"
        Me.checkCM2Advanced.Size = New System.Drawing.Size(177, 17)
        Me.checkCM2Advanced.TabIndex = 38
        Me.checkCM2Advanced.Text = "Enable CM2 Custom Thresholds"
        Me.checkCM2Advanced.UseVisualStyleBackColor = True
        Me.checkCM2Advanced.Visible = False
        '
        'numConductorPriority
        '
        Me.numConductorPriority.Location = New System.Drawing.Point(117, 21)
        Me.numConductorPriority.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numConductorPriority.Name = "numConductorPriority"
        Me.numConductorPriority.Size = New System.Drawing.Size(55, 20)
        Me.numConductorPriority.TabIndex = 0
        Me.numConductorPriority.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numConductorPriority.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'checkEnableCM2SwitchRestart
        '
        Me.checkEnableCM2SwitchRestart.AutoSize = True
        Me.checkEnableCM2SwitchRestart.Location = New System.Drawing.Point(16, 64)
        Me.checkEnableCM2SwitchRestart.Name = "checkEnableCM2SwitchRestart"
        Me.checkEnableCM2SwitchRestart.Size = New System.Drawing.Size(196, 17)
        Me.checkEnableCM2SwitchRestart.TabIndex = 2
        Me.checkEnableCM2SwitchRestart.Text = "Enable Switch Restart on CM2 Error"
        Me.checkEnableCM2SwitchRestart.UseVisualStyleBackColor = True
        '
        'numAdjustRtc
        '
        Me.numAdjustRtc.Location = New System.Drawing.Point(70, 43)
        Me.numAdjustRtc.Maximum = New Decimal(New Integer() {254, 0, 0, 0})
        Me.numAdjustRtc.Minimum = New Decimal(New Integer() {254, 0, 0, -2147483648})
        Me.numAdjustRtc.Name = "numAdjustRtc"
        Me.numAdjustRtc.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.numAdjustRtc.Size = New System.Drawing.Size(55, 20)
        Me.numAdjustRtc.TabIndex = 0
        Me.numAdjustRtc.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'GroupBoxPass
        '
        Me.GroupBoxPass.Controls.Add(Me.textPassL2)
        Me.GroupBoxPass.Controls.Add(Me.textPassL3)
        Me.GroupBoxPass.Controls.Add(Me.checkPassL2)
        Me.GroupBoxPass.Controls.Add(Me.checkPassL3)
        Me.GroupBoxPass.Controls.Add(Label9)
        Me.GroupBoxPass.Controls.Add(Label13)
        Me.GroupBoxPass.Controls.Add(Me.CheckUdpPassAccess)
        Me.GroupBoxPass.Location = New System.Drawing.Point(335, 517)
        Me.GroupBoxPass.Name = "GroupBoxPass"
        Me.GroupBoxPass.Size = New System.Drawing.Size(276, 107)
        Me.GroupBoxPass.TabIndex = 5
        Me.GroupBoxPass.TabStop = False
        Me.GroupBoxPass.Text = "Password && Access"
        '
        'GroupBoxScreen
        '
        Me.GroupBoxScreen.Controls.Add(Me.checkScreenSaverEnable)
        Me.GroupBoxScreen.Controls.Add(Me.numScreenSaverHI)
        Me.GroupBoxScreen.Controls.Add(Me.numScreenSaverLO)
        Me.GroupBoxScreen.Controls.Add(Me.Label30)
        Me.GroupBoxScreen.Controls.Add(Me.Label32)
        Me.GroupBoxScreen.Location = New System.Drawing.Point(335, 400)
        Me.GroupBoxScreen.Name = "GroupBoxScreen"
        Me.GroupBoxScreen.Size = New System.Drawing.Size(276, 111)
        Me.GroupBoxScreen.TabIndex = 6
        Me.GroupBoxScreen.TabStop = False
        Me.GroupBoxScreen.Text = "Screen Config"
        '
        'TimerGetDateTime
        '
        Me.TimerGetDateTime.Enabled = True
        Me.TimerGetDateTime.Interval = 850
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.btnCustomTime)
        Me.GroupBox6.Controls.Add(Me.numAdjustRtc)
        Me.GroupBox6.Controls.Add(Label40)
        Me.GroupBox6.Controls.Add(Me.checkSupervisionDateTime)
        Me.GroupBox6.Controls.Add(Me.labelDateTime)
        Me.GroupBox6.Controls.Add(Label35)
        Me.GroupBox6.Controls.Add(Me.btnUpdateDateTime)
        Me.GroupBox6.Location = New System.Drawing.Point(15, 306)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(314, 94)
        Me.GroupBox6.TabIndex = 1
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Device Date && Time"
        '
        'btnCustomTime
        '
        Me.btnCustomTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.btnCustomTime.Location = New System.Drawing.Point(192, 43)
        Me.btnCustomTime.Margin = New System.Windows.Forms.Padding(0)
        Me.btnCustomTime.Name = "btnCustomTime"
        Me.btnCustomTime.Size = New System.Drawing.Size(89, 22)
        Me.btnCustomTime.TabIndex = 41
        Me.btnCustomTime.Text = "Update Custom"
        Me.btnCustomTime.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnEditIP)
        Me.GroupBox4.Controls.Add(Me.labelIP)
        Me.GroupBox4.Controls.Add(Me.labelGateway)
        Me.GroupBox4.Controls.Add(Label3)
        Me.GroupBox4.Controls.Add(Label1)
        Me.GroupBox4.Controls.Add(Me.labelSubMask)
        Me.GroupBox4.Controls.Add(Label2)
        Me.GroupBox4.Controls.Add(Me.textGateway)
        Me.GroupBox4.Controls.Add(Me.textSubmask)
        Me.GroupBox4.Controls.Add(Me.textIP)
        Me.GroupBox4.Controls.Add(Me.btnDiscardIP)
        Me.GroupBox4.Controls.Add(Me.btnConfirmIP)
        Me.GroupBox4.Location = New System.Drawing.Point(15, 400)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(314, 111)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Network: IPv4 configuration"
        '
        'btnEditIP
        '
        Me.btnEditIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditIP.Location = New System.Drawing.Point(137, 83)
        Me.btnEditIP.Name = "btnEditIP"
        Me.btnEditIP.Size = New System.Drawing.Size(52, 22)
        Me.btnEditIP.TabIndex = 2
        Me.btnEditIP.Text = "Edit"
        Me.btnEditIP.UseVisualStyleBackColor = True
        '
        'textGateway
        '
        Me.textGateway.Location = New System.Drawing.Point(125, 62)
        Me.textGateway.MaxLength = 16
        Me.textGateway.Name = "textGateway"
        Me.textGateway.Size = New System.Drawing.Size(100, 20)
        Me.textGateway.TabIndex = 40
        Me.textGateway.Visible = False
        '
        'textSubmask
        '
        Me.textSubmask.Location = New System.Drawing.Point(125, 42)
        Me.textSubmask.MaxLength = 16
        Me.textSubmask.Name = "textSubmask"
        Me.textSubmask.Size = New System.Drawing.Size(100, 20)
        Me.textSubmask.TabIndex = 39
        Me.textSubmask.Visible = False
        '
        'textIP
        '
        Me.textIP.Location = New System.Drawing.Point(125, 22)
        Me.textIP.MaxLength = 16
        Me.textIP.Name = "textIP"
        Me.textIP.Size = New System.Drawing.Size(100, 20)
        Me.textIP.TabIndex = 38
        Me.textIP.Visible = False
        '
        'btnDiscardIP
        '
        Me.btnDiscardIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDiscardIP.ForeColor = System.Drawing.Color.DarkRed
        Me.btnDiscardIP.Location = New System.Drawing.Point(163, 83)
        Me.btnDiscardIP.Name = "btnDiscardIP"
        Me.btnDiscardIP.Size = New System.Drawing.Size(83, 22)
        Me.btnDiscardIP.TabIndex = 1
        Me.btnDiscardIP.Text = "Discard"
        Me.btnDiscardIP.UseVisualStyleBackColor = True
        Me.btnDiscardIP.Visible = False
        '
        'btnConfirmIP
        '
        Me.btnConfirmIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirmIP.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnConfirmIP.Location = New System.Drawing.Point(80, 83)
        Me.btnConfirmIP.Name = "btnConfirmIP"
        Me.btnConfirmIP.Size = New System.Drawing.Size(83, 22)
        Me.btnConfirmIP.TabIndex = 0
        Me.btnConfirmIP.Text = "Confirm"
        Me.btnConfirmIP.UseVisualStyleBackColor = True
        Me.btnConfirmIP.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.labelWarningVLAN)
        Me.GroupBox7.Controls.Add(Me.btnVLANDefault)
        Me.GroupBox7.Controls.Add(Me.labelVLANData)
        Me.GroupBox7.Controls.Add(Label41)
        Me.GroupBox7.Controls.Add(Me.labelVLANAudio)
        Me.GroupBox7.Controls.Add(Label43)
        Me.GroupBox7.Controls.Add(Me.btnEditVLAN)
        Me.GroupBox7.Controls.Add(Me.btnDiscardVLAN)
        Me.GroupBox7.Controls.Add(Me.btnConfirmVLAN)
        Me.GroupBox7.Controls.Add(Me.numVlanAudio)
        Me.GroupBox7.Controls.Add(Me.numVlanData)
        Me.GroupBox7.Controls.Add(Me.checkLocalVlanEdit)
        Me.GroupBox7.Controls.Add(Me.rbVLANLocal)
        Me.GroupBox7.Controls.Add(Me.rbVLANSystem)
        Me.GroupBox7.Location = New System.Drawing.Point(15, 517)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(314, 107)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Network: device VLAN configuration"
        '
        'labelWarningVLAN
        '
        Me.labelWarningVLAN.AutoSize = True
        Me.labelWarningVLAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelWarningVLAN.ForeColor = System.Drawing.Color.Chocolate
        Me.labelWarningVLAN.Location = New System.Drawing.Point(4, 64)
        Me.labelWarningVLAN.Name = "labelWarningVLAN"
        Me.labelWarningVLAN.Size = New System.Drawing.Size(308, 13)
        Me.labelWarningVLAN.TabIndex = 45
        Me.labelWarningVLAN.Text = "Warning: changes will apply to this device, not the entire system"
        Me.labelWarningVLAN.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelWarningVLAN.Visible = False
        '
        'labelVLANData
        '
        Me.labelVLANData.Location = New System.Drawing.Point(143, 24)
        Me.labelVLANData.Name = "labelVLANData"
        Me.labelVLANData.Size = New System.Drawing.Size(46, 13)
        Me.labelVLANData.TabIndex = 38
        Me.labelVLANData.Text = "1"
        Me.labelVLANData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelVLANAudio
        '
        Me.labelVLANAudio.Location = New System.Drawing.Point(143, 45)
        Me.labelVLANAudio.Name = "labelVLANAudio"
        Me.labelVLANAudio.Size = New System.Drawing.Size(46, 13)
        Me.labelVLANAudio.TabIndex = 41
        Me.labelVLANAudio.Text = "2"
        Me.labelVLANAudio.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnEditVLAN
        '
        Me.btnEditVLAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEditVLAN.Location = New System.Drawing.Point(138, 79)
        Me.btnEditVLAN.Name = "btnEditVLAN"
        Me.btnEditVLAN.Size = New System.Drawing.Size(52, 22)
        Me.btnEditVLAN.TabIndex = 32
        Me.btnEditVLAN.Text = "Edit"
        Me.btnEditVLAN.UseVisualStyleBackColor = True
        '
        'btnDiscardVLAN
        '
        Me.btnDiscardVLAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDiscardVLAN.ForeColor = System.Drawing.Color.DarkRed
        Me.btnDiscardVLAN.Location = New System.Drawing.Point(164, 79)
        Me.btnDiscardVLAN.Name = "btnDiscardVLAN"
        Me.btnDiscardVLAN.Size = New System.Drawing.Size(83, 22)
        Me.btnDiscardVLAN.TabIndex = 32
        Me.btnDiscardVLAN.Text = "Discard"
        Me.btnDiscardVLAN.UseVisualStyleBackColor = True
        Me.btnDiscardVLAN.Visible = False
        '
        'btnConfirmVLAN
        '
        Me.btnConfirmVLAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirmVLAN.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnConfirmVLAN.Location = New System.Drawing.Point(81, 79)
        Me.btnConfirmVLAN.Name = "btnConfirmVLAN"
        Me.btnConfirmVLAN.Size = New System.Drawing.Size(83, 22)
        Me.btnConfirmVLAN.TabIndex = 32
        Me.btnConfirmVLAN.Text = "Confirm"
        Me.btnConfirmVLAN.UseVisualStyleBackColor = True
        Me.btnConfirmVLAN.Visible = False
        '
        'checkLocalVlanEdit
        '
        Me.checkLocalVlanEdit.AutoSize = True
        Me.checkLocalVlanEdit.Location = New System.Drawing.Point(168, 9)
        Me.checkLocalVlanEdit.Name = "checkLocalVlanEdit"
        Me.checkLocalVlanEdit.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.checkLocalVlanEdit.Size = New System.Drawing.Size(140, 17)
        Me.checkLocalVlanEdit.TabIndex = 42
        Me.checkLocalVlanEdit.Text = "Apply only to this device"
        Me.checkLocalVlanEdit.UseVisualStyleBackColor = True
        Me.checkLocalVlanEdit.Visible = False
        '
        'rbVLANLocal
        '
        Me.rbVLANLocal.AutoSize = True
        Me.rbVLANLocal.Location = New System.Drawing.Point(48, 61)
        Me.rbVLANLocal.Name = "rbVLANLocal"
        Me.rbVLANLocal.Size = New System.Drawing.Size(118, 17)
        Me.rbVLANLocal.TabIndex = 44
        Me.rbVLANLocal.Text = "Apply to the Device"
        Me.rbVLANLocal.UseVisualStyleBackColor = True
        Me.rbVLANLocal.Visible = False
        '
        'rbVLANSystem
        '
        Me.rbVLANSystem.AutoSize = True
        Me.rbVLANSystem.Checked = True
        Me.rbVLANSystem.Location = New System.Drawing.Point(170, 61)
        Me.rbVLANSystem.Name = "rbVLANSystem"
        Me.rbVLANSystem.Size = New System.Drawing.Size(118, 17)
        Me.rbVLANSystem.TabIndex = 43
        Me.rbVLANSystem.TabStop = True
        Me.rbVLANSystem.Text = "Apply to the System"
        Me.rbVLANSystem.UseVisualStyleBackColor = True
        Me.rbVLANSystem.Visible = False
        '
        'formSystem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1329, 794)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBoxScreen)
        Me.Controls.Add(Me.GroupBoxPass)
        Me.Controls.Add(Me.groupBoxDataVer)
        Me.Controls.Add(Me.GroupBoxConductor)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBoxSysFlags)
        Me.Controls.Add(Me.GroupBoxSpecialFeat)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnBack)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(915, 720)
        Me.Name = "formSystem"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Device Info & Configuration"
        CType(Me.numVlanAudio, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVlanData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.panelNEOInVersion.ResumeLayout(False)
        Me.panelNEOInVersion.PerformLayout()
        Me.panelMipaud.ResumeLayout(False)
        Me.panelMipaud.PerformLayout()
        Me.GroupBoxSpecialFeat.ResumeLayout(False)
        Me.GroupBoxSpecialFeat.PerformLayout()
        Me.PanelMasterSpecialFeat2.ResumeLayout(False)
        Me.PanelMasterSpecialFeat2.PerformLayout()
        Me.PanelMasterSpecialFeat1.ResumeLayout(False)
        Me.PanelMasterSpecialFeat1.PerformLayout()
        CType(Me.numScreenSaverLO, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numScreenSaverHI, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSysFlags.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.groupBoxDataVer.ResumeLayout(False)
        CType(Me.dgDataVersions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxConductor.ResumeLayout(False)
        Me.GroupBoxConductor.PerformLayout()
        Me.panelCM2Advanced.ResumeLayout(False)
        Me.panelCM2Advanced.PerformLayout()
        CType(Me.numCM2FatalThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numCM2RuntimeThreshold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numConductorPriority, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAdjustRtc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxPass.ResumeLayout(False)
        Me.GroupBoxPass.PerformLayout()
        Me.GroupBoxScreen.ResumeLayout(False)
        Me.GroupBoxScreen.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

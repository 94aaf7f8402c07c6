Partial Class formGPIO
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label21 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label
        Dim Label30 As System.Windows.Forms.Label
        Dim Label31 As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label33 As System.Windows.Forms.Label
        Dim Label34 As System.Windows.Forms.Label
        Dim Label35 As System.Windows.Forms.Label
        Dim Label36 As System.Windows.Forms.Label
        Dim Label37 As System.Windows.Forms.Label
        Dim Label38 As System.Windows.Forms.Label
        Dim Label39 As System.Windows.Forms.Label
        Dim Label40 As System.Windows.Forms.Label
        Dim Label42 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label55 As System.Windows.Forms.Label
        Dim Label57 As System.Windows.Forms.Label
        Dim Label59 As System.Windows.Forms.Label
        Dim Label84 As System.Windows.Forms.Label
        Dim Label85 As System.Windows.Forms.Label
        Dim Label87 As System.Windows.Forms.Label
        Dim Label88 As System.Windows.Forms.Label
        Dim Label90 As System.Windows.Forms.Label
        Dim Label91 As System.Windows.Forms.Label
        Dim Label92 As System.Windows.Forms.Label
        Dim Label93 As System.Windows.Forms.Label
        Dim Label60 As System.Windows.Forms.Label
        Dim Label62 As System.Windows.Forms.Label
        Dim Label63 As System.Windows.Forms.Label
        Dim Label65 As System.Windows.Forms.Label
        Dim Label66 As System.Windows.Forms.Label
        Dim Label68 As System.Windows.Forms.Label
        Dim Label69 As System.Windows.Forms.Label
        Dim Label82 As System.Windows.Forms.Label
        Dim Label94 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formGPIO))
        Me.labelISLCh1 = New System.Windows.Forms.Label()
        Me.labelISLCh2 = New System.Windows.Forms.Label()
        Me.labelISLCh3 = New System.Windows.Forms.Label()
        Me.labelISLCh4 = New System.Windows.Forms.Label()
        Me.labelISLCh5 = New System.Windows.Forms.Label()
        Me.labelISLCh6 = New System.Windows.Forms.Label()
        Me.labelISLCh7 = New System.Windows.Forms.Label()
        Me.labelISLCh8 = New System.Windows.Forms.Label()
        Me.labelRead1 = New System.Windows.Forms.Label()
        Me.labelRead2 = New System.Windows.Forms.Label()
        Me.labelRead3 = New System.Windows.Forms.Label()
        Me.labelRead4 = New System.Windows.Forms.Label()
        Me.labelRead5 = New System.Windows.Forms.Label()
        Me.labelRead6 = New System.Windows.Forms.Label()
        Me.labelRead7 = New System.Windows.Forms.Label()
        Me.labelRead8 = New System.Windows.Forms.Label()
        Me.labelRead9 = New System.Windows.Forms.Label()
        Me.labelRead10 = New System.Windows.Forms.Label()
        Me.labelRead11 = New System.Windows.Forms.Label()
        Me.labelRead12 = New System.Windows.Forms.Label()
        Me.labelRead13 = New System.Windows.Forms.Label()
        Me.labelRead14 = New System.Windows.Forms.Label()
        Me.labelRead15 = New System.Windows.Forms.Label()
        Me.labelRead16 = New System.Windows.Forms.Label()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxGPIO = New System.Windows.Forms.GroupBox()
        Me.btnAllGpioHigh = New System.Windows.Forms.Button()
        Me.btnAllGpioOutputs = New System.Windows.Forms.Button()
        Me.btnAllGpioLow = New System.Windows.Forms.Button()
        Me.btnAllGpioInputs = New System.Windows.Forms.Button()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.labelVal9 = New System.Windows.Forms.Label()
        Me.labelDir9 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.labelVal12 = New System.Windows.Forms.Label()
        Me.labelDir12 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.labelVal11 = New System.Windows.Forms.Label()
        Me.labelDir11 = New System.Windows.Forms.Label()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.labelVal10 = New System.Windows.Forms.Label()
        Me.labelDir10 = New System.Windows.Forms.Label()
        Me.Label74 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.labelVal13 = New System.Windows.Forms.Label()
        Me.labelDir13 = New System.Windows.Forms.Label()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.labelVal16 = New System.Windows.Forms.Label()
        Me.labelDir16 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.labelVal15 = New System.Windows.Forms.Label()
        Me.labelDir15 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.labelVal14 = New System.Windows.Forms.Label()
        Me.labelDir14 = New System.Windows.Forms.Label()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.labelVal2 = New System.Windows.Forms.Label()
        Me.labelDir2 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.labelVal3 = New System.Windows.Forms.Label()
        Me.labelDir3 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.labelVal4 = New System.Windows.Forms.Label()
        Me.labelDir4 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.labelVal1 = New System.Windows.Forms.Label()
        Me.labelDir1 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.labelVal5 = New System.Windows.Forms.Label()
        Me.labelDir5 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labelVal6 = New System.Windows.Forms.Label()
        Me.labelDir6 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.labelVal8 = New System.Windows.Forms.Label()
        Me.labelDir8 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.labelVal7 = New System.Windows.Forms.Label()
        Me.labelDir7 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.groupOverride = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.checkOvTestActive = New System.Windows.Forms.CheckBox()
        Me.btnAllOvOFF = New System.Windows.Forms.Button()
        Me.btnAllOvON = New System.Windows.Forms.Button()
        Me.ovTest4 = New System.Windows.Forms.Label()
        Me.ovTest3 = New System.Windows.Forms.Label()
        Me.ovTest2 = New System.Windows.Forms.Label()
        Me.ovTest1 = New System.Windows.Forms.Label()
        Me.panelTestOv5to8 = New System.Windows.Forms.Panel()
        Me.ovTest8 = New System.Windows.Forms.Label()
        Me.ovTest7 = New System.Windows.Forms.Label()
        Me.ovTest6 = New System.Windows.Forms.Label()
        Me.ovTest5 = New System.Windows.Forms.Label()
        Me.numOv4Zone = New System.Windows.Forms.NumericUpDown()
        Me.numOv3Zone = New System.Windows.Forms.NumericUpDown()
        Me.numOv2Zone = New System.Windows.Forms.NumericUpDown()
        Me.numOv1Zone = New System.Windows.Forms.NumericUpDown()
        Me.labelOverride1 = New System.Windows.Forms.Label()
        Me.labelOverride2 = New System.Windows.Forms.Label()
        Me.labelOverride3 = New System.Windows.Forms.Label()
        Me.labelOverride4 = New System.Windows.Forms.Label()
        Me.panelOv5to8 = New System.Windows.Forms.Panel()
        Me.numOv8Zone = New System.Windows.Forms.NumericUpDown()
        Me.numOv7Zone = New System.Windows.Forms.NumericUpDown()
        Me.numOv6Zone = New System.Windows.Forms.NumericUpDown()
        Me.numOv5Zone = New System.Windows.Forms.NumericUpDown()
        Me.labelOverride5 = New System.Windows.Forms.Label()
        Me.labelOverride6 = New System.Windows.Forms.Label()
        Me.labelOverride7 = New System.Windows.Forms.Label()
        Me.labelOverride8 = New System.Windows.Forms.Label()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.GroupCIE = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.labelCIETitleCh8 = New System.Windows.Forms.Label()
        Me.cieStatus_Z8 = New System.Windows.Forms.Label()
        Me.cieValue_Z7 = New System.Windows.Forms.Label()
        Me.cieStatus_Z7 = New System.Windows.Forms.Label()
        Me.labelCIETitleCh7 = New System.Windows.Forms.Label()
        Me.labelCIETitleCh6 = New System.Windows.Forms.Label()
        Me.cieStatus_Z6 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.cieValue_Z5 = New System.Windows.Forms.Label()
        Me.cieValue_Z4 = New System.Windows.Forms.Label()
        Me.cieStatus_EMG = New System.Windows.Forms.Label()
        Me.cieValue_EMG = New System.Windows.Forms.Label()
        Me.cieStatus_Z5 = New System.Windows.Forms.Label()
        Me.cieValue_RST = New System.Windows.Forms.Label()
        Me.labelCIETitleCh5 = New System.Windows.Forms.Label()
        Me.cieStatus_RST = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.cieStatus_Z4 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.cieStatus_Z3 = New System.Windows.Forms.Label()
        Me.cieStatus_Z2 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.cieStatus_Z1 = New System.Windows.Forms.Label()
        Me.cieValue_Z1 = New System.Windows.Forms.Label()
        Me.cieValue_Z8 = New System.Windows.Forms.Label()
        Me.cieValue_Z3 = New System.Windows.Forms.Label()
        Me.cieValue_Z2 = New System.Windows.Forms.Label()
        Me.cieValue_Z6 = New System.Windows.Forms.Label()
        Me.GroupEOL = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel3 = New System.Windows.Forms.TableLayoutPanel()
        Me.LabelEOL3B = New System.Windows.Forms.Label()
        Me.LabelEOL1B = New System.Windows.Forms.Label()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.labelEOLTitleCh5 = New System.Windows.Forms.Label()
        Me.LabelEOL8B = New System.Windows.Forms.Label()
        Me.LabelEOL6B = New System.Windows.Forms.Label()
        Me.labelEOLTitleCh6 = New System.Windows.Forms.Label()
        Me.labelEOL4B = New System.Windows.Forms.Label()
        Me.LabelEOL5B = New System.Windows.Forms.Label()
        Me.labelEOLTitleCh7 = New System.Windows.Forms.Label()
        Me.labelEOLTitleCh8 = New System.Windows.Forms.Label()
        Me.LabelEOL1A = New System.Windows.Forms.Label()
        Me.LabelEOL2A = New System.Windows.Forms.Label()
        Me.LabelEOL3A = New System.Windows.Forms.Label()
        Me.LabelEOL4A = New System.Windows.Forms.Label()
        Me.LabelEOL5A = New System.Windows.Forms.Label()
        Me.LabelEOL6A = New System.Windows.Forms.Label()
        Me.LabelEOL2B = New System.Windows.Forms.Label()
        Me.LabelEOL7A = New System.Windows.Forms.Label()
        Me.LabelEOL8A = New System.Windows.Forms.Label()
        Me.LabelEOL7B = New System.Windows.Forms.Label()
        Me.groupLeds = New System.Windows.Forms.GroupBox()
        Me.rbTestLedsOff = New System.Windows.Forms.RadioButton()
        Me.rbTestLedsON = New System.Windows.Forms.RadioButton()
        Me.groupStatusOut = New System.Windows.Forms.GroupBox()
        Me.PanelStatusOutControls = New System.Windows.Forms.Panel()
        Me.Panel18 = New System.Windows.Forms.Panel()
        Me.rbEMGOutOff = New System.Windows.Forms.RadioButton()
        Me.rbEMGOutOn = New System.Windows.Forms.RadioButton()
        Me.Panel17 = New System.Windows.Forms.Panel()
        Me.rbFLTOutOff = New System.Windows.Forms.RadioButton()
        Me.rbFLTOutOn = New System.Windows.Forms.RadioButton()
        Me.checkStatusOutTestActive = New System.Windows.Forms.CheckBox()
        Me.GroupEPS = New System.Windows.Forms.GroupBox()
        Me.labelChgNO = New System.Windows.Forms.Label()
        Me.labelChgNC = New System.Windows.Forms.Label()
        Me.labelBattNO = New System.Windows.Forms.Label()
        Me.labelBattNC = New System.Windows.Forms.Label()
        Me.labelMainNO = New System.Windows.Forms.Label()
        Me.labelMainNC = New System.Windows.Forms.Label()
        Me.groupDIPSwitch = New System.Windows.Forms.GroupBox()
        Me.labelDIPNotAvailable = New System.Windows.Forms.Label()
        Me.tableDipSwitch = New System.Windows.Forms.TableLayoutPanel()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.labelSW2 = New System.Windows.Forms.Label()
        Me.labelSW1 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.groupIsl = New System.Windows.Forms.GroupBox()
        Me.btnClearISLManualControl = New System.Windows.Forms.Button()
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel()
        Me.labelISLManualCH8 = New System.Windows.Forms.Label()
        Me.labelISLManualCH7 = New System.Windows.Forms.Label()
        Me.labelISLManualCH6 = New System.Windows.Forms.Label()
        Me.labelISLManualCH5 = New System.Windows.Forms.Label()
        Me.labelISLManualCH4 = New System.Windows.Forms.Label()
        Me.labelISLManualCH3 = New System.Windows.Forms.Label()
        Me.labelISLManualCH2 = New System.Windows.Forms.Label()
        Me.labelISLManualCH1 = New System.Windows.Forms.Label()
        Me.chkSpare8 = New System.Windows.Forms.CheckBox()
        Me.chkLine8B = New System.Windows.Forms.CheckBox()
        Me.chkSpare7 = New System.Windows.Forms.CheckBox()
        Me.chkLine8A = New System.Windows.Forms.CheckBox()
        Me.chkLine7B = New System.Windows.Forms.CheckBox()
        Me.chkSpare5 = New System.Windows.Forms.CheckBox()
        Me.chkLine7A = New System.Windows.Forms.CheckBox()
        Me.chkSpare6 = New System.Windows.Forms.CheckBox()
        Me.chkLine6B = New System.Windows.Forms.CheckBox()
        Me.chkLine5B = New System.Windows.Forms.CheckBox()
        Me.chkLine6A = New System.Windows.Forms.CheckBox()
        Me.chkSpare4 = New System.Windows.Forms.CheckBox()
        Me.chkLine5A = New System.Windows.Forms.CheckBox()
        Me.chkLine4B = New System.Windows.Forms.CheckBox()
        Me.chkSpare3 = New System.Windows.Forms.CheckBox()
        Me.chkLine4A = New System.Windows.Forms.CheckBox()
        Me.chkLine3B = New System.Windows.Forms.CheckBox()
        Me.chkSpare2 = New System.Windows.Forms.CheckBox()
        Me.chkLine3A = New System.Windows.Forms.CheckBox()
        Me.chkLine2B = New System.Windows.Forms.CheckBox()
        Me.chkSpare1 = New System.Windows.Forms.CheckBox()
        Me.chkLine2A = New System.Windows.Forms.CheckBox()
        Me.chkLine1B = New System.Windows.Forms.CheckBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.chkLine1A = New System.Windows.Forms.CheckBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label115 = New System.Windows.Forms.Label()
        Me.chkAllSpare = New System.Windows.Forms.CheckBox()
        Me.LabelAll = New System.Windows.Forms.Label()
        Me.chkAllA = New System.Windows.Forms.CheckBox()
        Me.chkAllB = New System.Windows.Forms.CheckBox()
        Label21 = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        Label24 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Label26 = New System.Windows.Forms.Label()
        Label27 = New System.Windows.Forms.Label()
        Label28 = New System.Windows.Forms.Label()
        Label29 = New System.Windows.Forms.Label()
        Label30 = New System.Windows.Forms.Label()
        Label31 = New System.Windows.Forms.Label()
        Label32 = New System.Windows.Forms.Label()
        Label33 = New System.Windows.Forms.Label()
        Label34 = New System.Windows.Forms.Label()
        Label35 = New System.Windows.Forms.Label()
        Label36 = New System.Windows.Forms.Label()
        Label37 = New System.Windows.Forms.Label()
        Label38 = New System.Windows.Forms.Label()
        Label39 = New System.Windows.Forms.Label()
        Label40 = New System.Windows.Forms.Label()
        Label42 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label55 = New System.Windows.Forms.Label()
        Label57 = New System.Windows.Forms.Label()
        Label59 = New System.Windows.Forms.Label()
        Label84 = New System.Windows.Forms.Label()
        Label85 = New System.Windows.Forms.Label()
        Label87 = New System.Windows.Forms.Label()
        Label88 = New System.Windows.Forms.Label()
        Label90 = New System.Windows.Forms.Label()
        Label91 = New System.Windows.Forms.Label()
        Label92 = New System.Windows.Forms.Label()
        Label93 = New System.Windows.Forms.Label()
        Label60 = New System.Windows.Forms.Label()
        Label62 = New System.Windows.Forms.Label()
        Label63 = New System.Windows.Forms.Label()
        Label65 = New System.Windows.Forms.Label()
        Label66 = New System.Windows.Forms.Label()
        Label68 = New System.Windows.Forms.Label()
        Label69 = New System.Windows.Forms.Label()
        Label82 = New System.Windows.Forms.Label()
        Label94 = New System.Windows.Forms.Label()
        Me.GroupBoxGPIO.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.groupOverride.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.panelTestOv5to8.SuspendLayout()
        CType(Me.numOv4Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOv3Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOv2Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOv1Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelOv5to8.SuspendLayout()
        CType(Me.numOv8Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOv7Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOv6Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numOv5Zone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupCIE.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.GroupEOL.SuspendLayout()
        Me.TableLayoutPanel3.SuspendLayout()
        Me.groupLeds.SuspendLayout()
        Me.groupStatusOut.SuspendLayout()
        Me.PanelStatusOutControls.SuspendLayout()
        Me.Panel18.SuspendLayout()
        Me.Panel17.SuspendLayout()
        Me.GroupEPS.SuspendLayout()
        Me.groupDIPSwitch.SuspendLayout()
        Me.tableDipSwitch.SuspendLayout()
        Me.groupIsl.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Location = New System.Drawing.Point(244, 16)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(279, 13)
        Label21.TabIndex = 395
        Label21.Text = "Port Control (click on each value to change configuration)"
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Location = New System.Drawing.Point(244, 58)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(79, 13)
        Label22.TabIndex = 396
        Label22.Text = "Pin Direction ->"
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(244, 79)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(81, 13)
        Label23.TabIndex = 397
        Label23.Text = "Output Value ->"
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(244, 151)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(81, 13)
        Label24.TabIndex = 399
        Label24.Text = "Output Value ->"
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(244, 130)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(79, 13)
        Label25.TabIndex = 398
        Label25.Text = "Pin Direction ->"
        '
        'Label26
        '
        Label26.Location = New System.Drawing.Point(16, 56)
        Label26.Margin = New System.Windows.Forms.Padding(0)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(24, 18)
        Label26.TabIndex = 358
        Label26.Text = "1"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Label27.Location = New System.Drawing.Point(41, 56)
        Label27.Margin = New System.Windows.Forms.Padding(0)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(24, 18)
        Label27.TabIndex = 359
        Label27.Text = "2"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Label28.Location = New System.Drawing.Point(66, 56)
        Label28.Margin = New System.Windows.Forms.Padding(0)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(24, 18)
        Label28.TabIndex = 360
        Label28.Text = "3"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Label29.Location = New System.Drawing.Point(91, 56)
        Label29.Margin = New System.Windows.Forms.Padding(0)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(24, 18)
        Label29.TabIndex = 361
        Label29.Text = "4"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Label30.Location = New System.Drawing.Point(116, 56)
        Label30.Margin = New System.Windows.Forms.Padding(0)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(24, 18)
        Label30.TabIndex = 362
        Label30.Text = "5"
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Label31.Location = New System.Drawing.Point(141, 56)
        Label31.Margin = New System.Windows.Forms.Padding(0)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(24, 18)
        Label31.TabIndex = 363
        Label31.Text = "6"
        Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Label32.Location = New System.Drawing.Point(166, 56)
        Label32.Margin = New System.Windows.Forms.Padding(0)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(24, 18)
        Label32.TabIndex = 364
        Label32.Text = "7"
        Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Label33.Location = New System.Drawing.Point(191, 56)
        Label33.Margin = New System.Windows.Forms.Padding(0)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(24, 18)
        Label33.TabIndex = 365
        Label33.Text = "8"
        Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label34
        '
        Label34.Location = New System.Drawing.Point(16, 120)
        Label34.Margin = New System.Windows.Forms.Padding(0)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(24, 18)
        Label34.TabIndex = 366
        Label34.Text = "9"
        Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Label35.Location = New System.Drawing.Point(41, 120)
        Label35.Margin = New System.Windows.Forms.Padding(0)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(24, 18)
        Label35.TabIndex = 367
        Label35.Text = "10"
        Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Label36.Location = New System.Drawing.Point(66, 120)
        Label36.Margin = New System.Windows.Forms.Padding(0)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(24, 18)
        Label36.TabIndex = 368
        Label36.Text = "11"
        Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label37
        '
        Label37.Location = New System.Drawing.Point(91, 120)
        Label37.Margin = New System.Windows.Forms.Padding(0)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(24, 18)
        Label37.TabIndex = 369
        Label37.Text = "12"
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label38
        '
        Label38.Location = New System.Drawing.Point(116, 120)
        Label38.Margin = New System.Windows.Forms.Padding(0)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(24, 18)
        Label38.TabIndex = 370
        Label38.Text = "13"
        Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label39
        '
        Label39.Location = New System.Drawing.Point(141, 120)
        Label39.Margin = New System.Windows.Forms.Padding(0)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(24, 18)
        Label39.TabIndex = 371
        Label39.Text = "14"
        Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label40
        '
        Label40.Location = New System.Drawing.Point(166, 120)
        Label40.Margin = New System.Windows.Forms.Padding(0)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(24, 18)
        Label40.TabIndex = 372
        Label40.Text = "15"
        Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label40.Visible = False
        '
        'Label42
        '
        Label42.Location = New System.Drawing.Point(191, 120)
        Label42.Margin = New System.Windows.Forms.Padding(0)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(24, 18)
        Label42.TabIndex = 373
        Label42.Text = "16"
        Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label42.Visible = False
        '
        'Label9
        '
        Label9.Location = New System.Drawing.Point(170, 16)
        Label9.Margin = New System.Windows.Forms.Padding(0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(24, 18)
        Label9.TabIndex = 358
        Label9.Text = "1"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Label10.Location = New System.Drawing.Point(203, 16)
        Label10.Margin = New System.Windows.Forms.Padding(0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(24, 18)
        Label10.TabIndex = 359
        Label10.Text = "2"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Label11.Location = New System.Drawing.Point(236, 16)
        Label11.Margin = New System.Windows.Forms.Padding(0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(24, 18)
        Label11.TabIndex = 360
        Label11.Text = "3"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Label12.Location = New System.Drawing.Point(269, 16)
        Label12.Margin = New System.Windows.Forms.Padding(0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(24, 18)
        Label12.TabIndex = 361
        Label12.Text = "4"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Label13.Location = New System.Drawing.Point(7, 0)
        Label13.Margin = New System.Windows.Forms.Padding(0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(24, 18)
        Label13.TabIndex = 362
        Label13.Text = "5"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Label14.Location = New System.Drawing.Point(40, 0)
        Label14.Margin = New System.Windows.Forms.Padding(0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(24, 18)
        Label14.TabIndex = 363
        Label14.Text = "6"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Label15.Location = New System.Drawing.Point(73, 0)
        Label15.Margin = New System.Windows.Forms.Padding(0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(24, 18)
        Label15.TabIndex = 364
        Label15.Text = "7"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Label16.Location = New System.Drawing.Point(106, 0)
        Label16.Margin = New System.Windows.Forms.Padding(0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(24, 18)
        Label16.TabIndex = 365
        Label16.Text = "8"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Label1.Location = New System.Drawing.Point(69, 66)
        Label1.Margin = New System.Windows.Forms.Padding(0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(94, 18)
        Label1.TabIndex = 374
        Label1.Text = "Zone Assignation"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Location = New System.Drawing.Point(3, 48)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(76, 13)
        Label18.TabIndex = 399
        Label18.Text = "Input Status ->"
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.Location = New System.Drawing.Point(12, 75)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(66, 13)
        Label19.TabIndex = 400
        Label19.Text = "CIE Value ->"
        '
        'Label55
        '
        Label55.AutoSize = True
        Label55.Location = New System.Drawing.Point(14, 76)
        Label55.Name = "Label55"
        Label55.Size = New System.Drawing.Size(49, 13)
        Label55.TabIndex = 400
        Label55.Text = "Line B ->"
        '
        'Label57
        '
        Label57.AutoSize = True
        Label57.Location = New System.Drawing.Point(14, 49)
        Label57.Name = "Label57"
        Label57.Size = New System.Drawing.Size(49, 13)
        Label57.TabIndex = 399
        Label57.Text = "Line A ->"
        '
        'Label59
        '
        Label59.Location = New System.Drawing.Point(68, 39)
        Label59.Margin = New System.Windows.Forms.Padding(0)
        Label59.Name = "Label59"
        Label59.Size = New System.Drawing.Size(94, 18)
        Label59.TabIndex = 374
        Label59.Text = "Current Value"
        Label59.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label84
        '
        Label84.Location = New System.Drawing.Point(99, 2)
        Label84.Margin = New System.Windows.Forms.Padding(0)
        Label84.Name = "Label84"
        Label84.Size = New System.Drawing.Size(24, 18)
        Label84.TabIndex = 365
        Label84.Text = "8"
        Label84.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label85
        '
        Label85.Location = New System.Drawing.Point(68, 2)
        Label85.Margin = New System.Windows.Forms.Padding(0)
        Label85.Name = "Label85"
        Label85.Size = New System.Drawing.Size(24, 18)
        Label85.TabIndex = 364
        Label85.Text = "7"
        Label85.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label87
        '
        Label87.Location = New System.Drawing.Point(37, 2)
        Label87.Margin = New System.Windows.Forms.Padding(0)
        Label87.Name = "Label87"
        Label87.Size = New System.Drawing.Size(24, 18)
        Label87.TabIndex = 363
        Label87.Text = "6"
        Label87.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label88
        '
        Label88.Location = New System.Drawing.Point(6, 2)
        Label88.Margin = New System.Windows.Forms.Padding(0)
        Label88.Name = "Label88"
        Label88.Size = New System.Drawing.Size(24, 18)
        Label88.TabIndex = 362
        Label88.Text = "5"
        Label88.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label90
        '
        Label90.Location = New System.Drawing.Point(247, 18)
        Label90.Margin = New System.Windows.Forms.Padding(0)
        Label90.Name = "Label90"
        Label90.Size = New System.Drawing.Size(24, 18)
        Label90.TabIndex = 361
        Label90.Text = "4"
        Label90.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label91
        '
        Label91.Location = New System.Drawing.Point(216, 18)
        Label91.Margin = New System.Windows.Forms.Padding(0)
        Label91.Name = "Label91"
        Label91.Size = New System.Drawing.Size(24, 18)
        Label91.TabIndex = 360
        Label91.Text = "3"
        Label91.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label92
        '
        Label92.Location = New System.Drawing.Point(185, 18)
        Label92.Margin = New System.Windows.Forms.Padding(0)
        Label92.Name = "Label92"
        Label92.Size = New System.Drawing.Size(24, 18)
        Label92.TabIndex = 359
        Label92.Text = "2"
        Label92.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label93
        '
        Label93.Location = New System.Drawing.Point(154, 18)
        Label93.Margin = New System.Windows.Forms.Padding(0)
        Label93.Name = "Label93"
        Label93.Size = New System.Drawing.Size(24, 18)
        Label93.TabIndex = 358
        Label93.Text = "1"
        Label93.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label60
        '
        Label60.Location = New System.Drawing.Point(4, 8)
        Label60.Margin = New System.Windows.Forms.Padding(0)
        Label60.Name = "Label60"
        Label60.Size = New System.Drawing.Size(94, 18)
        Label60.TabIndex = 374
        Label60.Text = "FLT Status out"
        Label60.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label62
        '
        Label62.Location = New System.Drawing.Point(4, 4)
        Label62.Margin = New System.Windows.Forms.Padding(0)
        Label62.Name = "Label62"
        Label62.Size = New System.Drawing.Size(94, 18)
        Label62.TabIndex = 374
        Label62.Text = "EMG Status out"
        Label62.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.Location = New System.Drawing.Point(16, 36)
        Label63.Margin = New System.Windows.Forms.Padding(0)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(74, 13)
        Label63.TabIndex = 374
        Label63.Text = "Current Status"
        Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label65
        '
        Label65.AutoSize = True
        Label65.Location = New System.Drawing.Point(47, 43)
        Label65.Name = "Label65"
        Label65.Size = New System.Drawing.Size(48, 13)
        Label65.TabIndex = 0
        Label65.Text = "Main NC"
        '
        'Label66
        '
        Label66.AutoSize = True
        Label66.Location = New System.Drawing.Point(47, 64)
        Label66.Name = "Label66"
        Label66.Size = New System.Drawing.Size(49, 13)
        Label66.TabIndex = 1
        Label66.Text = "Main NO"
        '
        'Label68
        '
        Label68.AutoSize = True
        Label68.Location = New System.Drawing.Point(47, 95)
        Label68.Name = "Label68"
        Label68.Size = New System.Drawing.Size(44, 13)
        Label68.TabIndex = 2
        Label68.Text = "Batt NC"
        '
        'Label69
        '
        Label69.AutoSize = True
        Label69.Location = New System.Drawing.Point(47, 116)
        Label69.Name = "Label69"
        Label69.Size = New System.Drawing.Size(45, 13)
        Label69.TabIndex = 3
        Label69.Text = "Batt NO"
        '
        'Label82
        '
        Label82.AutoSize = True
        Label82.Location = New System.Drawing.Point(47, 147)
        Label82.Name = "Label82"
        Label82.Size = New System.Drawing.Size(44, 13)
        Label82.TabIndex = 3
        Label82.Text = "Chg NC"
        '
        'Label94
        '
        Label94.AutoSize = True
        Label94.Location = New System.Drawing.Point(47, 168)
        Label94.Name = "Label94"
        Label94.Size = New System.Drawing.Size(45, 13)
        Label94.TabIndex = 3
        Label94.Text = "Chg NO"
        '
        'labelISLCh1
        '
        Me.labelISLCh1.AutoSize = True
        Me.labelISLCh1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLCh1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labelISLCh1.ForeColor = System.Drawing.Color.Black
        Me.labelISLCh1.Location = New System.Drawing.Point(43, 50)
        Me.labelISLCh1.Name = "labelISLCh1"
        Me.labelISLCh1.Size = New System.Drawing.Size(29, 25)
        Me.labelISLCh1.TabIndex = 3
        Me.labelISLCh1.Text = "CH1"
        Me.labelISLCh1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelISLCh2
        '
        Me.labelISLCh2.AutoSize = True
        Me.labelISLCh2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLCh2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labelISLCh2.ForeColor = System.Drawing.Color.Black
        Me.labelISLCh2.Location = New System.Drawing.Point(43, 75)
        Me.labelISLCh2.Name = "labelISLCh2"
        Me.labelISLCh2.Size = New System.Drawing.Size(29, 25)
        Me.labelISLCh2.TabIndex = 3
        Me.labelISLCh2.Text = "CH2"
        Me.labelISLCh2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelISLCh3
        '
        Me.labelISLCh3.AutoSize = True
        Me.labelISLCh3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLCh3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labelISLCh3.ForeColor = System.Drawing.Color.Black
        Me.labelISLCh3.Location = New System.Drawing.Point(43, 100)
        Me.labelISLCh3.Name = "labelISLCh3"
        Me.labelISLCh3.Size = New System.Drawing.Size(29, 25)
        Me.labelISLCh3.TabIndex = 3
        Me.labelISLCh3.Text = "CH3"
        Me.labelISLCh3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelISLCh4
        '
        Me.labelISLCh4.AutoSize = True
        Me.labelISLCh4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLCh4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labelISLCh4.ForeColor = System.Drawing.Color.Black
        Me.labelISLCh4.Location = New System.Drawing.Point(43, 125)
        Me.labelISLCh4.Name = "labelISLCh4"
        Me.labelISLCh4.Size = New System.Drawing.Size(29, 25)
        Me.labelISLCh4.TabIndex = 3
        Me.labelISLCh4.Text = "CH4"
        Me.labelISLCh4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelISLCh5
        '
        Me.labelISLCh5.AutoSize = True
        Me.labelISLCh5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLCh5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labelISLCh5.ForeColor = System.Drawing.Color.Black
        Me.labelISLCh5.Location = New System.Drawing.Point(43, 150)
        Me.labelISLCh5.Name = "labelISLCh5"
        Me.labelISLCh5.Size = New System.Drawing.Size(29, 25)
        Me.labelISLCh5.TabIndex = 3
        Me.labelISLCh5.Text = "CH5"
        Me.labelISLCh5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelISLCh6
        '
        Me.labelISLCh6.AutoSize = True
        Me.labelISLCh6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLCh6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labelISLCh6.ForeColor = System.Drawing.Color.Black
        Me.labelISLCh6.Location = New System.Drawing.Point(43, 175)
        Me.labelISLCh6.Name = "labelISLCh6"
        Me.labelISLCh6.Size = New System.Drawing.Size(29, 25)
        Me.labelISLCh6.TabIndex = 3
        Me.labelISLCh6.Text = "CH6"
        Me.labelISLCh6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelISLCh7
        '
        Me.labelISLCh7.AutoSize = True
        Me.labelISLCh7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLCh7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labelISLCh7.ForeColor = System.Drawing.Color.Black
        Me.labelISLCh7.Location = New System.Drawing.Point(43, 200)
        Me.labelISLCh7.Name = "labelISLCh7"
        Me.labelISLCh7.Size = New System.Drawing.Size(29, 25)
        Me.labelISLCh7.TabIndex = 3
        Me.labelISLCh7.Text = "CH7"
        Me.labelISLCh7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelISLCh8
        '
        Me.labelISLCh8.AutoSize = True
        Me.labelISLCh8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLCh8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labelISLCh8.ForeColor = System.Drawing.Color.Black
        Me.labelISLCh8.Location = New System.Drawing.Point(43, 225)
        Me.labelISLCh8.Name = "labelISLCh8"
        Me.labelISLCh8.Size = New System.Drawing.Size(29, 25)
        Me.labelISLCh8.TabIndex = 3
        Me.labelISLCh8.Text = "CH8"
        Me.labelISLCh8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead1
        '
        Me.labelRead1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead1.Location = New System.Drawing.Point(16, 76)
        Me.labelRead1.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead1.Name = "labelRead1"
        Me.labelRead1.Size = New System.Drawing.Size(24, 18)
        Me.labelRead1.TabIndex = 341
        Me.labelRead1.Text = "L"
        Me.labelRead1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead2
        '
        Me.labelRead2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead2.Location = New System.Drawing.Point(41, 76)
        Me.labelRead2.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead2.Name = "labelRead2"
        Me.labelRead2.Size = New System.Drawing.Size(24, 18)
        Me.labelRead2.TabIndex = 342
        Me.labelRead2.Text = "L"
        Me.labelRead2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead3
        '
        Me.labelRead3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead3.Location = New System.Drawing.Point(66, 76)
        Me.labelRead3.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead3.Name = "labelRead3"
        Me.labelRead3.Size = New System.Drawing.Size(24, 18)
        Me.labelRead3.TabIndex = 343
        Me.labelRead3.Text = "L"
        Me.labelRead3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead4
        '
        Me.labelRead4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead4.Location = New System.Drawing.Point(91, 76)
        Me.labelRead4.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead4.Name = "labelRead4"
        Me.labelRead4.Size = New System.Drawing.Size(24, 18)
        Me.labelRead4.TabIndex = 344
        Me.labelRead4.Text = "L"
        Me.labelRead4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead5
        '
        Me.labelRead5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead5.Location = New System.Drawing.Point(116, 76)
        Me.labelRead5.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead5.Name = "labelRead5"
        Me.labelRead5.Size = New System.Drawing.Size(24, 18)
        Me.labelRead5.TabIndex = 345
        Me.labelRead5.Text = "L"
        Me.labelRead5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead6
        '
        Me.labelRead6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead6.Location = New System.Drawing.Point(141, 76)
        Me.labelRead6.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead6.Name = "labelRead6"
        Me.labelRead6.Size = New System.Drawing.Size(24, 18)
        Me.labelRead6.TabIndex = 346
        Me.labelRead6.Text = "L"
        Me.labelRead6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead7
        '
        Me.labelRead7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead7.Location = New System.Drawing.Point(166, 76)
        Me.labelRead7.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead7.Name = "labelRead7"
        Me.labelRead7.Size = New System.Drawing.Size(24, 18)
        Me.labelRead7.TabIndex = 347
        Me.labelRead7.Text = "L"
        Me.labelRead7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead8
        '
        Me.labelRead8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead8.Location = New System.Drawing.Point(191, 76)
        Me.labelRead8.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead8.Name = "labelRead8"
        Me.labelRead8.Size = New System.Drawing.Size(24, 18)
        Me.labelRead8.TabIndex = 348
        Me.labelRead8.Text = "L"
        Me.labelRead8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead9
        '
        Me.labelRead9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead9.Location = New System.Drawing.Point(16, 99)
        Me.labelRead9.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead9.Name = "labelRead9"
        Me.labelRead9.Size = New System.Drawing.Size(24, 18)
        Me.labelRead9.TabIndex = 349
        Me.labelRead9.Text = "L"
        Me.labelRead9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead10
        '
        Me.labelRead10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead10.Location = New System.Drawing.Point(41, 99)
        Me.labelRead10.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead10.Name = "labelRead10"
        Me.labelRead10.Size = New System.Drawing.Size(24, 18)
        Me.labelRead10.TabIndex = 350
        Me.labelRead10.Text = "L"
        Me.labelRead10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead11
        '
        Me.labelRead11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead11.Location = New System.Drawing.Point(66, 99)
        Me.labelRead11.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead11.Name = "labelRead11"
        Me.labelRead11.Size = New System.Drawing.Size(24, 18)
        Me.labelRead11.TabIndex = 351
        Me.labelRead11.Text = "L"
        Me.labelRead11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead12
        '
        Me.labelRead12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead12.Location = New System.Drawing.Point(91, 99)
        Me.labelRead12.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead12.Name = "labelRead12"
        Me.labelRead12.Size = New System.Drawing.Size(24, 18)
        Me.labelRead12.TabIndex = 352
        Me.labelRead12.Text = "L"
        Me.labelRead12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead13
        '
        Me.labelRead13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead13.Location = New System.Drawing.Point(116, 99)
        Me.labelRead13.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead13.Name = "labelRead13"
        Me.labelRead13.Size = New System.Drawing.Size(24, 18)
        Me.labelRead13.TabIndex = 353
        Me.labelRead13.Text = "L"
        Me.labelRead13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead14
        '
        Me.labelRead14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead14.Location = New System.Drawing.Point(141, 99)
        Me.labelRead14.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead14.Name = "labelRead14"
        Me.labelRead14.Size = New System.Drawing.Size(24, 18)
        Me.labelRead14.TabIndex = 354
        Me.labelRead14.Text = "L"
        Me.labelRead14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead15
        '
        Me.labelRead15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead15.Location = New System.Drawing.Point(166, 99)
        Me.labelRead15.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead15.Name = "labelRead15"
        Me.labelRead15.Size = New System.Drawing.Size(24, 18)
        Me.labelRead15.TabIndex = 355
        Me.labelRead15.Text = "L"
        Me.labelRead15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelRead15.Visible = False
        '
        'labelRead16
        '
        Me.labelRead16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead16.Location = New System.Drawing.Point(191, 99)
        Me.labelRead16.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead16.Name = "labelRead16"
        Me.labelRead16.Size = New System.Drawing.Size(24, 18)
        Me.labelRead16.TabIndex = 356
        Me.labelRead16.Text = "L"
        Me.labelRead16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelRead16.Visible = False
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Enabled = True
        Me.TimerRefresco.Interval = 250
        '
        'GroupBoxGPIO
        '
        Me.GroupBoxGPIO.Controls.Add(Label34)
        Me.GroupBoxGPIO.Controls.Add(Label63)
        Me.GroupBoxGPIO.Controls.Add(Me.btnAllGpioHigh)
        Me.GroupBoxGPIO.Controls.Add(Me.btnAllGpioOutputs)
        Me.GroupBoxGPIO.Controls.Add(Me.btnAllGpioLow)
        Me.GroupBoxGPIO.Controls.Add(Label35)
        Me.GroupBoxGPIO.Controls.Add(Me.btnAllGpioInputs)
        Me.GroupBoxGPIO.Controls.Add(Label36)
        Me.GroupBoxGPIO.Controls.Add(Label24)
        Me.GroupBoxGPIO.Controls.Add(Label37)
        Me.GroupBoxGPIO.Controls.Add(Label25)
        Me.GroupBoxGPIO.Controls.Add(Label38)
        Me.GroupBoxGPIO.Controls.Add(Label23)
        Me.GroupBoxGPIO.Controls.Add(Label39)
        Me.GroupBoxGPIO.Controls.Add(Label22)
        Me.GroupBoxGPIO.Controls.Add(Label40)
        Me.GroupBoxGPIO.Controls.Add(Label21)
        Me.GroupBoxGPIO.Controls.Add(Label42)
        Me.GroupBoxGPIO.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBoxGPIO.Controls.Add(Label26)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead8)
        Me.GroupBoxGPIO.Controls.Add(Label27)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead16)
        Me.GroupBoxGPIO.Controls.Add(Label28)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead15)
        Me.GroupBoxGPIO.Controls.Add(Label29)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead14)
        Me.GroupBoxGPIO.Controls.Add(Label30)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead13)
        Me.GroupBoxGPIO.Controls.Add(Label31)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead12)
        Me.GroupBoxGPIO.Controls.Add(Label32)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead11)
        Me.GroupBoxGPIO.Controls.Add(Label33)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead10)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead1)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead9)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead2)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead7)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead3)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead6)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead4)
        Me.GroupBoxGPIO.Controls.Add(Me.labelRead5)
        Me.GroupBoxGPIO.Location = New System.Drawing.Point(10, 183)
        Me.GroupBoxGPIO.Name = "GroupBoxGPIO"
        Me.GroupBoxGPIO.Size = New System.Drawing.Size(831, 214)
        Me.GroupBoxGPIO.TabIndex = 2
        Me.GroupBoxGPIO.TabStop = False
        Me.GroupBoxGPIO.Text = "GPIO Port"
        '
        'btnAllGpioHigh
        '
        Me.btnAllGpioHigh.BackColor = System.Drawing.Color.LightBlue
        Me.btnAllGpioHigh.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAllGpioHigh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllGpioHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.btnAllGpioHigh.ForeColor = System.Drawing.Color.Black
        Me.btnAllGpioHigh.Location = New System.Drawing.Point(512, 184)
        Me.btnAllGpioHigh.Name = "btnAllGpioHigh"
        Me.btnAllGpioHigh.Size = New System.Drawing.Size(90, 22)
        Me.btnAllGpioHigh.TabIndex = 400
        Me.btnAllGpioHigh.Text = "All to HIGH"
        Me.btnAllGpioHigh.UseVisualStyleBackColor = False
        '
        'btnAllGpioOutputs
        '
        Me.btnAllGpioOutputs.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnAllGpioOutputs.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAllGpioOutputs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllGpioOutputs.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.btnAllGpioOutputs.ForeColor = System.Drawing.Color.Black
        Me.btnAllGpioOutputs.Location = New System.Drawing.Point(728, 184)
        Me.btnAllGpioOutputs.Name = "btnAllGpioOutputs"
        Me.btnAllGpioOutputs.Size = New System.Drawing.Size(90, 22)
        Me.btnAllGpioOutputs.TabIndex = 400
        Me.btnAllGpioOutputs.Text = "All as OUTPUT"
        Me.btnAllGpioOutputs.UseVisualStyleBackColor = False
        '
        'btnAllGpioLow
        '
        Me.btnAllGpioLow.BackColor = System.Drawing.Color.LightBlue
        Me.btnAllGpioLow.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAllGpioLow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllGpioLow.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.btnAllGpioLow.ForeColor = System.Drawing.Color.Black
        Me.btnAllGpioLow.Location = New System.Drawing.Point(419, 184)
        Me.btnAllGpioLow.Name = "btnAllGpioLow"
        Me.btnAllGpioLow.Size = New System.Drawing.Size(90, 22)
        Me.btnAllGpioLow.TabIndex = 400
        Me.btnAllGpioLow.Text = "All to LOW"
        Me.btnAllGpioLow.UseVisualStyleBackColor = False
        '
        'btnAllGpioInputs
        '
        Me.btnAllGpioInputs.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnAllGpioInputs.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAllGpioInputs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllGpioInputs.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.btnAllGpioInputs.ForeColor = System.Drawing.Color.Black
        Me.btnAllGpioInputs.Location = New System.Drawing.Point(635, 184)
        Me.btnAllGpioInputs.Name = "btnAllGpioInputs"
        Me.btnAllGpioInputs.Size = New System.Drawing.Size(90, 22)
        Me.btnAllGpioInputs.TabIndex = 400
        Me.btnAllGpioInputs.Text = "All as INPUT"
        Me.btnAllGpioInputs.UseVisualStyleBackColor = False
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 8
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel14, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel13, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel12, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel11, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel10, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel9, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel8, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel7, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel6, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel5, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel4, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel16, 7, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel15, 6, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(326, 34)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(489, 144)
        Me.TableLayoutPanel1.TabIndex = 394
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.labelVal9)
        Me.Panel14.Controls.Add(Me.labelDir9)
        Me.Panel14.Controls.Add(Me.Label83)
        Me.Panel14.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel14.Location = New System.Drawing.Point(3, 75)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(55, 66)
        Me.Panel14.TabIndex = 422
        '
        'labelVal9
        '
        Me.labelVal9.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal9.Location = New System.Drawing.Point(7, 43)
        Me.labelVal9.Name = "labelVal9"
        Me.labelVal9.Size = New System.Drawing.Size(40, 16)
        Me.labelVal9.TabIndex = 2
        Me.labelVal9.Text = "HIGH"
        Me.labelVal9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir9
        '
        Me.labelDir9.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir9.Location = New System.Drawing.Point(7, 22)
        Me.labelDir9.Name = "labelDir9"
        Me.labelDir9.Size = New System.Drawing.Size(40, 16)
        Me.labelDir9.TabIndex = 1
        Me.labelDir9.Text = "OUT"
        Me.labelDir9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(6, 7)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(42, 13)
        Me.Label83.TabIndex = 0
        Me.Label83.Text = "GPIO 9"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.labelVal12)
        Me.Panel13.Controls.Add(Me.labelDir12)
        Me.Panel13.Controls.Add(Me.Label80)
        Me.Panel13.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel13.Location = New System.Drawing.Point(186, 75)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(55, 66)
        Me.Panel13.TabIndex = 421
        '
        'labelVal12
        '
        Me.labelVal12.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal12.Location = New System.Drawing.Point(7, 43)
        Me.labelVal12.Name = "labelVal12"
        Me.labelVal12.Size = New System.Drawing.Size(40, 16)
        Me.labelVal12.TabIndex = 2
        Me.labelVal12.Text = "HIGH"
        Me.labelVal12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir12
        '
        Me.labelDir12.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir12.Location = New System.Drawing.Point(7, 22)
        Me.labelDir12.Name = "labelDir12"
        Me.labelDir12.Size = New System.Drawing.Size(40, 16)
        Me.labelDir12.TabIndex = 1
        Me.labelDir12.Text = "OUT"
        Me.labelDir12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(3, 7)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(48, 13)
        Me.Label80.TabIndex = 0
        Me.Label80.Text = "GPIO 12"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.labelVal11)
        Me.Panel12.Controls.Add(Me.labelDir11)
        Me.Panel12.Controls.Add(Me.Label77)
        Me.Panel12.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel12.Location = New System.Drawing.Point(125, 75)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(55, 66)
        Me.Panel12.TabIndex = 420
        '
        'labelVal11
        '
        Me.labelVal11.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal11.Location = New System.Drawing.Point(7, 43)
        Me.labelVal11.Name = "labelVal11"
        Me.labelVal11.Size = New System.Drawing.Size(40, 16)
        Me.labelVal11.TabIndex = 2
        Me.labelVal11.Text = "HIGH"
        Me.labelVal11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir11
        '
        Me.labelDir11.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir11.Location = New System.Drawing.Point(7, 22)
        Me.labelDir11.Name = "labelDir11"
        Me.labelDir11.Size = New System.Drawing.Size(40, 16)
        Me.labelDir11.TabIndex = 1
        Me.labelDir11.Text = "OUT"
        Me.labelDir11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(3, 7)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(48, 13)
        Me.Label77.TabIndex = 0
        Me.Label77.Text = "GPIO 11"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.labelVal10)
        Me.Panel11.Controls.Add(Me.labelDir10)
        Me.Panel11.Controls.Add(Me.Label74)
        Me.Panel11.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel11.Location = New System.Drawing.Point(64, 75)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(55, 66)
        Me.Panel11.TabIndex = 419
        '
        'labelVal10
        '
        Me.labelVal10.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal10.Location = New System.Drawing.Point(7, 43)
        Me.labelVal10.Name = "labelVal10"
        Me.labelVal10.Size = New System.Drawing.Size(40, 16)
        Me.labelVal10.TabIndex = 2
        Me.labelVal10.Text = "HIGH"
        Me.labelVal10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir10
        '
        Me.labelDir10.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir10.Location = New System.Drawing.Point(7, 22)
        Me.labelDir10.Name = "labelDir10"
        Me.labelDir10.Size = New System.Drawing.Size(40, 16)
        Me.labelDir10.TabIndex = 1
        Me.labelDir10.Text = "OUT"
        Me.labelDir10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label74
        '
        Me.Label74.AutoSize = True
        Me.Label74.Location = New System.Drawing.Point(3, 7)
        Me.Label74.Name = "Label74"
        Me.Label74.Size = New System.Drawing.Size(48, 13)
        Me.Label74.TabIndex = 0
        Me.Label74.Text = "GPIO 10"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.labelVal13)
        Me.Panel10.Controls.Add(Me.labelDir13)
        Me.Panel10.Controls.Add(Me.Label70)
        Me.Panel10.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel10.Location = New System.Drawing.Point(247, 75)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(55, 66)
        Me.Panel10.TabIndex = 418
        '
        'labelVal13
        '
        Me.labelVal13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal13.Location = New System.Drawing.Point(6, 43)
        Me.labelVal13.Name = "labelVal13"
        Me.labelVal13.Size = New System.Drawing.Size(40, 16)
        Me.labelVal13.TabIndex = 2
        Me.labelVal13.Text = "HIGH"
        Me.labelVal13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir13
        '
        Me.labelDir13.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir13.Location = New System.Drawing.Point(6, 22)
        Me.labelDir13.Name = "labelDir13"
        Me.labelDir13.Size = New System.Drawing.Size(40, 16)
        Me.labelDir13.TabIndex = 1
        Me.labelDir13.Text = "OUT"
        Me.labelDir13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Location = New System.Drawing.Point(2, 7)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(48, 13)
        Me.Label70.TabIndex = 0
        Me.Label70.Text = "GPIO 13"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.labelVal16)
        Me.Panel9.Controls.Add(Me.labelDir16)
        Me.Panel9.Controls.Add(Me.Label67)
        Me.Panel9.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel9.Location = New System.Drawing.Point(430, 75)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(56, 66)
        Me.Panel9.TabIndex = 417
        '
        'labelVal16
        '
        Me.labelVal16.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal16.Location = New System.Drawing.Point(8, 43)
        Me.labelVal16.Name = "labelVal16"
        Me.labelVal16.Size = New System.Drawing.Size(40, 16)
        Me.labelVal16.TabIndex = 2
        Me.labelVal16.Text = "HIGH"
        Me.labelVal16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelVal16.Visible = False
        '
        'labelDir16
        '
        Me.labelDir16.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir16.Location = New System.Drawing.Point(8, 22)
        Me.labelDir16.Name = "labelDir16"
        Me.labelDir16.Size = New System.Drawing.Size(40, 16)
        Me.labelDir16.TabIndex = 1
        Me.labelDir16.Text = "OUT"
        Me.labelDir16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelDir16.Visible = False
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(4, 7)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(48, 13)
        Me.Label67.TabIndex = 0
        Me.Label67.Text = "GPIO 16"
        Me.Label67.Visible = False
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.labelVal15)
        Me.Panel8.Controls.Add(Me.labelDir15)
        Me.Panel8.Controls.Add(Me.Label64)
        Me.Panel8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel8.Location = New System.Drawing.Point(369, 75)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(55, 66)
        Me.Panel8.TabIndex = 416
        '
        'labelVal15
        '
        Me.labelVal15.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal15.Location = New System.Drawing.Point(7, 43)
        Me.labelVal15.Name = "labelVal15"
        Me.labelVal15.Size = New System.Drawing.Size(40, 16)
        Me.labelVal15.TabIndex = 2
        Me.labelVal15.Text = "HIGH"
        Me.labelVal15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelVal15.Visible = False
        '
        'labelDir15
        '
        Me.labelDir15.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir15.Location = New System.Drawing.Point(7, 22)
        Me.labelDir15.Name = "labelDir15"
        Me.labelDir15.Size = New System.Drawing.Size(40, 16)
        Me.labelDir15.TabIndex = 1
        Me.labelDir15.Text = "OUT"
        Me.labelDir15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelDir15.Visible = False
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(3, 7)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(48, 13)
        Me.Label64.TabIndex = 0
        Me.Label64.Text = "GPIO 15"
        Me.Label64.Visible = False
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.labelVal14)
        Me.Panel7.Controls.Add(Me.labelDir14)
        Me.Panel7.Controls.Add(Me.Label61)
        Me.Panel7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel7.Location = New System.Drawing.Point(308, 75)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(55, 66)
        Me.Panel7.TabIndex = 415
        '
        'labelVal14
        '
        Me.labelVal14.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal14.Location = New System.Drawing.Point(7, 43)
        Me.labelVal14.Name = "labelVal14"
        Me.labelVal14.Size = New System.Drawing.Size(40, 16)
        Me.labelVal14.TabIndex = 2
        Me.labelVal14.Text = "HIGH"
        Me.labelVal14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir14
        '
        Me.labelDir14.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir14.Location = New System.Drawing.Point(7, 22)
        Me.labelDir14.Name = "labelDir14"
        Me.labelDir14.Size = New System.Drawing.Size(40, 16)
        Me.labelDir14.TabIndex = 1
        Me.labelDir14.Text = "OUT"
        Me.labelDir14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(3, 7)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(48, 13)
        Me.Label61.TabIndex = 0
        Me.Label61.Text = "GPIO 14"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.labelVal2)
        Me.Panel6.Controls.Add(Me.labelDir2)
        Me.Panel6.Controls.Add(Me.Label58)
        Me.Panel6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel6.Location = New System.Drawing.Point(64, 3)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(55, 66)
        Me.Panel6.TabIndex = 414
        '
        'labelVal2
        '
        Me.labelVal2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal2.Location = New System.Drawing.Point(7, 43)
        Me.labelVal2.Name = "labelVal2"
        Me.labelVal2.Size = New System.Drawing.Size(40, 16)
        Me.labelVal2.TabIndex = 2
        Me.labelVal2.Text = "HIGH"
        Me.labelVal2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir2
        '
        Me.labelDir2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir2.Location = New System.Drawing.Point(7, 22)
        Me.labelDir2.Name = "labelDir2"
        Me.labelDir2.Size = New System.Drawing.Size(40, 16)
        Me.labelDir2.TabIndex = 1
        Me.labelDir2.Text = "OUT"
        Me.labelDir2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 7)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(42, 13)
        Me.Label58.TabIndex = 0
        Me.Label58.Text = "GPIO 2"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.labelVal3)
        Me.Panel5.Controls.Add(Me.labelDir3)
        Me.Panel5.Controls.Add(Me.Label54)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(125, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(55, 66)
        Me.Panel5.TabIndex = 413
        '
        'labelVal3
        '
        Me.labelVal3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal3.Location = New System.Drawing.Point(7, 43)
        Me.labelVal3.Name = "labelVal3"
        Me.labelVal3.Size = New System.Drawing.Size(40, 16)
        Me.labelVal3.TabIndex = 2
        Me.labelVal3.Text = "HIGH"
        Me.labelVal3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir3
        '
        Me.labelDir3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir3.Location = New System.Drawing.Point(7, 22)
        Me.labelDir3.Name = "labelDir3"
        Me.labelDir3.Size = New System.Drawing.Size(40, 16)
        Me.labelDir3.TabIndex = 1
        Me.labelDir3.Text = "OUT"
        Me.labelDir3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(6, 7)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(42, 13)
        Me.Label54.TabIndex = 0
        Me.Label54.Text = "GPIO 3"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.labelVal4)
        Me.Panel4.Controls.Add(Me.labelDir4)
        Me.Panel4.Controls.Add(Me.Label51)
        Me.Panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel4.Location = New System.Drawing.Point(186, 3)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(55, 66)
        Me.Panel4.TabIndex = 412
        '
        'labelVal4
        '
        Me.labelVal4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal4.Location = New System.Drawing.Point(7, 43)
        Me.labelVal4.Name = "labelVal4"
        Me.labelVal4.Size = New System.Drawing.Size(40, 16)
        Me.labelVal4.TabIndex = 2
        Me.labelVal4.Text = "HIGH"
        Me.labelVal4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir4
        '
        Me.labelDir4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir4.Location = New System.Drawing.Point(7, 22)
        Me.labelDir4.Name = "labelDir4"
        Me.labelDir4.Size = New System.Drawing.Size(40, 16)
        Me.labelDir4.TabIndex = 1
        Me.labelDir4.Text = "OUT"
        Me.labelDir4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(6, 7)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(42, 13)
        Me.Label51.TabIndex = 0
        Me.Label51.Text = "GPIO 4"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.labelVal1)
        Me.Panel3.Controls.Add(Me.labelDir1)
        Me.Panel3.Controls.Add(Me.Label48)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(55, 66)
        Me.Panel3.TabIndex = 411
        '
        'labelVal1
        '
        Me.labelVal1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal1.Location = New System.Drawing.Point(7, 43)
        Me.labelVal1.Name = "labelVal1"
        Me.labelVal1.Size = New System.Drawing.Size(40, 16)
        Me.labelVal1.TabIndex = 2
        Me.labelVal1.Text = "HIGH"
        Me.labelVal1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir1
        '
        Me.labelDir1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir1.ForeColor = System.Drawing.Color.GreenYellow
        Me.labelDir1.Location = New System.Drawing.Point(7, 22)
        Me.labelDir1.Name = "labelDir1"
        Me.labelDir1.Size = New System.Drawing.Size(40, 16)
        Me.labelDir1.TabIndex = 1
        Me.labelDir1.Text = "OUT"
        Me.labelDir1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(6, 7)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(42, 13)
        Me.Label48.TabIndex = 0
        Me.Label48.Text = "GPIO 1"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.labelVal5)
        Me.Panel2.Controls.Add(Me.labelDir5)
        Me.Panel2.Controls.Add(Me.Label44)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(247, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(55, 66)
        Me.Panel2.TabIndex = 410
        '
        'labelVal5
        '
        Me.labelVal5.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal5.Location = New System.Drawing.Point(6, 43)
        Me.labelVal5.Name = "labelVal5"
        Me.labelVal5.Size = New System.Drawing.Size(40, 16)
        Me.labelVal5.TabIndex = 2
        Me.labelVal5.Text = "HIGH"
        Me.labelVal5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir5
        '
        Me.labelDir5.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir5.Location = New System.Drawing.Point(6, 22)
        Me.labelDir5.Name = "labelDir5"
        Me.labelDir5.Size = New System.Drawing.Size(40, 16)
        Me.labelDir5.TabIndex = 1
        Me.labelDir5.Text = "OUT"
        Me.labelDir5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(5, 7)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(42, 13)
        Me.Label44.TabIndex = 0
        Me.Label44.Text = "GPIO 5"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.labelVal6)
        Me.Panel1.Controls.Add(Me.labelDir6)
        Me.Panel1.Controls.Add(Me.Label41)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(308, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(55, 66)
        Me.Panel1.TabIndex = 409
        '
        'labelVal6
        '
        Me.labelVal6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal6.Location = New System.Drawing.Point(7, 43)
        Me.labelVal6.Name = "labelVal6"
        Me.labelVal6.Size = New System.Drawing.Size(40, 16)
        Me.labelVal6.TabIndex = 2
        Me.labelVal6.Text = "HIGH"
        Me.labelVal6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir6
        '
        Me.labelDir6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir6.Location = New System.Drawing.Point(7, 22)
        Me.labelDir6.Name = "labelDir6"
        Me.labelDir6.Size = New System.Drawing.Size(40, 16)
        Me.labelDir6.TabIndex = 1
        Me.labelDir6.Text = "OUT"
        Me.labelDir6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(6, 7)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(42, 13)
        Me.Label41.TabIndex = 0
        Me.Label41.Text = "GPIO 6"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.labelVal8)
        Me.Panel16.Controls.Add(Me.labelDir8)
        Me.Panel16.Controls.Add(Me.Label89)
        Me.Panel16.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel16.Location = New System.Drawing.Point(430, 3)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(56, 66)
        Me.Panel16.TabIndex = 408
        '
        'labelVal8
        '
        Me.labelVal8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal8.Location = New System.Drawing.Point(8, 43)
        Me.labelVal8.Name = "labelVal8"
        Me.labelVal8.Size = New System.Drawing.Size(40, 16)
        Me.labelVal8.TabIndex = 2
        Me.labelVal8.Text = "HIGH"
        Me.labelVal8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir8
        '
        Me.labelDir8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir8.ForeColor = System.Drawing.Color.Purple
        Me.labelDir8.Location = New System.Drawing.Point(8, 22)
        Me.labelDir8.Name = "labelDir8"
        Me.labelDir8.Size = New System.Drawing.Size(40, 16)
        Me.labelDir8.TabIndex = 1
        Me.labelDir8.Text = "OUT"
        Me.labelDir8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(7, 7)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(42, 13)
        Me.Label89.TabIndex = 0
        Me.Label89.Text = "GPIO 8"
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.labelVal7)
        Me.Panel15.Controls.Add(Me.labelDir7)
        Me.Panel15.Controls.Add(Me.Label86)
        Me.Panel15.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel15.Location = New System.Drawing.Point(369, 3)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(55, 66)
        Me.Panel15.TabIndex = 407
        '
        'labelVal7
        '
        Me.labelVal7.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelVal7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelVal7.Location = New System.Drawing.Point(7, 43)
        Me.labelVal7.Name = "labelVal7"
        Me.labelVal7.Size = New System.Drawing.Size(40, 16)
        Me.labelVal7.TabIndex = 2
        Me.labelVal7.Text = "HIGH"
        Me.labelVal7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelDir7
        '
        Me.labelDir7.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.labelDir7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelDir7.Location = New System.Drawing.Point(7, 22)
        Me.labelDir7.Name = "labelDir7"
        Me.labelDir7.Size = New System.Drawing.Size(40, 16)
        Me.labelDir7.TabIndex = 1
        Me.labelDir7.Text = "OUT"
        Me.labelDir7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(6, 7)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(42, 13)
        Me.Label86.TabIndex = 0
        Me.Label86.Text = "GPIO 7"
        '
        'groupOverride
        '
        Me.groupOverride.Controls.Add(Me.GroupBox4)
        Me.groupOverride.Controls.Add(Label59)
        Me.groupOverride.Controls.Add(Label1)
        Me.groupOverride.Controls.Add(Me.numOv4Zone)
        Me.groupOverride.Controls.Add(Me.numOv3Zone)
        Me.groupOverride.Controls.Add(Me.numOv2Zone)
        Me.groupOverride.Controls.Add(Me.numOv1Zone)
        Me.groupOverride.Controls.Add(Me.labelOverride1)
        Me.groupOverride.Controls.Add(Me.labelOverride2)
        Me.groupOverride.Controls.Add(Me.labelOverride3)
        Me.groupOverride.Controls.Add(Me.labelOverride4)
        Me.groupOverride.Controls.Add(Label9)
        Me.groupOverride.Controls.Add(Label10)
        Me.groupOverride.Controls.Add(Label11)
        Me.groupOverride.Controls.Add(Label12)
        Me.groupOverride.Controls.Add(Me.panelOv5to8)
        Me.groupOverride.Location = New System.Drawing.Point(10, 9)
        Me.groupOverride.Name = "groupOverride"
        Me.groupOverride.Size = New System.Drawing.Size(496, 168)
        Me.groupOverride.TabIndex = 1
        Me.groupOverride.TabStop = False
        Me.groupOverride.Text = "Current Override Out Status"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.checkOvTestActive)
        Me.GroupBox4.Controls.Add(Me.btnAllOvOFF)
        Me.GroupBox4.Controls.Add(Me.btnAllOvON)
        Me.GroupBox4.Controls.Add(Me.ovTest4)
        Me.GroupBox4.Controls.Add(Me.ovTest3)
        Me.GroupBox4.Controls.Add(Me.ovTest2)
        Me.GroupBox4.Controls.Add(Me.ovTest1)
        Me.GroupBox4.Controls.Add(Label93)
        Me.GroupBox4.Controls.Add(Label92)
        Me.GroupBox4.Controls.Add(Label91)
        Me.GroupBox4.Controls.Add(Label90)
        Me.GroupBox4.Controls.Add(Me.panelTestOv5to8)
        Me.GroupBox4.Location = New System.Drawing.Point(39, 97)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(422, 63)
        Me.GroupBox4.TabIndex = 401
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Override Test Mode"
        '
        'checkOvTestActive
        '
        Me.checkOvTestActive.AutoSize = True
        Me.checkOvTestActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkOvTestActive.Location = New System.Drawing.Point(42, 17)
        Me.checkOvTestActive.Name = "checkOvTestActive"
        Me.checkOvTestActive.Size = New System.Drawing.Size(56, 17)
        Me.checkOvTestActive.TabIndex = 384
        Me.checkOvTestActive.Text = "Active"
        Me.checkOvTestActive.UseVisualStyleBackColor = True
        '
        'btnAllOvOFF
        '
        Me.btnAllOvOFF.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnAllOvOFF.Enabled = False
        Me.btnAllOvOFF.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAllOvOFF.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllOvOFF.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.btnAllOvOFF.ForeColor = System.Drawing.Color.Black
        Me.btnAllOvOFF.Location = New System.Drawing.Point(82, 35)
        Me.btnAllOvOFF.Name = "btnAllOvOFF"
        Me.btnAllOvOFF.Size = New System.Drawing.Size(52, 22)
        Me.btnAllOvOFF.TabIndex = 400
        Me.btnAllOvOFF.Text = "All OFF"
        Me.btnAllOvOFF.UseVisualStyleBackColor = False
        '
        'btnAllOvON
        '
        Me.btnAllOvON.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnAllOvON.Enabled = False
        Me.btnAllOvON.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAllOvON.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllOvON.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.btnAllOvON.ForeColor = System.Drawing.Color.Black
        Me.btnAllOvON.Location = New System.Drawing.Point(26, 35)
        Me.btnAllOvON.Name = "btnAllOvON"
        Me.btnAllOvON.Size = New System.Drawing.Size(52, 22)
        Me.btnAllOvON.TabIndex = 400
        Me.btnAllOvON.Text = "All ON"
        Me.btnAllOvON.UseVisualStyleBackColor = False
        '
        'ovTest4
        '
        Me.ovTest4.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ovTest4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ovTest4.Enabled = False
        Me.ovTest4.ForeColor = System.Drawing.Color.Blue
        Me.ovTest4.Location = New System.Drawing.Point(243, 36)
        Me.ovTest4.Name = "ovTest4"
        Me.ovTest4.Size = New System.Drawing.Size(30, 16)
        Me.ovTest4.TabIndex = 383
        Me.ovTest4.Text = "OFF"
        Me.ovTest4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ovTest3
        '
        Me.ovTest3.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ovTest3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ovTest3.Enabled = False
        Me.ovTest3.ForeColor = System.Drawing.Color.Blue
        Me.ovTest3.Location = New System.Drawing.Point(212, 36)
        Me.ovTest3.Name = "ovTest3"
        Me.ovTest3.Size = New System.Drawing.Size(30, 16)
        Me.ovTest3.TabIndex = 383
        Me.ovTest3.Text = "OFF"
        Me.ovTest3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ovTest2
        '
        Me.ovTest2.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ovTest2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ovTest2.Enabled = False
        Me.ovTest2.ForeColor = System.Drawing.Color.Blue
        Me.ovTest2.Location = New System.Drawing.Point(181, 36)
        Me.ovTest2.Name = "ovTest2"
        Me.ovTest2.Size = New System.Drawing.Size(30, 16)
        Me.ovTest2.TabIndex = 383
        Me.ovTest2.Text = "OFF"
        Me.ovTest2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ovTest1
        '
        Me.ovTest1.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ovTest1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ovTest1.Enabled = False
        Me.ovTest1.ForeColor = System.Drawing.Color.Blue
        Me.ovTest1.Location = New System.Drawing.Point(150, 36)
        Me.ovTest1.Name = "ovTest1"
        Me.ovTest1.Size = New System.Drawing.Size(30, 16)
        Me.ovTest1.TabIndex = 383
        Me.ovTest1.Text = "OFF"
        Me.ovTest1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelTestOv5to8
        '
        Me.panelTestOv5to8.Controls.Add(Me.ovTest8)
        Me.panelTestOv5to8.Controls.Add(Me.ovTest7)
        Me.panelTestOv5to8.Controls.Add(Me.ovTest6)
        Me.panelTestOv5to8.Controls.Add(Me.ovTest5)
        Me.panelTestOv5to8.Controls.Add(Label88)
        Me.panelTestOv5to8.Controls.Add(Label87)
        Me.panelTestOv5to8.Controls.Add(Label85)
        Me.panelTestOv5to8.Controls.Add(Label84)
        Me.panelTestOv5to8.Location = New System.Drawing.Point(272, 16)
        Me.panelTestOv5to8.Name = "panelTestOv5to8"
        Me.panelTestOv5to8.Size = New System.Drawing.Size(137, 41)
        Me.panelTestOv5to8.TabIndex = 401
        '
        'ovTest8
        '
        Me.ovTest8.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ovTest8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ovTest8.Enabled = False
        Me.ovTest8.ForeColor = System.Drawing.Color.Blue
        Me.ovTest8.Location = New System.Drawing.Point(95, 20)
        Me.ovTest8.Name = "ovTest8"
        Me.ovTest8.Size = New System.Drawing.Size(30, 16)
        Me.ovTest8.TabIndex = 383
        Me.ovTest8.Text = "OFF"
        Me.ovTest8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ovTest7
        '
        Me.ovTest7.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ovTest7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ovTest7.Enabled = False
        Me.ovTest7.ForeColor = System.Drawing.Color.Blue
        Me.ovTest7.Location = New System.Drawing.Point(64, 20)
        Me.ovTest7.Name = "ovTest7"
        Me.ovTest7.Size = New System.Drawing.Size(30, 16)
        Me.ovTest7.TabIndex = 383
        Me.ovTest7.Text = "OFF"
        Me.ovTest7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ovTest6
        '
        Me.ovTest6.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ovTest6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ovTest6.Enabled = False
        Me.ovTest6.ForeColor = System.Drawing.Color.Blue
        Me.ovTest6.Location = New System.Drawing.Point(33, 20)
        Me.ovTest6.Name = "ovTest6"
        Me.ovTest6.Size = New System.Drawing.Size(30, 16)
        Me.ovTest6.TabIndex = 383
        Me.ovTest6.Text = "OFF"
        Me.ovTest6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ovTest5
        '
        Me.ovTest5.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.ovTest5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ovTest5.Enabled = False
        Me.ovTest5.ForeColor = System.Drawing.Color.Blue
        Me.ovTest5.Location = New System.Drawing.Point(2, 20)
        Me.ovTest5.Name = "ovTest5"
        Me.ovTest5.Size = New System.Drawing.Size(30, 16)
        Me.ovTest5.TabIndex = 383
        Me.ovTest5.Text = "OFF"
        Me.ovTest5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numOv4Zone
        '
        Me.numOv4Zone.Location = New System.Drawing.Point(265, 66)
        Me.numOv4Zone.Name = "numOv4Zone"
        Me.numOv4Zone.Size = New System.Drawing.Size(33, 20)
        Me.numOv4Zone.TabIndex = 3
        '
        'numOv3Zone
        '
        Me.numOv3Zone.Location = New System.Drawing.Point(232, 66)
        Me.numOv3Zone.Name = "numOv3Zone"
        Me.numOv3Zone.Size = New System.Drawing.Size(33, 20)
        Me.numOv3Zone.TabIndex = 2
        '
        'numOv2Zone
        '
        Me.numOv2Zone.Location = New System.Drawing.Point(199, 66)
        Me.numOv2Zone.Name = "numOv2Zone"
        Me.numOv2Zone.Size = New System.Drawing.Size(33, 20)
        Me.numOv2Zone.TabIndex = 1
        '
        'numOv1Zone
        '
        Me.numOv1Zone.Location = New System.Drawing.Point(166, 66)
        Me.numOv1Zone.Name = "numOv1Zone"
        Me.numOv1Zone.Size = New System.Drawing.Size(33, 20)
        Me.numOv1Zone.TabIndex = 0
        '
        'labelOverride1
        '
        Me.labelOverride1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelOverride1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelOverride1.ForeColor = System.Drawing.Color.Blue
        Me.labelOverride1.Location = New System.Drawing.Point(166, 40)
        Me.labelOverride1.Margin = New System.Windows.Forms.Padding(0)
        Me.labelOverride1.Name = "labelOverride1"
        Me.labelOverride1.Size = New System.Drawing.Size(31, 18)
        Me.labelOverride1.TabIndex = 341
        Me.labelOverride1.Text = "OFF"
        Me.labelOverride1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelOverride2
        '
        Me.labelOverride2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelOverride2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelOverride2.ForeColor = System.Drawing.Color.Blue
        Me.labelOverride2.Location = New System.Drawing.Point(199, 40)
        Me.labelOverride2.Margin = New System.Windows.Forms.Padding(0)
        Me.labelOverride2.Name = "labelOverride2"
        Me.labelOverride2.Size = New System.Drawing.Size(31, 18)
        Me.labelOverride2.TabIndex = 342
        Me.labelOverride2.Text = "OFF"
        Me.labelOverride2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelOverride3
        '
        Me.labelOverride3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelOverride3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelOverride3.ForeColor = System.Drawing.Color.Blue
        Me.labelOverride3.Location = New System.Drawing.Point(232, 40)
        Me.labelOverride3.Margin = New System.Windows.Forms.Padding(0)
        Me.labelOverride3.Name = "labelOverride3"
        Me.labelOverride3.Size = New System.Drawing.Size(31, 18)
        Me.labelOverride3.TabIndex = 343
        Me.labelOverride3.Text = "OFF"
        Me.labelOverride3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelOverride4
        '
        Me.labelOverride4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelOverride4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelOverride4.ForeColor = System.Drawing.Color.Blue
        Me.labelOverride4.Location = New System.Drawing.Point(265, 40)
        Me.labelOverride4.Margin = New System.Windows.Forms.Padding(0)
        Me.labelOverride4.Name = "labelOverride4"
        Me.labelOverride4.Size = New System.Drawing.Size(31, 18)
        Me.labelOverride4.TabIndex = 344
        Me.labelOverride4.Text = "OFF"
        Me.labelOverride4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'panelOv5to8
        '
        Me.panelOv5to8.Controls.Add(Me.numOv8Zone)
        Me.panelOv5to8.Controls.Add(Me.numOv7Zone)
        Me.panelOv5to8.Controls.Add(Me.numOv6Zone)
        Me.panelOv5to8.Controls.Add(Me.numOv5Zone)
        Me.panelOv5to8.Controls.Add(Me.labelOverride5)
        Me.panelOv5to8.Controls.Add(Me.labelOverride6)
        Me.panelOv5to8.Controls.Add(Me.labelOverride7)
        Me.panelOv5to8.Controls.Add(Me.labelOverride8)
        Me.panelOv5to8.Controls.Add(Label13)
        Me.panelOv5to8.Controls.Add(Label14)
        Me.panelOv5to8.Controls.Add(Label15)
        Me.panelOv5to8.Controls.Add(Label16)
        Me.panelOv5to8.Location = New System.Drawing.Point(295, 16)
        Me.panelOv5to8.Name = "panelOv5to8"
        Me.panelOv5to8.Size = New System.Drawing.Size(171, 78)
        Me.panelOv5to8.TabIndex = 402
        '
        'numOv8Zone
        '
        Me.numOv8Zone.Location = New System.Drawing.Point(102, 50)
        Me.numOv8Zone.Name = "numOv8Zone"
        Me.numOv8Zone.Size = New System.Drawing.Size(33, 20)
        Me.numOv8Zone.TabIndex = 7
        '
        'numOv7Zone
        '
        Me.numOv7Zone.Location = New System.Drawing.Point(69, 50)
        Me.numOv7Zone.Name = "numOv7Zone"
        Me.numOv7Zone.Size = New System.Drawing.Size(33, 20)
        Me.numOv7Zone.TabIndex = 6
        '
        'numOv6Zone
        '
        Me.numOv6Zone.Location = New System.Drawing.Point(36, 50)
        Me.numOv6Zone.Name = "numOv6Zone"
        Me.numOv6Zone.Size = New System.Drawing.Size(33, 20)
        Me.numOv6Zone.TabIndex = 5
        '
        'numOv5Zone
        '
        Me.numOv5Zone.Location = New System.Drawing.Point(3, 50)
        Me.numOv5Zone.Name = "numOv5Zone"
        Me.numOv5Zone.Size = New System.Drawing.Size(33, 20)
        Me.numOv5Zone.TabIndex = 4
        '
        'labelOverride5
        '
        Me.labelOverride5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelOverride5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelOverride5.ForeColor = System.Drawing.Color.Blue
        Me.labelOverride5.Location = New System.Drawing.Point(3, 24)
        Me.labelOverride5.Margin = New System.Windows.Forms.Padding(0)
        Me.labelOverride5.Name = "labelOverride5"
        Me.labelOverride5.Size = New System.Drawing.Size(31, 18)
        Me.labelOverride5.TabIndex = 345
        Me.labelOverride5.Text = "OFF"
        Me.labelOverride5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelOverride6
        '
        Me.labelOverride6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelOverride6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelOverride6.ForeColor = System.Drawing.Color.Blue
        Me.labelOverride6.Location = New System.Drawing.Point(36, 24)
        Me.labelOverride6.Margin = New System.Windows.Forms.Padding(0)
        Me.labelOverride6.Name = "labelOverride6"
        Me.labelOverride6.Size = New System.Drawing.Size(31, 18)
        Me.labelOverride6.TabIndex = 346
        Me.labelOverride6.Text = "OFF"
        Me.labelOverride6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelOverride7
        '
        Me.labelOverride7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelOverride7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelOverride7.ForeColor = System.Drawing.Color.Blue
        Me.labelOverride7.Location = New System.Drawing.Point(69, 24)
        Me.labelOverride7.Margin = New System.Windows.Forms.Padding(0)
        Me.labelOverride7.Name = "labelOverride7"
        Me.labelOverride7.Size = New System.Drawing.Size(31, 18)
        Me.labelOverride7.TabIndex = 347
        Me.labelOverride7.Text = "OFF"
        Me.labelOverride7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelOverride8
        '
        Me.labelOverride8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelOverride8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelOverride8.ForeColor = System.Drawing.Color.Blue
        Me.labelOverride8.Location = New System.Drawing.Point(102, 24)
        Me.labelOverride8.Margin = New System.Windows.Forms.Padding(0)
        Me.labelOverride8.Name = "labelOverride8"
        Me.labelOverride8.Size = New System.Drawing.Size(31, 18)
        Me.labelOverride8.TabIndex = 348
        Me.labelOverride8.Text = "OFF"
        Me.labelOverride8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(996, 592)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 394
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'GroupCIE
        '
        Me.GroupCIE.Controls.Add(Label19)
        Me.GroupCIE.Controls.Add(Label18)
        Me.GroupCIE.Controls.Add(Me.TableLayoutPanel2)
        Me.GroupCIE.Location = New System.Drawing.Point(10, 404)
        Me.GroupCIE.Name = "GroupCIE"
        Me.GroupCIE.Size = New System.Drawing.Size(619, 104)
        Me.GroupCIE.TabIndex = 3
        Me.GroupCIE.TabStop = False
        Me.GroupCIE.Text = "CIE Inputs Status"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 10
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 10.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.labelCIETitleCh8, 9, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cieStatus_Z8, 9, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cieValue_Z7, 8, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cieStatus_Z7, 8, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.labelCIETitleCh7, 8, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.labelCIETitleCh6, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cieStatus_Z6, 7, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label52, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cieValue_Z5, 6, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cieValue_Z4, 5, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cieStatus_EMG, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cieValue_EMG, 1, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cieStatus_Z5, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cieValue_RST, 0, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.labelCIETitleCh5, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cieStatus_RST, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label56, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label45, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cieStatus_Z4, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label47, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cieStatus_Z3, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cieStatus_Z2, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.Label46, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.Label20, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cieStatus_Z1, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.cieValue_Z1, 2, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cieValue_Z8, 9, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cieValue_Z3, 4, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cieValue_Z2, 3, 2)
        Me.TableLayoutPanel2.Controls.Add(Me.cieValue_Z6, 7, 2)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(77, 16)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 3
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(540, 76)
        Me.TableLayoutPanel2.TabIndex = 0
        '
        'labelCIETitleCh8
        '
        Me.labelCIETitleCh8.AutoSize = True
        Me.labelCIETitleCh8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelCIETitleCh8.Location = New System.Drawing.Point(489, 0)
        Me.labelCIETitleCh8.Name = "labelCIETitleCh8"
        Me.labelCIETitleCh8.Size = New System.Drawing.Size(48, 20)
        Me.labelCIETitleCh8.TabIndex = 7
        Me.labelCIETitleCh8.Text = "Z8"
        Me.labelCIETitleCh8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieStatus_Z8
        '
        Me.cieStatus_Z8.AutoSize = True
        Me.cieStatus_Z8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieStatus_Z8.Location = New System.Drawing.Point(489, 20)
        Me.cieStatus_Z8.Name = "cieStatus_Z8"
        Me.cieStatus_Z8.Size = New System.Drawing.Size(48, 39)
        Me.cieStatus_Z8.TabIndex = 16
        Me.cieStatus_Z8.Text = "...."
        Me.cieStatus_Z8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieValue_Z7
        '
        Me.cieValue_Z7.AutoSize = True
        Me.cieValue_Z7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieValue_Z7.Location = New System.Drawing.Point(435, 59)
        Me.cieValue_Z7.Name = "cieValue_Z7"
        Me.cieValue_Z7.Size = New System.Drawing.Size(48, 17)
        Me.cieValue_Z7.TabIndex = 23
        Me.cieValue_Z7.Text = "...."
        Me.cieValue_Z7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieStatus_Z7
        '
        Me.cieStatus_Z7.AutoSize = True
        Me.cieStatus_Z7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieStatus_Z7.Location = New System.Drawing.Point(435, 20)
        Me.cieStatus_Z7.Name = "cieStatus_Z7"
        Me.cieStatus_Z7.Size = New System.Drawing.Size(48, 39)
        Me.cieStatus_Z7.TabIndex = 14
        Me.cieStatus_Z7.Text = "...."
        Me.cieStatus_Z7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelCIETitleCh7
        '
        Me.labelCIETitleCh7.AutoSize = True
        Me.labelCIETitleCh7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelCIETitleCh7.Location = New System.Drawing.Point(435, 0)
        Me.labelCIETitleCh7.Name = "labelCIETitleCh7"
        Me.labelCIETitleCh7.Size = New System.Drawing.Size(48, 20)
        Me.labelCIETitleCh7.TabIndex = 6
        Me.labelCIETitleCh7.Text = "Z7"
        Me.labelCIETitleCh7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelCIETitleCh6
        '
        Me.labelCIETitleCh6.AutoSize = True
        Me.labelCIETitleCh6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelCIETitleCh6.Location = New System.Drawing.Point(381, 0)
        Me.labelCIETitleCh6.Name = "labelCIETitleCh6"
        Me.labelCIETitleCh6.Size = New System.Drawing.Size(48, 20)
        Me.labelCIETitleCh6.TabIndex = 2
        Me.labelCIETitleCh6.Text = "Z6"
        Me.labelCIETitleCh6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieStatus_Z6
        '
        Me.cieStatus_Z6.AutoSize = True
        Me.cieStatus_Z6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieStatus_Z6.Location = New System.Drawing.Point(381, 20)
        Me.cieStatus_Z6.Name = "cieStatus_Z6"
        Me.cieStatus_Z6.Size = New System.Drawing.Size(48, 39)
        Me.cieStatus_Z6.TabIndex = 15
        Me.cieStatus_Z6.Text = "...."
        Me.cieStatus_Z6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label52.Location = New System.Drawing.Point(57, 0)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(48, 20)
        Me.Label52.TabIndex = 8
        Me.Label52.Text = "EMG"
        Me.Label52.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieValue_Z5
        '
        Me.cieValue_Z5.AutoSize = True
        Me.cieValue_Z5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieValue_Z5.Location = New System.Drawing.Point(327, 59)
        Me.cieValue_Z5.Name = "cieValue_Z5"
        Me.cieValue_Z5.Size = New System.Drawing.Size(48, 17)
        Me.cieValue_Z5.TabIndex = 20
        Me.cieValue_Z5.Text = "...."
        Me.cieValue_Z5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieValue_Z4
        '
        Me.cieValue_Z4.AutoSize = True
        Me.cieValue_Z4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieValue_Z4.Location = New System.Drawing.Point(273, 59)
        Me.cieValue_Z4.Name = "cieValue_Z4"
        Me.cieValue_Z4.Size = New System.Drawing.Size(48, 17)
        Me.cieValue_Z4.TabIndex = 28
        Me.cieValue_Z4.Text = "...."
        Me.cieValue_Z4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieStatus_EMG
        '
        Me.cieStatus_EMG.AutoSize = True
        Me.cieStatus_EMG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieStatus_EMG.Location = New System.Drawing.Point(57, 20)
        Me.cieStatus_EMG.Name = "cieStatus_EMG"
        Me.cieStatus_EMG.Size = New System.Drawing.Size(48, 39)
        Me.cieStatus_EMG.TabIndex = 18
        Me.cieStatus_EMG.Text = "...."
        Me.cieStatus_EMG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieValue_EMG
        '
        Me.cieValue_EMG.AutoSize = True
        Me.cieValue_EMG.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieValue_EMG.Location = New System.Drawing.Point(57, 59)
        Me.cieValue_EMG.Name = "cieValue_EMG"
        Me.cieValue_EMG.Size = New System.Drawing.Size(48, 17)
        Me.cieValue_EMG.TabIndex = 24
        Me.cieValue_EMG.Text = "...."
        Me.cieValue_EMG.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieStatus_Z5
        '
        Me.cieStatus_Z5.AutoSize = True
        Me.cieStatus_Z5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieStatus_Z5.Location = New System.Drawing.Point(327, 20)
        Me.cieStatus_Z5.Name = "cieStatus_Z5"
        Me.cieStatus_Z5.Size = New System.Drawing.Size(48, 39)
        Me.cieStatus_Z5.TabIndex = 12
        Me.cieStatus_Z5.Text = "...."
        Me.cieStatus_Z5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieValue_RST
        '
        Me.cieValue_RST.AutoSize = True
        Me.cieValue_RST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieValue_RST.Location = New System.Drawing.Point(3, 59)
        Me.cieValue_RST.Name = "cieValue_RST"
        Me.cieValue_RST.Size = New System.Drawing.Size(48, 17)
        Me.cieValue_RST.TabIndex = 25
        Me.cieValue_RST.Text = "...."
        Me.cieValue_RST.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelCIETitleCh5
        '
        Me.labelCIETitleCh5.AutoSize = True
        Me.labelCIETitleCh5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelCIETitleCh5.Location = New System.Drawing.Point(327, 0)
        Me.labelCIETitleCh5.Name = "labelCIETitleCh5"
        Me.labelCIETitleCh5.Size = New System.Drawing.Size(48, 20)
        Me.labelCIETitleCh5.TabIndex = 9
        Me.labelCIETitleCh5.Text = "Z5"
        Me.labelCIETitleCh5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieStatus_RST
        '
        Me.cieStatus_RST.AutoSize = True
        Me.cieStatus_RST.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieStatus_RST.Location = New System.Drawing.Point(3, 20)
        Me.cieStatus_RST.Name = "cieStatus_RST"
        Me.cieStatus_RST.Size = New System.Drawing.Size(48, 39)
        Me.cieStatus_RST.TabIndex = 13
        Me.cieStatus_RST.Text = "...."
        Me.cieStatus_RST.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label56.Location = New System.Drawing.Point(273, 0)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(48, 20)
        Me.Label56.TabIndex = 11
        Me.Label56.Text = "Z4"
        Me.Label56.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label45.Location = New System.Drawing.Point(3, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(48, 20)
        Me.Label45.TabIndex = 3
        Me.Label45.Text = "RST"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieStatus_Z4
        '
        Me.cieStatus_Z4.AutoSize = True
        Me.cieStatus_Z4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieStatus_Z4.Location = New System.Drawing.Point(273, 20)
        Me.cieStatus_Z4.Name = "cieStatus_Z4"
        Me.cieStatus_Z4.Size = New System.Drawing.Size(48, 39)
        Me.cieStatus_Z4.TabIndex = 19
        Me.cieStatus_Z4.Text = "...."
        Me.cieStatus_Z4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label47.Location = New System.Drawing.Point(219, 0)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(48, 20)
        Me.Label47.TabIndex = 5
        Me.Label47.Text = "Z3"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieStatus_Z3
        '
        Me.cieStatus_Z3.AutoSize = True
        Me.cieStatus_Z3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieStatus_Z3.Location = New System.Drawing.Point(219, 20)
        Me.cieStatus_Z3.Name = "cieStatus_Z3"
        Me.cieStatus_Z3.Size = New System.Drawing.Size(48, 39)
        Me.cieStatus_Z3.TabIndex = 21
        Me.cieStatus_Z3.Text = "...."
        Me.cieStatus_Z3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieStatus_Z2
        '
        Me.cieStatus_Z2.AutoSize = True
        Me.cieStatus_Z2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieStatus_Z2.Location = New System.Drawing.Point(165, 20)
        Me.cieStatus_Z2.Name = "cieStatus_Z2"
        Me.cieStatus_Z2.Size = New System.Drawing.Size(48, 39)
        Me.cieStatus_Z2.TabIndex = 17
        Me.cieStatus_Z2.Text = "...."
        Me.cieStatus_Z2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label46.Location = New System.Drawing.Point(165, 0)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(48, 20)
        Me.Label46.TabIndex = 4
        Me.Label46.Text = "Z2"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label20.Location = New System.Drawing.Point(111, 0)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(48, 20)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Z1"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieStatus_Z1
        '
        Me.cieStatus_Z1.AutoSize = True
        Me.cieStatus_Z1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieStatus_Z1.Location = New System.Drawing.Point(111, 20)
        Me.cieStatus_Z1.Name = "cieStatus_Z1"
        Me.cieStatus_Z1.Size = New System.Drawing.Size(48, 39)
        Me.cieStatus_Z1.TabIndex = 10
        Me.cieStatus_Z1.Text = "...."
        Me.cieStatus_Z1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieValue_Z1
        '
        Me.cieValue_Z1.AutoSize = True
        Me.cieValue_Z1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieValue_Z1.Location = New System.Drawing.Point(111, 59)
        Me.cieValue_Z1.Name = "cieValue_Z1"
        Me.cieValue_Z1.Size = New System.Drawing.Size(48, 17)
        Me.cieValue_Z1.TabIndex = 27
        Me.cieValue_Z1.Text = "...."
        Me.cieValue_Z1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieValue_Z8
        '
        Me.cieValue_Z8.AutoSize = True
        Me.cieValue_Z8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieValue_Z8.Location = New System.Drawing.Point(489, 59)
        Me.cieValue_Z8.Name = "cieValue_Z8"
        Me.cieValue_Z8.Size = New System.Drawing.Size(48, 17)
        Me.cieValue_Z8.TabIndex = 22
        Me.cieValue_Z8.Text = "...."
        Me.cieValue_Z8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieValue_Z3
        '
        Me.cieValue_Z3.AutoSize = True
        Me.cieValue_Z3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieValue_Z3.Location = New System.Drawing.Point(219, 59)
        Me.cieValue_Z3.Name = "cieValue_Z3"
        Me.cieValue_Z3.Size = New System.Drawing.Size(48, 17)
        Me.cieValue_Z3.TabIndex = 29
        Me.cieValue_Z3.Text = "...."
        Me.cieValue_Z3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieValue_Z2
        '
        Me.cieValue_Z2.AutoSize = True
        Me.cieValue_Z2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieValue_Z2.Location = New System.Drawing.Point(165, 59)
        Me.cieValue_Z2.Name = "cieValue_Z2"
        Me.cieValue_Z2.Size = New System.Drawing.Size(48, 17)
        Me.cieValue_Z2.TabIndex = 26
        Me.cieValue_Z2.Text = "...."
        Me.cieValue_Z2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'cieValue_Z6
        '
        Me.cieValue_Z6.AutoSize = True
        Me.cieValue_Z6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cieValue_Z6.Location = New System.Drawing.Point(381, 59)
        Me.cieValue_Z6.Name = "cieValue_Z6"
        Me.cieValue_Z6.Size = New System.Drawing.Size(48, 17)
        Me.cieValue_Z6.TabIndex = 30
        Me.cieValue_Z6.Text = "...."
        Me.cieValue_Z6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupEOL
        '
        Me.GroupEOL.Controls.Add(Label55)
        Me.GroupEOL.Controls.Add(Label57)
        Me.GroupEOL.Controls.Add(Me.TableLayoutPanel3)
        Me.GroupEOL.Location = New System.Drawing.Point(10, 515)
        Me.GroupEOL.Name = "GroupEOL"
        Me.GroupEOL.Size = New System.Drawing.Size(619, 104)
        Me.GroupEOL.TabIndex = 4
        Me.GroupEOL.TabStop = False
        Me.GroupEOL.Text = "EOL Inputs Status"
        '
        'TableLayoutPanel3
        '
        Me.TableLayoutPanel3.ColumnCount = 8
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL3B, 2, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL1B, 0, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.Label71, 0, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label72, 1, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label73, 2, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.Label75, 3, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labelEOLTitleCh5, 4, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL8B, 7, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL6B, 5, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.labelEOLTitleCh6, 5, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labelEOL4B, 3, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL5B, 4, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.labelEOLTitleCh7, 6, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.labelEOLTitleCh8, 7, 0)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL1A, 0, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL2A, 1, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL3A, 2, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL4A, 3, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL5A, 4, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL6A, 5, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL2B, 1, 2)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL7A, 6, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL8A, 7, 1)
        Me.TableLayoutPanel3.Controls.Add(Me.LabelEOL7B, 6, 2)
        Me.TableLayoutPanel3.GrowStyle = System.Windows.Forms.TableLayoutPanelGrowStyle.FixedSize
        Me.TableLayoutPanel3.Location = New System.Drawing.Point(65, 17)
        Me.TableLayoutPanel3.Name = "TableLayoutPanel3"
        Me.TableLayoutPanel3.RowCount = 3
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 70.0!))
        Me.TableLayoutPanel3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 30.0!))
        Me.TableLayoutPanel3.Size = New System.Drawing.Size(540, 76)
        Me.TableLayoutPanel3.TabIndex = 0
        '
        'LabelEOL3B
        '
        Me.LabelEOL3B.AutoSize = True
        Me.LabelEOL3B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL3B.Location = New System.Drawing.Point(137, 59)
        Me.LabelEOL3B.Name = "LabelEOL3B"
        Me.LabelEOL3B.Size = New System.Drawing.Size(61, 17)
        Me.LabelEOL3B.TabIndex = 30
        Me.LabelEOL3B.Text = "...."
        Me.LabelEOL3B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL1B
        '
        Me.LabelEOL1B.AutoSize = True
        Me.LabelEOL1B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL1B.Location = New System.Drawing.Point(3, 59)
        Me.LabelEOL1B.Name = "LabelEOL1B"
        Me.LabelEOL1B.Size = New System.Drawing.Size(61, 17)
        Me.LabelEOL1B.TabIndex = 28
        Me.LabelEOL1B.Text = "...."
        Me.LabelEOL1B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label71.Location = New System.Drawing.Point(3, 0)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(61, 20)
        Me.Label71.TabIndex = 1
        Me.Label71.Text = "Ch 1"
        Me.Label71.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label72
        '
        Me.Label72.AutoSize = True
        Me.Label72.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label72.Location = New System.Drawing.Point(70, 0)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(61, 20)
        Me.Label72.TabIndex = 4
        Me.Label72.Text = "Ch 2"
        Me.Label72.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label73
        '
        Me.Label73.AutoSize = True
        Me.Label73.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label73.Location = New System.Drawing.Point(137, 0)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(61, 20)
        Me.Label73.TabIndex = 5
        Me.Label73.Text = "Ch 3"
        Me.Label73.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label75.Location = New System.Drawing.Point(204, 0)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(61, 20)
        Me.Label75.TabIndex = 11
        Me.Label75.Text = "Ch 4"
        Me.Label75.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEOLTitleCh5
        '
        Me.labelEOLTitleCh5.AutoSize = True
        Me.labelEOLTitleCh5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEOLTitleCh5.Location = New System.Drawing.Point(271, 0)
        Me.labelEOLTitleCh5.Name = "labelEOLTitleCh5"
        Me.labelEOLTitleCh5.Size = New System.Drawing.Size(61, 20)
        Me.labelEOLTitleCh5.TabIndex = 9
        Me.labelEOLTitleCh5.Text = "Ch 5"
        Me.labelEOLTitleCh5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL8B
        '
        Me.LabelEOL8B.AutoSize = True
        Me.LabelEOL8B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL8B.Location = New System.Drawing.Point(472, 59)
        Me.LabelEOL8B.Name = "LabelEOL8B"
        Me.LabelEOL8B.Size = New System.Drawing.Size(65, 17)
        Me.LabelEOL8B.TabIndex = 23
        Me.LabelEOL8B.Text = "...."
        Me.LabelEOL8B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL6B
        '
        Me.LabelEOL6B.AutoSize = True
        Me.LabelEOL6B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL6B.Location = New System.Drawing.Point(338, 59)
        Me.LabelEOL6B.Name = "LabelEOL6B"
        Me.LabelEOL6B.Size = New System.Drawing.Size(61, 17)
        Me.LabelEOL6B.TabIndex = 20
        Me.LabelEOL6B.Text = "...."
        Me.LabelEOL6B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEOLTitleCh6
        '
        Me.labelEOLTitleCh6.AutoSize = True
        Me.labelEOLTitleCh6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEOLTitleCh6.Location = New System.Drawing.Point(338, 0)
        Me.labelEOLTitleCh6.Name = "labelEOLTitleCh6"
        Me.labelEOLTitleCh6.Size = New System.Drawing.Size(61, 20)
        Me.labelEOLTitleCh6.TabIndex = 2
        Me.labelEOLTitleCh6.Text = "Ch 6"
        Me.labelEOLTitleCh6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEOL4B
        '
        Me.labelEOL4B.AutoSize = True
        Me.labelEOL4B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEOL4B.Location = New System.Drawing.Point(204, 59)
        Me.labelEOL4B.Name = "labelEOL4B"
        Me.labelEOL4B.Size = New System.Drawing.Size(61, 17)
        Me.labelEOL4B.TabIndex = 22
        Me.labelEOL4B.Text = "...."
        Me.labelEOL4B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL5B
        '
        Me.LabelEOL5B.AutoSize = True
        Me.LabelEOL5B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL5B.Location = New System.Drawing.Point(271, 59)
        Me.LabelEOL5B.Name = "LabelEOL5B"
        Me.LabelEOL5B.Size = New System.Drawing.Size(61, 17)
        Me.LabelEOL5B.TabIndex = 22
        Me.LabelEOL5B.Text = "...."
        Me.LabelEOL5B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEOLTitleCh7
        '
        Me.labelEOLTitleCh7.AutoSize = True
        Me.labelEOLTitleCh7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEOLTitleCh7.Location = New System.Drawing.Point(405, 0)
        Me.labelEOLTitleCh7.Name = "labelEOLTitleCh7"
        Me.labelEOLTitleCh7.Size = New System.Drawing.Size(61, 20)
        Me.labelEOLTitleCh7.TabIndex = 6
        Me.labelEOLTitleCh7.Text = "Ch 7"
        Me.labelEOLTitleCh7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelEOLTitleCh8
        '
        Me.labelEOLTitleCh8.AutoSize = True
        Me.labelEOLTitleCh8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelEOLTitleCh8.Location = New System.Drawing.Point(472, 0)
        Me.labelEOLTitleCh8.Name = "labelEOLTitleCh8"
        Me.labelEOLTitleCh8.Size = New System.Drawing.Size(65, 20)
        Me.labelEOLTitleCh8.TabIndex = 7
        Me.labelEOLTitleCh8.Text = "Ch 8"
        Me.labelEOLTitleCh8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL1A
        '
        Me.LabelEOL1A.AutoSize = True
        Me.LabelEOL1A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL1A.Location = New System.Drawing.Point(3, 20)
        Me.LabelEOL1A.Name = "LabelEOL1A"
        Me.LabelEOL1A.Size = New System.Drawing.Size(61, 39)
        Me.LabelEOL1A.TabIndex = 10
        Me.LabelEOL1A.Text = "...."
        Me.LabelEOL1A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL2A
        '
        Me.LabelEOL2A.AutoSize = True
        Me.LabelEOL2A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL2A.Location = New System.Drawing.Point(70, 20)
        Me.LabelEOL2A.Name = "LabelEOL2A"
        Me.LabelEOL2A.Size = New System.Drawing.Size(61, 39)
        Me.LabelEOL2A.TabIndex = 17
        Me.LabelEOL2A.Text = "...."
        Me.LabelEOL2A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL3A
        '
        Me.LabelEOL3A.AutoSize = True
        Me.LabelEOL3A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL3A.Location = New System.Drawing.Point(137, 20)
        Me.LabelEOL3A.Name = "LabelEOL3A"
        Me.LabelEOL3A.Size = New System.Drawing.Size(61, 39)
        Me.LabelEOL3A.TabIndex = 21
        Me.LabelEOL3A.Text = "...."
        Me.LabelEOL3A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL4A
        '
        Me.LabelEOL4A.AutoSize = True
        Me.LabelEOL4A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL4A.Location = New System.Drawing.Point(204, 20)
        Me.LabelEOL4A.Name = "LabelEOL4A"
        Me.LabelEOL4A.Size = New System.Drawing.Size(61, 39)
        Me.LabelEOL4A.TabIndex = 19
        Me.LabelEOL4A.Text = "...."
        Me.LabelEOL4A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL5A
        '
        Me.LabelEOL5A.AutoSize = True
        Me.LabelEOL5A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL5A.Location = New System.Drawing.Point(271, 20)
        Me.LabelEOL5A.Name = "LabelEOL5A"
        Me.LabelEOL5A.Size = New System.Drawing.Size(61, 39)
        Me.LabelEOL5A.TabIndex = 12
        Me.LabelEOL5A.Text = "...."
        Me.LabelEOL5A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL6A
        '
        Me.LabelEOL6A.AutoSize = True
        Me.LabelEOL6A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL6A.Location = New System.Drawing.Point(338, 20)
        Me.LabelEOL6A.Name = "LabelEOL6A"
        Me.LabelEOL6A.Size = New System.Drawing.Size(61, 39)
        Me.LabelEOL6A.TabIndex = 15
        Me.LabelEOL6A.Text = "...."
        Me.LabelEOL6A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL2B
        '
        Me.LabelEOL2B.AutoSize = True
        Me.LabelEOL2B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL2B.Location = New System.Drawing.Point(70, 59)
        Me.LabelEOL2B.Name = "LabelEOL2B"
        Me.LabelEOL2B.Size = New System.Drawing.Size(61, 17)
        Me.LabelEOL2B.TabIndex = 27
        Me.LabelEOL2B.Text = "...."
        Me.LabelEOL2B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL7A
        '
        Me.LabelEOL7A.AutoSize = True
        Me.LabelEOL7A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL7A.Location = New System.Drawing.Point(405, 20)
        Me.LabelEOL7A.Name = "LabelEOL7A"
        Me.LabelEOL7A.Size = New System.Drawing.Size(61, 39)
        Me.LabelEOL7A.TabIndex = 14
        Me.LabelEOL7A.Text = "...."
        Me.LabelEOL7A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL8A
        '
        Me.LabelEOL8A.AutoSize = True
        Me.LabelEOL8A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL8A.Location = New System.Drawing.Point(472, 20)
        Me.LabelEOL8A.Name = "LabelEOL8A"
        Me.LabelEOL8A.Size = New System.Drawing.Size(65, 39)
        Me.LabelEOL8A.TabIndex = 16
        Me.LabelEOL8A.Text = "...."
        Me.LabelEOL8A.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelEOL7B
        '
        Me.LabelEOL7B.AutoSize = True
        Me.LabelEOL7B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LabelEOL7B.Location = New System.Drawing.Point(405, 59)
        Me.LabelEOL7B.Name = "LabelEOL7B"
        Me.LabelEOL7B.Size = New System.Drawing.Size(61, 17)
        Me.LabelEOL7B.TabIndex = 26
        Me.LabelEOL7B.Text = "...."
        Me.LabelEOL7B.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'groupLeds
        '
        Me.groupLeds.Controls.Add(Me.rbTestLedsOff)
        Me.groupLeds.Controls.Add(Me.rbTestLedsON)
        Me.groupLeds.Location = New System.Drawing.Point(727, 9)
        Me.groupLeds.Name = "groupLeds"
        Me.groupLeds.Size = New System.Drawing.Size(114, 95)
        Me.groupLeds.TabIndex = 395
        Me.groupLeds.TabStop = False
        Me.groupLeds.Text = "System Leds Test"
        '
        'rbTestLedsOff
        '
        Me.rbTestLedsOff.AutoSize = True
        Me.rbTestLedsOff.Checked = True
        Me.rbTestLedsOff.Location = New System.Drawing.Point(24, 51)
        Me.rbTestLedsOff.Name = "rbTestLedsOff"
        Me.rbTestLedsOff.Size = New System.Drawing.Size(69, 17)
        Me.rbTestLedsOff.TabIndex = 1
        Me.rbTestLedsOff.TabStop = True
        Me.rbTestLedsOff.Text = "Test OFF"
        Me.rbTestLedsOff.UseVisualStyleBackColor = True
        '
        'rbTestLedsON
        '
        Me.rbTestLedsON.AutoSize = True
        Me.rbTestLedsON.Location = New System.Drawing.Point(24, 28)
        Me.rbTestLedsON.Name = "rbTestLedsON"
        Me.rbTestLedsON.Size = New System.Drawing.Size(65, 17)
        Me.rbTestLedsON.TabIndex = 0
        Me.rbTestLedsON.Text = "Test ON"
        Me.rbTestLedsON.UseVisualStyleBackColor = True
        '
        'groupStatusOut
        '
        Me.groupStatusOut.Controls.Add(Me.PanelStatusOutControls)
        Me.groupStatusOut.Controls.Add(Me.checkStatusOutTestActive)
        Me.groupStatusOut.Location = New System.Drawing.Point(515, 9)
        Me.groupStatusOut.Name = "groupStatusOut"
        Me.groupStatusOut.Size = New System.Drawing.Size(203, 168)
        Me.groupStatusOut.TabIndex = 395
        Me.groupStatusOut.TabStop = False
        Me.groupStatusOut.Text = "Status Out Test"
        '
        'PanelStatusOutControls
        '
        Me.PanelStatusOutControls.Controls.Add(Me.Panel18)
        Me.PanelStatusOutControls.Controls.Add(Me.Panel17)
        Me.PanelStatusOutControls.Enabled = False
        Me.PanelStatusOutControls.Location = New System.Drawing.Point(30, 34)
        Me.PanelStatusOutControls.Name = "PanelStatusOutControls"
        Me.PanelStatusOutControls.Size = New System.Drawing.Size(140, 131)
        Me.PanelStatusOutControls.TabIndex = 3
        '
        'Panel18
        '
        Me.Panel18.Controls.Add(Me.rbEMGOutOff)
        Me.Panel18.Controls.Add(Me.rbEMGOutOn)
        Me.Panel18.Controls.Add(Label62)
        Me.Panel18.Location = New System.Drawing.Point(8, 2)
        Me.Panel18.Name = "Panel18"
        Me.Panel18.Size = New System.Drawing.Size(113, 59)
        Me.Panel18.TabIndex = 376
        '
        'rbEMGOutOff
        '
        Me.rbEMGOutOff.AutoSize = True
        Me.rbEMGOutOff.Checked = True
        Me.rbEMGOutOff.Location = New System.Drawing.Point(43, 40)
        Me.rbEMGOutOff.Name = "rbEMGOutOff"
        Me.rbEMGOutOff.Size = New System.Drawing.Size(45, 17)
        Me.rbEMGOutOff.TabIndex = 1
        Me.rbEMGOutOff.TabStop = True
        Me.rbEMGOutOff.Text = "OFF"
        Me.rbEMGOutOff.UseVisualStyleBackColor = True
        '
        'rbEMGOutOn
        '
        Me.rbEMGOutOn.AutoSize = True
        Me.rbEMGOutOn.Location = New System.Drawing.Point(43, 23)
        Me.rbEMGOutOn.Name = "rbEMGOutOn"
        Me.rbEMGOutOn.Size = New System.Drawing.Size(41, 17)
        Me.rbEMGOutOn.TabIndex = 0
        Me.rbEMGOutOn.Text = "ON"
        Me.rbEMGOutOn.UseVisualStyleBackColor = True
        '
        'Panel17
        '
        Me.Panel17.Controls.Add(Me.rbFLTOutOff)
        Me.Panel17.Controls.Add(Me.rbFLTOutOn)
        Me.Panel17.Controls.Add(Label60)
        Me.Panel17.Location = New System.Drawing.Point(8, 61)
        Me.Panel17.Name = "Panel17"
        Me.Panel17.Size = New System.Drawing.Size(113, 65)
        Me.Panel17.TabIndex = 375
        '
        'rbFLTOutOff
        '
        Me.rbFLTOutOff.AutoSize = True
        Me.rbFLTOutOff.Checked = True
        Me.rbFLTOutOff.Location = New System.Drawing.Point(43, 44)
        Me.rbFLTOutOff.Name = "rbFLTOutOff"
        Me.rbFLTOutOff.Size = New System.Drawing.Size(45, 17)
        Me.rbFLTOutOff.TabIndex = 1
        Me.rbFLTOutOff.TabStop = True
        Me.rbFLTOutOff.Text = "OFF"
        Me.rbFLTOutOff.UseVisualStyleBackColor = True
        '
        'rbFLTOutOn
        '
        Me.rbFLTOutOn.AutoSize = True
        Me.rbFLTOutOn.Location = New System.Drawing.Point(43, 27)
        Me.rbFLTOutOn.Name = "rbFLTOutOn"
        Me.rbFLTOutOn.Size = New System.Drawing.Size(41, 17)
        Me.rbFLTOutOn.TabIndex = 0
        Me.rbFLTOutOn.Text = "ON"
        Me.rbFLTOutOn.UseVisualStyleBackColor = True
        '
        'checkStatusOutTestActive
        '
        Me.checkStatusOutTestActive.AutoSize = True
        Me.checkStatusOutTestActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.checkStatusOutTestActive.Location = New System.Drawing.Point(18, 19)
        Me.checkStatusOutTestActive.Name = "checkStatusOutTestActive"
        Me.checkStatusOutTestActive.Size = New System.Drawing.Size(56, 17)
        Me.checkStatusOutTestActive.TabIndex = 2
        Me.checkStatusOutTestActive.Text = "Active"
        Me.checkStatusOutTestActive.UseVisualStyleBackColor = True
        '
        'GroupEPS
        '
        Me.GroupEPS.Controls.Add(Me.labelChgNO)
        Me.GroupEPS.Controls.Add(Label94)
        Me.GroupEPS.Controls.Add(Me.labelChgNC)
        Me.GroupEPS.Controls.Add(Label82)
        Me.GroupEPS.Controls.Add(Me.labelBattNO)
        Me.GroupEPS.Controls.Add(Label69)
        Me.GroupEPS.Controls.Add(Me.labelBattNC)
        Me.GroupEPS.Controls.Add(Label68)
        Me.GroupEPS.Controls.Add(Me.labelMainNO)
        Me.GroupEPS.Controls.Add(Label66)
        Me.GroupEPS.Controls.Add(Me.labelMainNC)
        Me.GroupEPS.Controls.Add(Label65)
        Me.GroupEPS.Location = New System.Drawing.Point(636, 404)
        Me.GroupEPS.Name = "GroupEPS"
        Me.GroupEPS.Size = New System.Drawing.Size(205, 215)
        Me.GroupEPS.TabIndex = 396
        Me.GroupEPS.TabStop = False
        Me.GroupEPS.Text = "EPS Inputs (Batt. charger)"
        '
        'labelChgNO
        '
        Me.labelChgNO.AutoSize = True
        Me.labelChgNO.ForeColor = System.Drawing.Color.DarkRed
        Me.labelChgNO.Location = New System.Drawing.Point(104, 168)
        Me.labelChgNO.Name = "labelChgNO"
        Me.labelChgNO.Size = New System.Drawing.Size(79, 13)
        Me.labelChgNO.TabIndex = 3
        Me.labelChgNO.Text = "<not available>"
        '
        'labelChgNC
        '
        Me.labelChgNC.AutoSize = True
        Me.labelChgNC.ForeColor = System.Drawing.Color.DarkRed
        Me.labelChgNC.Location = New System.Drawing.Point(104, 147)
        Me.labelChgNC.Name = "labelChgNC"
        Me.labelChgNC.Size = New System.Drawing.Size(79, 13)
        Me.labelChgNC.TabIndex = 3
        Me.labelChgNC.Text = "<not available>"
        '
        'labelBattNO
        '
        Me.labelBattNO.AutoSize = True
        Me.labelBattNO.ForeColor = System.Drawing.Color.DarkRed
        Me.labelBattNO.Location = New System.Drawing.Point(104, 116)
        Me.labelBattNO.Name = "labelBattNO"
        Me.labelBattNO.Size = New System.Drawing.Size(79, 13)
        Me.labelBattNO.TabIndex = 3
        Me.labelBattNO.Text = "<not available>"
        '
        'labelBattNC
        '
        Me.labelBattNC.AutoSize = True
        Me.labelBattNC.ForeColor = System.Drawing.Color.DarkRed
        Me.labelBattNC.Location = New System.Drawing.Point(104, 95)
        Me.labelBattNC.Name = "labelBattNC"
        Me.labelBattNC.Size = New System.Drawing.Size(79, 13)
        Me.labelBattNC.TabIndex = 2
        Me.labelBattNC.Text = "<not available>"
        '
        'labelMainNO
        '
        Me.labelMainNO.AutoSize = True
        Me.labelMainNO.ForeColor = System.Drawing.Color.DarkRed
        Me.labelMainNO.Location = New System.Drawing.Point(104, 64)
        Me.labelMainNO.Name = "labelMainNO"
        Me.labelMainNO.Size = New System.Drawing.Size(79, 13)
        Me.labelMainNO.TabIndex = 1
        Me.labelMainNO.Text = "<not available>"
        '
        'labelMainNC
        '
        Me.labelMainNC.AutoSize = True
        Me.labelMainNC.ForeColor = System.Drawing.Color.DarkRed
        Me.labelMainNC.Location = New System.Drawing.Point(104, 43)
        Me.labelMainNC.Name = "labelMainNC"
        Me.labelMainNC.Size = New System.Drawing.Size(79, 13)
        Me.labelMainNC.TabIndex = 0
        Me.labelMainNC.Text = "<not available>"
        '
        'groupDIPSwitch
        '
        Me.groupDIPSwitch.Controls.Add(Me.labelDIPNotAvailable)
        Me.groupDIPSwitch.Controls.Add(Me.tableDipSwitch)
        Me.groupDIPSwitch.Location = New System.Drawing.Point(727, 112)
        Me.groupDIPSwitch.Name = "groupDIPSwitch"
        Me.groupDIPSwitch.Size = New System.Drawing.Size(114, 65)
        Me.groupDIPSwitch.TabIndex = 398
        Me.groupDIPSwitch.TabStop = False
        Me.groupDIPSwitch.Text = "DIP Switch Value"
        '
        'labelDIPNotAvailable
        '
        Me.labelDIPNotAvailable.ForeColor = System.Drawing.Color.DarkRed
        Me.labelDIPNotAvailable.Location = New System.Drawing.Point(11, 26)
        Me.labelDIPNotAvailable.Name = "labelDIPNotAvailable"
        Me.labelDIPNotAvailable.Size = New System.Drawing.Size(93, 20)
        Me.labelDIPNotAvailable.TabIndex = 3
        Me.labelDIPNotAvailable.Text = "<not available>"
        Me.labelDIPNotAvailable.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelDIPNotAvailable.Visible = False
        '
        'tableDipSwitch
        '
        Me.tableDipSwitch.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tableDipSwitch.ColumnCount = 2
        Me.tableDipSwitch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableDipSwitch.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableDipSwitch.Controls.Add(Me.Label95, 0, 0)
        Me.tableDipSwitch.Controls.Add(Me.labelSW2, 1, 1)
        Me.tableDipSwitch.Controls.Add(Me.labelSW1, 0, 1)
        Me.tableDipSwitch.Controls.Add(Me.Label96, 1, 0)
        Me.tableDipSwitch.Location = New System.Drawing.Point(20, 20)
        Me.tableDipSwitch.Name = "tableDipSwitch"
        Me.tableDipSwitch.RowCount = 2
        Me.tableDipSwitch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableDipSwitch.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tableDipSwitch.Size = New System.Drawing.Size(74, 36)
        Me.tableDipSwitch.TabIndex = 2
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Location = New System.Drawing.Point(4, 1)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(28, 13)
        Me.Label95.TabIndex = 0
        Me.Label95.Text = "Sw1"
        '
        'labelSW2
        '
        Me.labelSW2.AutoSize = True
        Me.labelSW2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelSW2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSW2.Location = New System.Drawing.Point(40, 18)
        Me.labelSW2.Name = "labelSW2"
        Me.labelSW2.Size = New System.Drawing.Size(30, 17)
        Me.labelSW2.TabIndex = 1
        Me.labelSW2.Text = "0"
        Me.labelSW2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelSW1
        '
        Me.labelSW1.AutoSize = True
        Me.labelSW1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelSW1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelSW1.Location = New System.Drawing.Point(4, 18)
        Me.labelSW1.Name = "labelSW1"
        Me.labelSW1.Size = New System.Drawing.Size(29, 17)
        Me.labelSW1.TabIndex = 1
        Me.labelSW1.Text = "0"
        Me.labelSW1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label96
        '
        Me.Label96.AutoSize = True
        Me.Label96.Location = New System.Drawing.Point(40, 1)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(28, 13)
        Me.Label96.TabIndex = 0
        Me.Label96.Text = "Sw2"
        '
        'groupIsl
        '
        Me.groupIsl.Controls.Add(Me.btnClearISLManualControl)
        Me.groupIsl.Controls.Add(Me.TableLayoutPanel4)
        Me.groupIsl.Location = New System.Drawing.Point(848, 9)
        Me.groupIsl.Name = "groupIsl"
        Me.groupIsl.Size = New System.Drawing.Size(222, 388)
        Me.groupIsl.TabIndex = 399
        Me.groupIsl.TabStop = False
        Me.groupIsl.Text = "ISL"
        '
        'btnClearISLManualControl
        '
        Me.btnClearISLManualControl.BackColor = System.Drawing.Color.LightSteelBlue
        Me.btnClearISLManualControl.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnClearISLManualControl.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearISLManualControl.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.btnClearISLManualControl.ForeColor = System.Drawing.Color.Black
        Me.btnClearISLManualControl.Location = New System.Drawing.Point(49, 291)
        Me.btnClearISLManualControl.Name = "btnClearISLManualControl"
        Me.btnClearISLManualControl.Size = New System.Drawing.Size(122, 22)
        Me.btnClearISLManualControl.TabIndex = 402
        Me.btnClearISLManualControl.Text = "Clear Manual Control"
        Me.btnClearISLManualControl.UseVisualStyleBackColor = False
        Me.btnClearISLManualControl.Visible = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.ColumnCount = 5
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 40.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 35.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLManualCH8, 0, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLManualCH7, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLManualCH6, 0, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLManualCH5, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLManualCH4, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLManualCH3, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLManualCH2, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLManualCH1, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.chkSpare8, 2, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine8B, 4, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.chkSpare7, 2, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine8A, 3, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine7B, 4, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.chkSpare5, 2, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine7A, 3, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.chkSpare6, 2, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine6B, 4, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine5B, 4, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine6A, 3, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.chkSpare4, 2, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine5A, 3, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine4B, 4, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.chkSpare3, 2, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine4A, 3, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine3B, 4, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.chkSpare2, 2, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine3A, 3, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine2B, 4, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.chkSpare1, 2, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine2A, 3, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine1B, 4, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label101, 4, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.chkLine1A, 3, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.Label116, 3, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.Label115, 2, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLCh1, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLCh2, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLCh3, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLCh4, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLCh5, 1, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLCh7, 1, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLCh6, 1, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.labelISLCh8, 1, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.chkAllSpare, 2, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.LabelAll, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.chkAllA, 3, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.chkAllB, 4, 1)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(3, 30)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 10
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(204, 250)
        Me.TableLayoutPanel4.TabIndex = 401
        '
        'labelISLManualCH8
        '
        Me.labelISLManualCH8.AutoSize = True
        Me.labelISLManualCH8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLManualCH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.labelISLManualCH8.ForeColor = System.Drawing.Color.DarkRed
        Me.labelISLManualCH8.Location = New System.Drawing.Point(3, 225)
        Me.labelISLManualCH8.Name = "labelISLManualCH8"
        Me.labelISLManualCH8.Size = New System.Drawing.Size(34, 25)
        Me.labelISLManualCH8.TabIndex = 411
        Me.labelISLManualCH8.Text = "(man)"
        Me.labelISLManualCH8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelISLManualCH8.Visible = False
        '
        'labelISLManualCH7
        '
        Me.labelISLManualCH7.AutoSize = True
        Me.labelISLManualCH7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLManualCH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.labelISLManualCH7.ForeColor = System.Drawing.Color.DarkRed
        Me.labelISLManualCH7.Location = New System.Drawing.Point(3, 200)
        Me.labelISLManualCH7.Name = "labelISLManualCH7"
        Me.labelISLManualCH7.Size = New System.Drawing.Size(34, 25)
        Me.labelISLManualCH7.TabIndex = 410
        Me.labelISLManualCH7.Text = "(man)"
        Me.labelISLManualCH7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelISLManualCH7.Visible = False
        '
        'labelISLManualCH6
        '
        Me.labelISLManualCH6.AutoSize = True
        Me.labelISLManualCH6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLManualCH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.labelISLManualCH6.ForeColor = System.Drawing.Color.DarkRed
        Me.labelISLManualCH6.Location = New System.Drawing.Point(3, 175)
        Me.labelISLManualCH6.Name = "labelISLManualCH6"
        Me.labelISLManualCH6.Size = New System.Drawing.Size(34, 25)
        Me.labelISLManualCH6.TabIndex = 409
        Me.labelISLManualCH6.Text = "(man)"
        Me.labelISLManualCH6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelISLManualCH6.Visible = False
        '
        'labelISLManualCH5
        '
        Me.labelISLManualCH5.AutoSize = True
        Me.labelISLManualCH5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLManualCH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.labelISLManualCH5.ForeColor = System.Drawing.Color.DarkRed
        Me.labelISLManualCH5.Location = New System.Drawing.Point(3, 150)
        Me.labelISLManualCH5.Name = "labelISLManualCH5"
        Me.labelISLManualCH5.Size = New System.Drawing.Size(34, 25)
        Me.labelISLManualCH5.TabIndex = 408
        Me.labelISLManualCH5.Text = "(man)"
        Me.labelISLManualCH5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelISLManualCH5.Visible = False
        '
        'labelISLManualCH4
        '
        Me.labelISLManualCH4.AutoSize = True
        Me.labelISLManualCH4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLManualCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.labelISLManualCH4.ForeColor = System.Drawing.Color.DarkRed
        Me.labelISLManualCH4.Location = New System.Drawing.Point(3, 125)
        Me.labelISLManualCH4.Name = "labelISLManualCH4"
        Me.labelISLManualCH4.Size = New System.Drawing.Size(34, 25)
        Me.labelISLManualCH4.TabIndex = 407
        Me.labelISLManualCH4.Text = "(man)"
        Me.labelISLManualCH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelISLManualCH4.Visible = False
        '
        'labelISLManualCH3
        '
        Me.labelISLManualCH3.AutoSize = True
        Me.labelISLManualCH3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLManualCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.labelISLManualCH3.ForeColor = System.Drawing.Color.DarkRed
        Me.labelISLManualCH3.Location = New System.Drawing.Point(3, 100)
        Me.labelISLManualCH3.Name = "labelISLManualCH3"
        Me.labelISLManualCH3.Size = New System.Drawing.Size(34, 25)
        Me.labelISLManualCH3.TabIndex = 406
        Me.labelISLManualCH3.Text = "(man)"
        Me.labelISLManualCH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelISLManualCH3.Visible = False
        '
        'labelISLManualCH2
        '
        Me.labelISLManualCH2.AutoSize = True
        Me.labelISLManualCH2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLManualCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.labelISLManualCH2.ForeColor = System.Drawing.Color.DarkRed
        Me.labelISLManualCH2.Location = New System.Drawing.Point(3, 75)
        Me.labelISLManualCH2.Name = "labelISLManualCH2"
        Me.labelISLManualCH2.Size = New System.Drawing.Size(34, 25)
        Me.labelISLManualCH2.TabIndex = 405
        Me.labelISLManualCH2.Text = "(man)"
        Me.labelISLManualCH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelISLManualCH2.Visible = False
        '
        'labelISLManualCH1
        '
        Me.labelISLManualCH1.AutoSize = True
        Me.labelISLManualCH1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.labelISLManualCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.labelISLManualCH1.ForeColor = System.Drawing.Color.DarkRed
        Me.labelISLManualCH1.Location = New System.Drawing.Point(3, 50)
        Me.labelISLManualCH1.Name = "labelISLManualCH1"
        Me.labelISLManualCH1.Size = New System.Drawing.Size(34, 25)
        Me.labelISLManualCH1.TabIndex = 402
        Me.labelISLManualCH1.Text = "(man)"
        Me.labelISLManualCH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelISLManualCH1.Visible = False
        '
        'chkSpare8
        '
        Me.chkSpare8.AutoSize = True
        Me.chkSpare8.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSpare8.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSpare8.Location = New System.Drawing.Point(78, 228)
        Me.chkSpare8.Name = "chkSpare8"
        Me.chkSpare8.Size = New System.Drawing.Size(37, 19)
        Me.chkSpare8.TabIndex = 2
        Me.chkSpare8.Text = "  "
        Me.chkSpare8.UseVisualStyleBackColor = True
        '
        'chkLine8B
        '
        Me.chkLine8B.AutoSize = True
        Me.chkLine8B.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine8B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine8B.Location = New System.Drawing.Point(164, 228)
        Me.chkLine8B.Name = "chkLine8B"
        Me.chkLine8B.Size = New System.Drawing.Size(37, 19)
        Me.chkLine8B.TabIndex = 1
        Me.chkLine8B.Text = "  "
        Me.chkLine8B.UseVisualStyleBackColor = True
        '
        'chkSpare7
        '
        Me.chkSpare7.AutoSize = True
        Me.chkSpare7.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSpare7.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSpare7.Location = New System.Drawing.Point(78, 203)
        Me.chkSpare7.Name = "chkSpare7"
        Me.chkSpare7.Size = New System.Drawing.Size(37, 19)
        Me.chkSpare7.TabIndex = 2
        Me.chkSpare7.Text = "  "
        Me.chkSpare7.UseVisualStyleBackColor = True
        '
        'chkLine8A
        '
        Me.chkLine8A.AutoSize = True
        Me.chkLine8A.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine8A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine8A.Location = New System.Drawing.Point(121, 228)
        Me.chkLine8A.Name = "chkLine8A"
        Me.chkLine8A.Size = New System.Drawing.Size(37, 19)
        Me.chkLine8A.TabIndex = 0
        Me.chkLine8A.Text = "  "
        Me.chkLine8A.UseVisualStyleBackColor = True
        '
        'chkLine7B
        '
        Me.chkLine7B.AutoSize = True
        Me.chkLine7B.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine7B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine7B.Location = New System.Drawing.Point(164, 203)
        Me.chkLine7B.Name = "chkLine7B"
        Me.chkLine7B.Size = New System.Drawing.Size(37, 19)
        Me.chkLine7B.TabIndex = 1
        Me.chkLine7B.Text = "  "
        Me.chkLine7B.UseVisualStyleBackColor = True
        '
        'chkSpare5
        '
        Me.chkSpare5.AutoSize = True
        Me.chkSpare5.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSpare5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSpare5.Location = New System.Drawing.Point(78, 153)
        Me.chkSpare5.Name = "chkSpare5"
        Me.chkSpare5.Size = New System.Drawing.Size(37, 19)
        Me.chkSpare5.TabIndex = 2
        Me.chkSpare5.Text = "  "
        Me.chkSpare5.UseVisualStyleBackColor = True
        '
        'chkLine7A
        '
        Me.chkLine7A.AutoSize = True
        Me.chkLine7A.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine7A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine7A.Location = New System.Drawing.Point(121, 203)
        Me.chkLine7A.Name = "chkLine7A"
        Me.chkLine7A.Size = New System.Drawing.Size(37, 19)
        Me.chkLine7A.TabIndex = 0
        Me.chkLine7A.Text = "  "
        Me.chkLine7A.UseVisualStyleBackColor = True
        '
        'chkSpare6
        '
        Me.chkSpare6.AutoSize = True
        Me.chkSpare6.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSpare6.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSpare6.Location = New System.Drawing.Point(78, 178)
        Me.chkSpare6.Name = "chkSpare6"
        Me.chkSpare6.Size = New System.Drawing.Size(37, 19)
        Me.chkSpare6.TabIndex = 2
        Me.chkSpare6.Text = "  "
        Me.chkSpare6.UseVisualStyleBackColor = True
        '
        'chkLine6B
        '
        Me.chkLine6B.AutoSize = True
        Me.chkLine6B.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine6B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine6B.Location = New System.Drawing.Point(164, 178)
        Me.chkLine6B.Name = "chkLine6B"
        Me.chkLine6B.Size = New System.Drawing.Size(37, 19)
        Me.chkLine6B.TabIndex = 1
        Me.chkLine6B.Text = "  "
        Me.chkLine6B.UseVisualStyleBackColor = True
        '
        'chkLine5B
        '
        Me.chkLine5B.AutoSize = True
        Me.chkLine5B.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine5B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine5B.Location = New System.Drawing.Point(164, 153)
        Me.chkLine5B.Name = "chkLine5B"
        Me.chkLine5B.Size = New System.Drawing.Size(37, 19)
        Me.chkLine5B.TabIndex = 1
        Me.chkLine5B.Text = "  "
        Me.chkLine5B.UseVisualStyleBackColor = True
        '
        'chkLine6A
        '
        Me.chkLine6A.AutoSize = True
        Me.chkLine6A.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine6A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine6A.Location = New System.Drawing.Point(121, 178)
        Me.chkLine6A.Name = "chkLine6A"
        Me.chkLine6A.Size = New System.Drawing.Size(37, 19)
        Me.chkLine6A.TabIndex = 0
        Me.chkLine6A.Text = "  "
        Me.chkLine6A.UseVisualStyleBackColor = True
        '
        'chkSpare4
        '
        Me.chkSpare4.AutoSize = True
        Me.chkSpare4.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSpare4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSpare4.Location = New System.Drawing.Point(78, 128)
        Me.chkSpare4.Name = "chkSpare4"
        Me.chkSpare4.Size = New System.Drawing.Size(37, 19)
        Me.chkSpare4.TabIndex = 2
        Me.chkSpare4.Text = "  "
        Me.chkSpare4.UseVisualStyleBackColor = True
        '
        'chkLine5A
        '
        Me.chkLine5A.AutoSize = True
        Me.chkLine5A.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine5A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine5A.Location = New System.Drawing.Point(121, 153)
        Me.chkLine5A.Name = "chkLine5A"
        Me.chkLine5A.Size = New System.Drawing.Size(37, 19)
        Me.chkLine5A.TabIndex = 0
        Me.chkLine5A.Text = "  "
        Me.chkLine5A.UseVisualStyleBackColor = True
        '
        'chkLine4B
        '
        Me.chkLine4B.AutoSize = True
        Me.chkLine4B.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine4B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine4B.Location = New System.Drawing.Point(164, 128)
        Me.chkLine4B.Name = "chkLine4B"
        Me.chkLine4B.Size = New System.Drawing.Size(37, 19)
        Me.chkLine4B.TabIndex = 1
        Me.chkLine4B.Text = "  "
        Me.chkLine4B.UseVisualStyleBackColor = True
        '
        'chkSpare3
        '
        Me.chkSpare3.AutoSize = True
        Me.chkSpare3.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSpare3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSpare3.Location = New System.Drawing.Point(78, 103)
        Me.chkSpare3.Name = "chkSpare3"
        Me.chkSpare3.Size = New System.Drawing.Size(37, 19)
        Me.chkSpare3.TabIndex = 2
        Me.chkSpare3.Text = "  "
        Me.chkSpare3.UseVisualStyleBackColor = True
        '
        'chkLine4A
        '
        Me.chkLine4A.AutoSize = True
        Me.chkLine4A.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine4A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine4A.Location = New System.Drawing.Point(121, 128)
        Me.chkLine4A.Name = "chkLine4A"
        Me.chkLine4A.Size = New System.Drawing.Size(37, 19)
        Me.chkLine4A.TabIndex = 0
        Me.chkLine4A.Text = "  "
        Me.chkLine4A.UseVisualStyleBackColor = True
        '
        'chkLine3B
        '
        Me.chkLine3B.AutoSize = True
        Me.chkLine3B.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine3B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine3B.Location = New System.Drawing.Point(164, 103)
        Me.chkLine3B.Name = "chkLine3B"
        Me.chkLine3B.Size = New System.Drawing.Size(37, 19)
        Me.chkLine3B.TabIndex = 1
        Me.chkLine3B.Text = "  "
        Me.chkLine3B.UseVisualStyleBackColor = True
        '
        'chkSpare2
        '
        Me.chkSpare2.AutoSize = True
        Me.chkSpare2.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSpare2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSpare2.Location = New System.Drawing.Point(78, 78)
        Me.chkSpare2.Name = "chkSpare2"
        Me.chkSpare2.Size = New System.Drawing.Size(37, 19)
        Me.chkSpare2.TabIndex = 2
        Me.chkSpare2.Text = "  "
        Me.chkSpare2.UseVisualStyleBackColor = True
        '
        'chkLine3A
        '
        Me.chkLine3A.AutoSize = True
        Me.chkLine3A.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine3A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine3A.Location = New System.Drawing.Point(121, 103)
        Me.chkLine3A.Name = "chkLine3A"
        Me.chkLine3A.Size = New System.Drawing.Size(37, 19)
        Me.chkLine3A.TabIndex = 0
        Me.chkLine3A.Text = "  "
        Me.chkLine3A.UseVisualStyleBackColor = True
        '
        'chkLine2B
        '
        Me.chkLine2B.AutoSize = True
        Me.chkLine2B.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine2B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine2B.Location = New System.Drawing.Point(164, 78)
        Me.chkLine2B.Name = "chkLine2B"
        Me.chkLine2B.Size = New System.Drawing.Size(37, 19)
        Me.chkLine2B.TabIndex = 1
        Me.chkLine2B.Text = "  "
        Me.chkLine2B.UseVisualStyleBackColor = True
        '
        'chkSpare1
        '
        Me.chkSpare1.AutoSize = True
        Me.chkSpare1.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkSpare1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkSpare1.Location = New System.Drawing.Point(78, 53)
        Me.chkSpare1.Name = "chkSpare1"
        Me.chkSpare1.Size = New System.Drawing.Size(37, 19)
        Me.chkSpare1.TabIndex = 2
        Me.chkSpare1.Text = "  "
        Me.chkSpare1.UseVisualStyleBackColor = True
        '
        'chkLine2A
        '
        Me.chkLine2A.AutoSize = True
        Me.chkLine2A.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine2A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine2A.Location = New System.Drawing.Point(121, 78)
        Me.chkLine2A.Name = "chkLine2A"
        Me.chkLine2A.Size = New System.Drawing.Size(37, 19)
        Me.chkLine2A.TabIndex = 0
        Me.chkLine2A.Text = "  "
        Me.chkLine2A.UseVisualStyleBackColor = True
        '
        'chkLine1B
        '
        Me.chkLine1B.AutoSize = True
        Me.chkLine1B.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine1B.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine1B.Location = New System.Drawing.Point(164, 53)
        Me.chkLine1B.Name = "chkLine1B"
        Me.chkLine1B.Size = New System.Drawing.Size(37, 19)
        Me.chkLine1B.TabIndex = 1
        Me.chkLine1B.Text = "  "
        Me.chkLine1B.UseVisualStyleBackColor = True
        '
        'Label101
        '
        Me.Label101.AutoSize = True
        Me.Label101.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label101.Location = New System.Drawing.Point(164, 0)
        Me.Label101.Name = "Label101"
        Me.Label101.Size = New System.Drawing.Size(37, 25)
        Me.Label101.TabIndex = 5
        Me.Label101.Text = "Line B"
        Me.Label101.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkLine1A
        '
        Me.chkLine1A.AutoSize = True
        Me.chkLine1A.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkLine1A.Dock = System.Windows.Forms.DockStyle.Fill
        Me.chkLine1A.Location = New System.Drawing.Point(121, 53)
        Me.chkLine1A.Name = "chkLine1A"
        Me.chkLine1A.Size = New System.Drawing.Size(37, 19)
        Me.chkLine1A.TabIndex = 0
        Me.chkLine1A.Text = "  "
        Me.chkLine1A.UseVisualStyleBackColor = True
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label116.Location = New System.Drawing.Point(121, 0)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(37, 25)
        Me.Label116.TabIndex = 3
        Me.Label116.Text = "Line A"
        Me.Label116.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label115
        '
        Me.Label115.AutoSize = True
        Me.Label115.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label115.Location = New System.Drawing.Point(78, 0)
        Me.Label115.Name = "Label115"
        Me.Label115.Size = New System.Drawing.Size(37, 25)
        Me.Label115.TabIndex = 2
        Me.Label115.Text = "Spare"
        Me.Label115.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkAllSpare
        '
        Me.chkAllSpare.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkAllSpare.AutoSize = True
        Me.chkAllSpare.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAllSpare.Location = New System.Drawing.Point(89, 30)
        Me.chkAllSpare.Name = "chkAllSpare"
        Me.chkAllSpare.Size = New System.Drawing.Size(15, 14)
        Me.chkAllSpare.TabIndex = 412
        Me.chkAllSpare.UseVisualStyleBackColor = True
        '
        'LabelAll
        '
        Me.LabelAll.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.LabelAll.AutoSize = True
        Me.LabelAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelAll.Location = New System.Drawing.Point(43, 31)
        Me.LabelAll.Name = "LabelAll"
        Me.LabelAll.Size = New System.Drawing.Size(29, 13)
        Me.LabelAll.TabIndex = 413
        Me.LabelAll.Text = "ALL"
        Me.LabelAll.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chkAllA
        '
        Me.chkAllA.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkAllA.AutoSize = True
        Me.chkAllA.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAllA.Location = New System.Drawing.Point(132, 30)
        Me.chkAllA.Name = "chkAllA"
        Me.chkAllA.Size = New System.Drawing.Size(15, 14)
        Me.chkAllA.TabIndex = 412
        Me.chkAllA.UseVisualStyleBackColor = True
        '
        'chkAllB
        '
        Me.chkAllB.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkAllB.AutoSize = True
        Me.chkAllB.CheckAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAllB.Location = New System.Drawing.Point(175, 30)
        Me.chkAllB.Name = "chkAllB"
        Me.chkAllB.Size = New System.Drawing.Size(15, 14)
        Me.chkAllB.TabIndex = 412
        Me.chkAllB.UseVisualStyleBackColor = True
        '
        'formGPIO
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1077, 631)
        Me.Controls.Add(Me.groupIsl)
        Me.Controls.Add(Me.groupDIPSwitch)
        Me.Controls.Add(Me.GroupEPS)
        Me.Controls.Add(Me.groupStatusOut)
        Me.Controls.Add(Me.groupLeds)
        Me.Controls.Add(Me.GroupEOL)
        Me.Controls.Add(Me.GroupCIE)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.groupOverride)
        Me.Controls.Add(Me.GroupBoxGPIO)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1093, 670)
        Me.Name = "formGPIO"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "GPIO Status and Config"
        Me.GroupBoxGPIO.ResumeLayout(False)
        Me.GroupBoxGPIO.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel14.PerformLayout()
        Me.Panel13.ResumeLayout(False)
        Me.Panel13.PerformLayout()
        Me.Panel12.ResumeLayout(False)
        Me.Panel12.PerformLayout()
        Me.Panel11.ResumeLayout(False)
        Me.Panel11.PerformLayout()
        Me.Panel10.ResumeLayout(False)
        Me.Panel10.PerformLayout()
        Me.Panel9.ResumeLayout(False)
        Me.Panel9.PerformLayout()
        Me.Panel8.ResumeLayout(False)
        Me.Panel8.PerformLayout()
        Me.Panel7.ResumeLayout(False)
        Me.Panel7.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel16.ResumeLayout(False)
        Me.Panel16.PerformLayout()
        Me.Panel15.ResumeLayout(False)
        Me.Panel15.PerformLayout()
        Me.groupOverride.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.panelTestOv5to8.ResumeLayout(False)
        CType(Me.numOv4Zone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOv3Zone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOv2Zone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOv1Zone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelOv5to8.ResumeLayout(False)
        CType(Me.numOv8Zone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOv7Zone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOv6Zone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numOv5Zone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupCIE.ResumeLayout(False)
        Me.GroupCIE.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.GroupEOL.ResumeLayout(False)
        Me.GroupEOL.PerformLayout()
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        Me.groupLeds.ResumeLayout(False)
        Me.groupLeds.PerformLayout()
        Me.groupStatusOut.ResumeLayout(False)
        Me.groupStatusOut.PerformLayout()
        Me.PanelStatusOutControls.ResumeLayout(False)
        Me.Panel18.ResumeLayout(False)
        Me.Panel18.PerformLayout()
        Me.Panel17.ResumeLayout(False)
        Me.Panel17.PerformLayout()
        Me.GroupEPS.ResumeLayout(False)
        Me.GroupEPS.PerformLayout()
        Me.groupDIPSwitch.ResumeLayout(False)
        Me.tableDipSwitch.ResumeLayout(False)
        Me.tableDipSwitch.PerformLayout()
        Me.groupIsl.ResumeLayout(False)
        Me.groupIsl.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

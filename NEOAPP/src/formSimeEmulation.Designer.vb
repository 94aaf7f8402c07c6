Partial Class formSimeEmulation
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container
        Dim Label2 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label34 As System.Windows.Forms.Label
        Dim Label63 As System.Windows.Forms.Label
        Dim Label35 As System.Windows.Forms.Label
        Dim Label36 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label37 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label38 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label39 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label40 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label42 As System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim Label29 As System.Windows.Forms.Label
        Dim Label30 As System.Windows.Forms.Label
        Dim Label31 As System.Windows.Forms.Label
        Dim Label32 As System.Windows.Forms.Label
        Dim Label33 As System.Windows.Forms.Label
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formSimeEmulation))
        Me.labelBundle = New System.Windows.Forms.Label
        Me.btnBack = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.groupSimeSourceConfig = New System.Windows.Forms.GroupBox
        Me.ComboBoxPrio = New System.Windows.Forms.ComboBox
        Me.numSourceChannel = New System.Windows.Forms.NumericUpDown
        Me.numSimeId = New System.Windows.Forms.NumericUpDown
        Me.numSourceBundle = New System.Windows.Forms.NumericUpDown
        Me.checkPermanent = New System.Windows.Forms.CheckBox
        Me.groupZoneActions = New System.Windows.Forms.GroupBox
        Me.chkUseMultiRoute = New System.Windows.Forms.CheckBox
        Me.btn1dBUp = New System.Windows.Forms.Button
        Me.btn1dBDown = New System.Windows.Forms.Button
        Me.btnUnroute = New System.Windows.Forms.Button
        Me.btnRouteNeoSource = New System.Windows.Forms.Button
        Me.btnRouteSimeSource = New System.Windows.Forms.Button
        Me.numNeoSource = New System.Windows.Forms.NumericUpDown
        Me.dgZones = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colZoneVum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContextMenuStripFlexDevices = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.LabelEMG = New System.Windows.Forms.Label
        Me.LabelFLT = New System.Windows.Forms.Label
        Me.LabelLINK = New System.Windows.Forms.Label
        Me.LabelDIS = New System.Windows.Forms.Label
        Me.textEvents = New System.Windows.Forms.TextBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.LabelOnDate = New System.Windows.Forms.Label
        Me.dgSources = New System.Windows.Forms.DataGridView
        Me.colSourceId = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSourceVol = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSourceMute = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colSourceVum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.btnAllGpioHigh = New System.Windows.Forms.Button
        Me.btnAllGpioOutputs = New System.Windows.Forms.Button
        Me.btnAllGpioLow = New System.Windows.Forms.Button
        Me.btnAllGpioInputs = New System.Windows.Forms.Button
        Me.labelRead5 = New System.Windows.Forms.Label
        Me.labelRead4 = New System.Windows.Forms.Label
        Me.labelRead6 = New System.Windows.Forms.Label
        Me.labelRead3 = New System.Windows.Forms.Label
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Panel14 = New System.Windows.Forms.Panel
        Me.labelVal9 = New System.Windows.Forms.Label
        Me.labelDir9 = New System.Windows.Forms.Label
        Me.Label83 = New System.Windows.Forms.Label
        Me.Panel13 = New System.Windows.Forms.Panel
        Me.labelVal12 = New System.Windows.Forms.Label
        Me.labelDir12 = New System.Windows.Forms.Label
        Me.Label80 = New System.Windows.Forms.Label
        Me.Panel12 = New System.Windows.Forms.Panel
        Me.labelVal11 = New System.Windows.Forms.Label
        Me.labelDir11 = New System.Windows.Forms.Label
        Me.Label77 = New System.Windows.Forms.Label
        Me.Panel11 = New System.Windows.Forms.Panel
        Me.labelVal10 = New System.Windows.Forms.Label
        Me.labelDir10 = New System.Windows.Forms.Label
        Me.Label74 = New System.Windows.Forms.Label
        Me.Panel10 = New System.Windows.Forms.Panel
        Me.labelVal13 = New System.Windows.Forms.Label
        Me.labelDir13 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Panel9 = New System.Windows.Forms.Panel
        Me.labelVal16 = New System.Windows.Forms.Label
        Me.labelDir16 = New System.Windows.Forms.Label
        Me.Label67 = New System.Windows.Forms.Label
        Me.Panel8 = New System.Windows.Forms.Panel
        Me.labelVal15 = New System.Windows.Forms.Label
        Me.labelDir15 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Panel7 = New System.Windows.Forms.Panel
        Me.labelVal14 = New System.Windows.Forms.Label
        Me.labelDir14 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Panel6 = New System.Windows.Forms.Panel
        Me.labelVal2 = New System.Windows.Forms.Label
        Me.labelDir2 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Panel5 = New System.Windows.Forms.Panel
        Me.labelVal3 = New System.Windows.Forms.Label
        Me.labelDir3 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Panel4 = New System.Windows.Forms.Panel
        Me.labelVal4 = New System.Windows.Forms.Label
        Me.labelDir4 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.labelVal1 = New System.Windows.Forms.Label
        Me.labelDir1 = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.labelVal5 = New System.Windows.Forms.Label
        Me.labelDir5 = New System.Windows.Forms.Label
        Me.Label44 = New System.Windows.Forms.Label
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.labelVal6 = New System.Windows.Forms.Label
        Me.labelDir6 = New System.Windows.Forms.Label
        Me.Label41 = New System.Windows.Forms.Label
        Me.Panel16 = New System.Windows.Forms.Panel
        Me.labelVal8 = New System.Windows.Forms.Label
        Me.labelDir8 = New System.Windows.Forms.Label
        Me.Label89 = New System.Windows.Forms.Label
        Me.Panel15 = New System.Windows.Forms.Panel
        Me.labelVal7 = New System.Windows.Forms.Label
        Me.labelDir7 = New System.Windows.Forms.Label
        Me.Label86 = New System.Windows.Forms.Label
        Me.labelRead7 = New System.Windows.Forms.Label
        Me.labelRead2 = New System.Windows.Forms.Label
        Me.labelRead9 = New System.Windows.Forms.Label
        Me.labelRead1 = New System.Windows.Forms.Label
        Me.labelRead10 = New System.Windows.Forms.Label
        Me.labelRead11 = New System.Windows.Forms.Label
        Me.labelRead12 = New System.Windows.Forms.Label
        Me.labelRead13 = New System.Windows.Forms.Label
        Me.labelRead14 = New System.Windows.Forms.Label
        Me.labelRead8 = New System.Windows.Forms.Label
        Me.labelRead15 = New System.Windows.Forms.Label
        Me.labelRead16 = New System.Windows.Forms.Label
        Me.btnUnrouteAll = New System.Windows.Forms.Button
        Label2 = New System.Windows.Forms.Label
        Label4 = New System.Windows.Forms.Label
        Label3 = New System.Windows.Forms.Label
        Label5 = New System.Windows.Forms.Label
        Label34 = New System.Windows.Forms.Label
        Label63 = New System.Windows.Forms.Label
        Label35 = New System.Windows.Forms.Label
        Label36 = New System.Windows.Forms.Label
        Label24 = New System.Windows.Forms.Label
        Label37 = New System.Windows.Forms.Label
        Label25 = New System.Windows.Forms.Label
        Label38 = New System.Windows.Forms.Label
        Label23 = New System.Windows.Forms.Label
        Label39 = New System.Windows.Forms.Label
        Label22 = New System.Windows.Forms.Label
        Label40 = New System.Windows.Forms.Label
        Label21 = New System.Windows.Forms.Label
        Label42 = New System.Windows.Forms.Label
        Label26 = New System.Windows.Forms.Label
        Label27 = New System.Windows.Forms.Label
        Label28 = New System.Windows.Forms.Label
        Label29 = New System.Windows.Forms.Label
        Label30 = New System.Windows.Forms.Label
        Label31 = New System.Windows.Forms.Label
        Label32 = New System.Windows.Forms.Label
        Label33 = New System.Windows.Forms.Label
        Me.groupSimeSourceConfig.SuspendLayout()
        CType(Me.numSourceChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSimeId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSourceBundle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.groupZoneActions.SuspendLayout()
        CType(Me.numNeoSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgZones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripFlexDevices.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgSources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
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
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(23, 141)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(62, 13)
        Label2.TabIndex = 6
        Label2.Text = "Source Prio"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(31, 22)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(76, 13)
        Label4.TabIndex = 6
        Label4.Text = "SIME Identifier"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(24, 74)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(83, 13)
        Label3.TabIndex = 6
        Label3.Text = "Source Channel"
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(17, 159)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(96, 13)
        Label5.TabIndex = 6
        Label5.Text = "NEO Local Source"
        '
        'Label34
        '
        Label34.Location = New System.Drawing.Point(30, 93)
        Label34.Margin = New System.Windows.Forms.Padding(0)
        Label34.Name = "Label34"
        Label34.Size = New System.Drawing.Size(24, 18)
        Label34.TabIndex = 366
        Label34.Text = "9"
        Label34.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label63
        '
        Label63.AutoSize = True
        Label63.Location = New System.Drawing.Point(30, 9)
        Label63.Margin = New System.Windows.Forms.Padding(0)
        Label63.Name = "Label63"
        Label63.Size = New System.Drawing.Size(74, 13)
        Label63.TabIndex = 374
        Label63.Text = "Current Status"
        Label63.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label35
        '
        Label35.Location = New System.Drawing.Point(55, 93)
        Label35.Margin = New System.Windows.Forms.Padding(0)
        Label35.Name = "Label35"
        Label35.Size = New System.Drawing.Size(24, 18)
        Label35.TabIndex = 367
        Label35.Text = "10"
        Label35.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label36
        '
        Label36.Location = New System.Drawing.Point(80, 93)
        Label36.Margin = New System.Windows.Forms.Padding(0)
        Label36.Name = "Label36"
        Label36.Size = New System.Drawing.Size(24, 18)
        Label36.TabIndex = 368
        Label36.Text = "11"
        Label36.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Location = New System.Drawing.Point(31, 270)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(81, 13)
        Label24.TabIndex = 399
        Label24.Text = "Output Value ->"
        '
        'Label37
        '
        Label37.Location = New System.Drawing.Point(105, 93)
        Label37.Margin = New System.Windows.Forms.Padding(0)
        Label37.Name = "Label37"
        Label37.Size = New System.Drawing.Size(24, 18)
        Label37.TabIndex = 369
        Label37.Text = "12"
        Label37.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Location = New System.Drawing.Point(31, 249)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(79, 13)
        Label25.TabIndex = 398
        Label25.Text = "Pin Direction ->"
        '
        'Label38
        '
        Label38.Location = New System.Drawing.Point(130, 93)
        Label38.Margin = New System.Windows.Forms.Padding(0)
        Label38.Name = "Label38"
        Label38.Size = New System.Drawing.Size(24, 18)
        Label38.TabIndex = 370
        Label38.Text = "13"
        Label38.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Location = New System.Drawing.Point(31, 198)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(81, 13)
        Label23.TabIndex = 397
        Label23.Text = "Output Value ->"
        '
        'Label39
        '
        Label39.Location = New System.Drawing.Point(155, 93)
        Label39.Margin = New System.Windows.Forms.Padding(0)
        Label39.Name = "Label39"
        Label39.Size = New System.Drawing.Size(24, 18)
        Label39.TabIndex = 371
        Label39.Text = "14"
        Label39.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Location = New System.Drawing.Point(31, 177)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(79, 13)
        Label22.TabIndex = 396
        Label22.Text = "Pin Direction ->"
        '
        'Label40
        '
        Label40.Location = New System.Drawing.Point(180, 93)
        Label40.Margin = New System.Windows.Forms.Padding(0)
        Label40.Name = "Label40"
        Label40.Size = New System.Drawing.Size(24, 18)
        Label40.TabIndex = 372
        Label40.Text = "15"
        Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label40.Visible = False
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Location = New System.Drawing.Point(31, 135)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(279, 13)
        Label21.TabIndex = 395
        Label21.Text = "Port Control (click on each value to change configuration)"
        '
        'Label42
        '
        Label42.Location = New System.Drawing.Point(205, 93)
        Label42.Margin = New System.Windows.Forms.Padding(0)
        Label42.Name = "Label42"
        Label42.Size = New System.Drawing.Size(24, 18)
        Label42.TabIndex = 373
        Label42.Text = "16"
        Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Label42.Visible = False
        '
        'Label26
        '
        Label26.Location = New System.Drawing.Point(30, 29)
        Label26.Margin = New System.Windows.Forms.Padding(0)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(24, 18)
        Label26.TabIndex = 358
        Label26.Text = "1"
        Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Label27.Location = New System.Drawing.Point(55, 29)
        Label27.Margin = New System.Windows.Forms.Padding(0)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(24, 18)
        Label27.TabIndex = 359
        Label27.Text = "2"
        Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label28
        '
        Label28.Location = New System.Drawing.Point(80, 29)
        Label28.Margin = New System.Windows.Forms.Padding(0)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(24, 18)
        Label28.TabIndex = 360
        Label28.Text = "3"
        Label28.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label29
        '
        Label29.Location = New System.Drawing.Point(105, 29)
        Label29.Margin = New System.Windows.Forms.Padding(0)
        Label29.Name = "Label29"
        Label29.Size = New System.Drawing.Size(24, 18)
        Label29.TabIndex = 361
        Label29.Text = "4"
        Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label30
        '
        Label30.Location = New System.Drawing.Point(130, 29)
        Label30.Margin = New System.Windows.Forms.Padding(0)
        Label30.Name = "Label30"
        Label30.Size = New System.Drawing.Size(24, 18)
        Label30.TabIndex = 362
        Label30.Text = "5"
        Label30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Label31.Location = New System.Drawing.Point(155, 29)
        Label31.Margin = New System.Windows.Forms.Padding(0)
        Label31.Name = "Label31"
        Label31.Size = New System.Drawing.Size(24, 18)
        Label31.TabIndex = 363
        Label31.Text = "6"
        Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label32
        '
        Label32.Location = New System.Drawing.Point(180, 29)
        Label32.Margin = New System.Windows.Forms.Padding(0)
        Label32.Name = "Label32"
        Label32.Size = New System.Drawing.Size(24, 18)
        Label32.TabIndex = 364
        Label32.Text = "7"
        Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label33
        '
        Label33.Location = New System.Drawing.Point(205, 29)
        Label33.Margin = New System.Windows.Forms.Padding(0)
        Label33.Name = "Label33"
        Label33.Size = New System.Drawing.Size(24, 18)
        Label33.TabIndex = 365
        Label33.Text = "8"
        Label33.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelBundle
        '
        Me.labelBundle.Location = New System.Drawing.Point(30, 48)
        Me.labelBundle.Name = "labelBundle"
        Me.labelBundle.Size = New System.Drawing.Size(77, 13)
        Me.labelBundle.TabIndex = 6
        Me.labelBundle.Text = "Source Bundle"
        Me.labelBundle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(790, 607)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 28
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'groupSimeSourceConfig
        '
        Me.groupSimeSourceConfig.Controls.Add(Me.ComboBoxPrio)
        Me.groupSimeSourceConfig.Controls.Add(Label2)
        Me.groupSimeSourceConfig.Controls.Add(Label4)
        Me.groupSimeSourceConfig.Controls.Add(Label3)
        Me.groupSimeSourceConfig.Controls.Add(Me.labelBundle)
        Me.groupSimeSourceConfig.Controls.Add(Me.numSourceChannel)
        Me.groupSimeSourceConfig.Controls.Add(Me.numSimeId)
        Me.groupSimeSourceConfig.Controls.Add(Me.numSourceBundle)
        Me.groupSimeSourceConfig.Controls.Add(Me.checkPermanent)
        Me.groupSimeSourceConfig.Location = New System.Drawing.Point(16, 422)
        Me.groupSimeSourceConfig.Name = "groupSimeSourceConfig"
        Me.groupSimeSourceConfig.Size = New System.Drawing.Size(204, 212)
        Me.groupSimeSourceConfig.TabIndex = 31
        Me.groupSimeSourceConfig.TabStop = False
        Me.groupSimeSourceConfig.Text = "Sime Source Configuration"
        '
        'ComboBoxPrio
        '
        Me.ComboBoxPrio.FormattingEnabled = True
        Me.ComboBoxPrio.Items.AddRange(New Object() {"Zero", "PA", "PA+", "MSG", "MSG+", "ACSI", "ACSI+", "PTT", "PTT+"})
        Me.ComboBoxPrio.Location = New System.Drawing.Point(26, 156)
        Me.ComboBoxPrio.Name = "ComboBoxPrio"
        Me.ComboBoxPrio.Size = New System.Drawing.Size(89, 21)
        Me.ComboBoxPrio.TabIndex = 7
        '
        'numSourceChannel
        '
        Me.numSourceChannel.Location = New System.Drawing.Point(110, 72)
        Me.numSourceChannel.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numSourceChannel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSourceChannel.Name = "numSourceChannel"
        Me.numSourceChannel.Size = New System.Drawing.Size(71, 20)
        Me.numSourceChannel.TabIndex = 4
        Me.numSourceChannel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numSourceChannel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numSimeId
        '
        Me.numSimeId.Location = New System.Drawing.Point(110, 20)
        Me.numSimeId.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numSimeId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSimeId.Name = "numSimeId"
        Me.numSimeId.Size = New System.Drawing.Size(71, 20)
        Me.numSimeId.TabIndex = 3
        Me.numSimeId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numSimeId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numSourceBundle
        '
        Me.numSourceBundle.Location = New System.Drawing.Point(110, 46)
        Me.numSourceBundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numSourceBundle.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSourceBundle.Name = "numSourceBundle"
        Me.numSourceBundle.Size = New System.Drawing.Size(71, 20)
        Me.numSourceBundle.TabIndex = 3
        Me.numSourceBundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numSourceBundle.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'checkPermanent
        '
        Me.checkPermanent.AutoSize = True
        Me.checkPermanent.Location = New System.Drawing.Point(26, 106)
        Me.checkPermanent.Name = "checkPermanent"
        Me.checkPermanent.Size = New System.Drawing.Size(114, 17)
        Me.checkPermanent.TabIndex = 1
        Me.checkPermanent.Text = "Permanent Source"
        Me.checkPermanent.UseVisualStyleBackColor = True
        '
        'groupZoneActions
        '
        Me.groupZoneActions.Controls.Add(Me.chkUseMultiRoute)
        Me.groupZoneActions.Controls.Add(Me.btn1dBUp)
        Me.groupZoneActions.Controls.Add(Me.btn1dBDown)
        Me.groupZoneActions.Controls.Add(Me.btnUnroute)
        Me.groupZoneActions.Controls.Add(Me.btnRouteNeoSource)
        Me.groupZoneActions.Controls.Add(Me.btnRouteSimeSource)
        Me.groupZoneActions.Controls.Add(Label5)
        Me.groupZoneActions.Controls.Add(Me.numNeoSource)
        Me.groupZoneActions.Location = New System.Drawing.Point(228, 422)
        Me.groupZoneActions.Name = "groupZoneActions"
        Me.groupZoneActions.Size = New System.Drawing.Size(203, 212)
        Me.groupZoneActions.TabIndex = 33
        Me.groupZoneActions.TabStop = False
        Me.groupZoneActions.Text = "Actions on Zones"
        '
        'chkUseMultiRoute
        '
        Me.chkUseMultiRoute.AutoSize = True
        Me.chkUseMultiRoute.Checked = True
        Me.chkUseMultiRoute.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkUseMultiRoute.Location = New System.Drawing.Point(39, 70)
        Me.chkUseMultiRoute.Name = "chkUseMultiRoute"
        Me.chkUseMultiRoute.Size = New System.Drawing.Size(129, 17)
        Me.chkUseMultiRoute.TabIndex = 37
        Me.chkUseMultiRoute.Text = "Use MultiRoute Mode"
        Me.chkUseMultiRoute.UseVisualStyleBackColor = True
        '
        'btn1dBUp
        '
        Me.btn1dBUp.Location = New System.Drawing.Point(102, 26)
        Me.btn1dBUp.Name = "btn1dBUp"
        Me.btn1dBUp.Size = New System.Drawing.Size(75, 23)
        Me.btn1dBUp.TabIndex = 36
        Me.btn1dBUp.Text = "+1dB"
        Me.btn1dBUp.UseVisualStyleBackColor = True
        '
        'btn1dBDown
        '
        Me.btn1dBDown.Location = New System.Drawing.Point(27, 26)
        Me.btn1dBDown.Name = "btn1dBDown"
        Me.btn1dBDown.Size = New System.Drawing.Size(75, 23)
        Me.btn1dBDown.TabIndex = 35
        Me.btn1dBDown.Text = "-1dB"
        Me.btn1dBDown.UseVisualStyleBackColor = True
        '
        'btnUnroute
        '
        Me.btnUnroute.Location = New System.Drawing.Point(27, 110)
        Me.btnUnroute.Name = "btnUnroute"
        Me.btnUnroute.Size = New System.Drawing.Size(150, 23)
        Me.btnUnroute.TabIndex = 34
        Me.btnUnroute.Text = "Clear Route"
        Me.btnUnroute.UseVisualStyleBackColor = True
        '
        'btnRouteNeoSource
        '
        Me.btnRouteNeoSource.Location = New System.Drawing.Point(27, 182)
        Me.btnRouteNeoSource.Name = "btnRouteNeoSource"
        Me.btnRouteNeoSource.Size = New System.Drawing.Size(150, 23)
        Me.btnRouteNeoSource.TabIndex = 34
        Me.btnRouteNeoSource.Text = "Route NEO Local Source"
        Me.btnRouteNeoSource.UseVisualStyleBackColor = True
        '
        'btnRouteSimeSource
        '
        Me.btnRouteSimeSource.Location = New System.Drawing.Point(27, 86)
        Me.btnRouteSimeSource.Name = "btnRouteSimeSource"
        Me.btnRouteSimeSource.Size = New System.Drawing.Size(150, 23)
        Me.btnRouteSimeSource.TabIndex = 34
        Me.btnRouteSimeSource.Text = "Route Sime Source"
        Me.btnRouteSimeSource.UseVisualStyleBackColor = True
        '
        'numNeoSource
        '
        Me.numNeoSource.Location = New System.Drawing.Point(119, 156)
        Me.numNeoSource.Maximum = New Decimal(New Integer() {99, 0, 0, 0})
        Me.numNeoSource.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numNeoSource.Name = "numNeoSource"
        Me.numNeoSource.Size = New System.Drawing.Size(58, 20)
        Me.numNeoSource.TabIndex = 4
        Me.numNeoSource.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numNeoSource.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'dgZones
        '
        Me.dgZones.AllowUserToAddRows = False
        Me.dgZones.AllowUserToDeleteRows = False
        Me.dgZones.AllowUserToResizeColumns = False
        Me.dgZones.AllowUserToResizeRows = False
        Me.dgZones.BackgroundColor = System.Drawing.Color.Silver
        Me.dgZones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgZones.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgZones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgZones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column4, Me.Column5, Me.Column2, Me.Column3, Me.Column6, Me.Column7, Me.Column8, Me.colZoneVum, Me.Column9, Me.Column10})
        Me.dgZones.ContextMenuStrip = Me.ContextMenuStripFlexDevices
        Me.dgZones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgZones.EnableHeadersVisualStyles = False
        Me.dgZones.Location = New System.Drawing.Point(0, 15)
        Me.dgZones.Name = "dgZones"
        Me.dgZones.RowHeadersVisible = False
        Me.dgZones.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgZones.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgZones.Size = New System.Drawing.Size(840, 326)
        Me.dgZones.StandardTab = True
        Me.dgZones.TabIndex = 0
        '
        'Column1
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column1.HeaderText = "Zone ID"
        Me.Column1.MaxInputLength = 10
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 80
        '
        'Column4
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle14
        Me.Column4.HeaderText = "Volume"
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 60
        '
        'Column5
        '
        Me.Column5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column5.HeaderText = "Mute"
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 60
        '
        'Column2
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle15
        Me.Column2.HeaderText = "Source ID (local)"
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 120
        '
        'Column3
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle16
        Me.Column3.HeaderText = "Source ID (Sime)"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 120
        '
        'Column6
        '
        Me.Column6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column6.HeaderText = "DIS"
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 45
        '
        'Column7
        '
        Me.Column7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column7.HeaderText = "FLT"
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.Width = 45
        '
        'Column8
        '
        Me.Column8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column8.HeaderText = "EMG"
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.Width = 45
        '
        'colZoneVum
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colZoneVum.DefaultCellStyle = DataGridViewCellStyle17
        Me.colZoneVum.HeaderText = "Vum"
        Me.colZoneVum.Name = "colZoneVum"
        Me.colZoneVum.ReadOnly = True
        Me.colZoneVum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZoneVum.Width = 50
        '
        'Column9
        '
        Me.Column9.HeaderText = "Name"
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column10
        '
        Me.Column10.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column10.HeaderText = "Description"
        Me.Column10.Name = "Column10"
        Me.Column10.ReadOnly = True
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ContextMenuStripFlexDevices
        '
        Me.ContextMenuStripFlexDevices.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem})
        Me.ContextMenuStripFlexDevices.Name = "ContextMenuStripFlexDevices"
        Me.ContextMenuStripFlexDevices.Size = New System.Drawing.Size(123, 26)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'LabelEMG
        '
        Me.LabelEMG.AutoSize = True
        Me.LabelEMG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelEMG.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelEMG.Location = New System.Drawing.Point(710, 7)
        Me.LabelEMG.Name = "LabelEMG"
        Me.LabelEMG.Size = New System.Drawing.Size(38, 15)
        Me.LabelEMG.TabIndex = 35
        Me.LabelEMG.Text = "EMG"
        '
        'LabelFLT
        '
        Me.LabelFLT.AutoSize = True
        Me.LabelFLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFLT.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelFLT.Location = New System.Drawing.Point(673, 7)
        Me.LabelFLT.Name = "LabelFLT"
        Me.LabelFLT.Size = New System.Drawing.Size(31, 15)
        Me.LabelFLT.TabIndex = 35
        Me.LabelFLT.Text = "FLT"
        '
        'LabelLINK
        '
        Me.LabelLINK.AutoSize = True
        Me.LabelLINK.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLINK.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelLINK.Location = New System.Drawing.Point(786, 7)
        Me.LabelLINK.Name = "LabelLINK"
        Me.LabelLINK.Size = New System.Drawing.Size(38, 15)
        Me.LabelLINK.TabIndex = 35
        Me.LabelLINK.Text = "LINK"
        '
        'LabelDIS
        '
        Me.LabelDIS.AutoSize = True
        Me.LabelDIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDIS.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelDIS.Location = New System.Drawing.Point(637, 7)
        Me.LabelDIS.Name = "LabelDIS"
        Me.LabelDIS.Size = New System.Drawing.Size(30, 15)
        Me.LabelDIS.TabIndex = 35
        Me.LabelDIS.Text = "DIS"
        '
        'textEvents
        '
        Me.textEvents.BackColor = System.Drawing.Color.White
        Me.textEvents.Location = New System.Drawing.Point(30, 26)
        Me.textEvents.Multiline = True
        Me.textEvents.Name = "textEvents"
        Me.textEvents.ReadOnly = True
        Me.textEvents.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textEvents.Size = New System.Drawing.Size(272, 170)
        Me.textEvents.TabIndex = 37
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.textEvents)
        Me.GroupBox3.Location = New System.Drawing.Point(439, 423)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(333, 211)
        Me.GroupBox3.TabIndex = 38
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Events Log"
        '
        'LabelOnDate
        '
        Me.LabelOnDate.AutoSize = True
        Me.LabelOnDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelOnDate.ForeColor = System.Drawing.Color.DarkGray
        Me.LabelOnDate.Location = New System.Drawing.Point(831, 7)
        Me.LabelOnDate.Name = "LabelOnDate"
        Me.LabelOnDate.Size = New System.Drawing.Size(27, 15)
        Me.LabelOnDate.TabIndex = 35
        Me.LabelOnDate.Text = "o'd"
        '
        'dgSources
        '
        Me.dgSources.AllowUserToAddRows = False
        Me.dgSources.AllowUserToDeleteRows = False
        Me.dgSources.AllowUserToResizeColumns = False
        Me.dgSources.AllowUserToResizeRows = False
        Me.dgSources.BackgroundColor = System.Drawing.Color.Silver
        Me.dgSources.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgSources.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgSources.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSources.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSourceId, Me.colSourceVol, Me.colSourceMute, Me.colSourceVum, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.dgSources.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgSources.EnableHeadersVisualStyles = False
        Me.dgSources.Location = New System.Drawing.Point(0, 15)
        Me.dgSources.MultiSelect = False
        Me.dgSources.Name = "dgSources"
        Me.dgSources.RowHeadersVisible = False
        Me.dgSources.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgSources.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgSources.Size = New System.Drawing.Size(840, 326)
        Me.dgSources.StandardTab = True
        Me.dgSources.TabIndex = 0
        '
        'colSourceId
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSourceId.DefaultCellStyle = DataGridViewCellStyle18
        Me.colSourceId.HeaderText = "Source ID"
        Me.colSourceId.MaxInputLength = 10
        Me.colSourceId.Name = "colSourceId"
        Me.colSourceId.ReadOnly = True
        Me.colSourceId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSourceId.Width = 80
        '
        'colSourceVol
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSourceVol.DefaultCellStyle = DataGridViewCellStyle19
        Me.colSourceVol.HeaderText = "Volume"
        Me.colSourceVol.Name = "colSourceVol"
        Me.colSourceVol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSourceVol.Width = 60
        '
        'colSourceMute
        '
        Me.colSourceMute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colSourceMute.HeaderText = "Mute"
        Me.colSourceMute.Name = "colSourceMute"
        Me.colSourceMute.Width = 60
        '
        'colSourceVum
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSourceVum.DefaultCellStyle = DataGridViewCellStyle20
        Me.colSourceVum.HeaderText = "Vum"
        Me.colSourceVum.Name = "colSourceVum"
        Me.colSourceVum.ReadOnly = True
        Me.colSourceVum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSourceVum.Width = 50
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 100
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 200
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn7.HeaderText = "Description"
        Me.DataGridViewTextBoxColumn7.MaxInputLength = 200
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.ItemSize = New System.Drawing.Size(90, 18)
        Me.TabControl1.Location = New System.Drawing.Point(16, 27)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(848, 367)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 39
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Silver
        Me.TabPage1.Controls.Add(Me.dgSources)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(0, 15, 0, 0)
        Me.TabPage1.Size = New System.Drawing.Size(840, 341)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Sources"
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Silver
        Me.TabPage2.Controls.Add(Me.dgZones)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(0, 15, 0, 0)
        Me.TabPage2.Size = New System.Drawing.Size(840, 341)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Zones"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.Silver
        Me.TabPage3.Controls.Add(Me.btnAllGpioHigh)
        Me.TabPage3.Controls.Add(Label34)
        Me.TabPage3.Controls.Add(Me.btnAllGpioOutputs)
        Me.TabPage3.Controls.Add(Me.btnAllGpioLow)
        Me.TabPage3.Controls.Add(Label63)
        Me.TabPage3.Controls.Add(Me.btnAllGpioInputs)
        Me.TabPage3.Controls.Add(Me.labelRead5)
        Me.TabPage3.Controls.Add(Label24)
        Me.TabPage3.Controls.Add(Me.labelRead4)
        Me.TabPage3.Controls.Add(Label25)
        Me.TabPage3.Controls.Add(Me.labelRead6)
        Me.TabPage3.Controls.Add(Label23)
        Me.TabPage3.Controls.Add(Label35)
        Me.TabPage3.Controls.Add(Label22)
        Me.TabPage3.Controls.Add(Me.labelRead3)
        Me.TabPage3.Controls.Add(Label21)
        Me.TabPage3.Controls.Add(Me.TableLayoutPanel1)
        Me.TabPage3.Controls.Add(Me.labelRead7)
        Me.TabPage3.Controls.Add(Label36)
        Me.TabPage3.Controls.Add(Me.labelRead2)
        Me.TabPage3.Controls.Add(Me.labelRead9)
        Me.TabPage3.Controls.Add(Label37)
        Me.TabPage3.Controls.Add(Me.labelRead1)
        Me.TabPage3.Controls.Add(Me.labelRead10)
        Me.TabPage3.Controls.Add(Label38)
        Me.TabPage3.Controls.Add(Label33)
        Me.TabPage3.Controls.Add(Me.labelRead11)
        Me.TabPage3.Controls.Add(Label39)
        Me.TabPage3.Controls.Add(Label32)
        Me.TabPage3.Controls.Add(Me.labelRead12)
        Me.TabPage3.Controls.Add(Label40)
        Me.TabPage3.Controls.Add(Label31)
        Me.TabPage3.Controls.Add(Me.labelRead13)
        Me.TabPage3.Controls.Add(Label42)
        Me.TabPage3.Controls.Add(Label30)
        Me.TabPage3.Controls.Add(Me.labelRead14)
        Me.TabPage3.Controls.Add(Label26)
        Me.TabPage3.Controls.Add(Label29)
        Me.TabPage3.Controls.Add(Me.labelRead8)
        Me.TabPage3.Controls.Add(Me.labelRead15)
        Me.TabPage3.Controls.Add(Label27)
        Me.TabPage3.Controls.Add(Label28)
        Me.TabPage3.Controls.Add(Me.labelRead16)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(840, 341)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "GPIO"
        '
        'btnAllGpioHigh
        '
        Me.btnAllGpioHigh.BackColor = System.Drawing.Color.LightBlue
        Me.btnAllGpioHigh.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnAllGpioHigh.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAllGpioHigh.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!)
        Me.btnAllGpioHigh.ForeColor = System.Drawing.Color.Black
        Me.btnAllGpioHigh.Location = New System.Drawing.Point(298, 303)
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
        Me.btnAllGpioOutputs.Location = New System.Drawing.Point(512, 303)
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
        Me.btnAllGpioLow.Location = New System.Drawing.Point(206, 303)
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
        Me.btnAllGpioInputs.Location = New System.Drawing.Point(420, 303)
        Me.btnAllGpioInputs.Name = "btnAllGpioInputs"
        Me.btnAllGpioInputs.Size = New System.Drawing.Size(90, 22)
        Me.btnAllGpioInputs.TabIndex = 400
        Me.btnAllGpioInputs.Text = "All as INPUT"
        Me.btnAllGpioInputs.UseVisualStyleBackColor = False
        '
        'labelRead5
        '
        Me.labelRead5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead5.Location = New System.Drawing.Point(130, 49)
        Me.labelRead5.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead5.Name = "labelRead5"
        Me.labelRead5.Size = New System.Drawing.Size(24, 18)
        Me.labelRead5.TabIndex = 345
        Me.labelRead5.Text = "L"
        Me.labelRead5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead4
        '
        Me.labelRead4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead4.Location = New System.Drawing.Point(105, 49)
        Me.labelRead4.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead4.Name = "labelRead4"
        Me.labelRead4.Size = New System.Drawing.Size(24, 18)
        Me.labelRead4.TabIndex = 344
        Me.labelRead4.Text = "L"
        Me.labelRead4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead6
        '
        Me.labelRead6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead6.Location = New System.Drawing.Point(155, 49)
        Me.labelRead6.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead6.Name = "labelRead6"
        Me.labelRead6.Size = New System.Drawing.Size(24, 18)
        Me.labelRead6.TabIndex = 346
        Me.labelRead6.Text = "L"
        Me.labelRead6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead3
        '
        Me.labelRead3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead3.Location = New System.Drawing.Point(80, 49)
        Me.labelRead3.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead3.Name = "labelRead3"
        Me.labelRead3.Size = New System.Drawing.Size(24, 18)
        Me.labelRead3.TabIndex = 343
        Me.labelRead3.Text = "L"
        Me.labelRead3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(113, 153)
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
        'labelRead7
        '
        Me.labelRead7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead7.Location = New System.Drawing.Point(180, 49)
        Me.labelRead7.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead7.Name = "labelRead7"
        Me.labelRead7.Size = New System.Drawing.Size(24, 18)
        Me.labelRead7.TabIndex = 347
        Me.labelRead7.Text = "L"
        Me.labelRead7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead2
        '
        Me.labelRead2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead2.Location = New System.Drawing.Point(55, 49)
        Me.labelRead2.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead2.Name = "labelRead2"
        Me.labelRead2.Size = New System.Drawing.Size(24, 18)
        Me.labelRead2.TabIndex = 342
        Me.labelRead2.Text = "L"
        Me.labelRead2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead9
        '
        Me.labelRead9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead9.Location = New System.Drawing.Point(30, 72)
        Me.labelRead9.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead9.Name = "labelRead9"
        Me.labelRead9.Size = New System.Drawing.Size(24, 18)
        Me.labelRead9.TabIndex = 349
        Me.labelRead9.Text = "L"
        Me.labelRead9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead1
        '
        Me.labelRead1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead1.Location = New System.Drawing.Point(30, 49)
        Me.labelRead1.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead1.Name = "labelRead1"
        Me.labelRead1.Size = New System.Drawing.Size(24, 18)
        Me.labelRead1.TabIndex = 341
        Me.labelRead1.Text = "L"
        Me.labelRead1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead10
        '
        Me.labelRead10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead10.Location = New System.Drawing.Point(55, 72)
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
        Me.labelRead11.Location = New System.Drawing.Point(80, 72)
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
        Me.labelRead12.Location = New System.Drawing.Point(105, 72)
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
        Me.labelRead13.Location = New System.Drawing.Point(130, 72)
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
        Me.labelRead14.Location = New System.Drawing.Point(155, 72)
        Me.labelRead14.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead14.Name = "labelRead14"
        Me.labelRead14.Size = New System.Drawing.Size(24, 18)
        Me.labelRead14.TabIndex = 354
        Me.labelRead14.Text = "L"
        Me.labelRead14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead8
        '
        Me.labelRead8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead8.Location = New System.Drawing.Point(205, 49)
        Me.labelRead8.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead8.Name = "labelRead8"
        Me.labelRead8.Size = New System.Drawing.Size(24, 18)
        Me.labelRead8.TabIndex = 348
        Me.labelRead8.Text = "L"
        Me.labelRead8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelRead15
        '
        Me.labelRead15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.labelRead15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelRead15.Location = New System.Drawing.Point(180, 72)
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
        Me.labelRead16.Location = New System.Drawing.Point(205, 72)
        Me.labelRead16.Margin = New System.Windows.Forms.Padding(0)
        Me.labelRead16.Name = "labelRead16"
        Me.labelRead16.Size = New System.Drawing.Size(24, 18)
        Me.labelRead16.TabIndex = 356
        Me.labelRead16.Text = "L"
        Me.labelRead16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelRead16.Visible = False
        '
        'btnUnrouteAll
        '
        Me.btnUnrouteAll.Location = New System.Drawing.Point(790, 444)
        Me.btnUnrouteAll.Name = "btnUnrouteAll"
        Me.btnUnrouteAll.Size = New System.Drawing.Size(75, 65)
        Me.btnUnrouteAll.TabIndex = 40
        Me.btnUnrouteAll.Text = "Clear All Sime Routings"
        Me.btnUnrouteAll.UseVisualStyleBackColor = True
        '
        'formSimeEmulation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(895, 658)
        Me.Controls.Add(Me.btnUnrouteAll)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.groupSimeSourceConfig)
        Me.Controls.Add(Me.groupZoneActions)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.LabelDIS)
        Me.Controls.Add(Me.LabelFLT)
        Me.Controls.Add(Me.LabelOnDate)
        Me.Controls.Add(Me.LabelLINK)
        Me.Controls.Add(Me.LabelEMG)
        Me.Controls.Add(Me.btnBack)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(911, 697)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(911, 697)
        Me.Name = "formSimeEmulation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Sime Control Emulation"
        Me.groupSimeSourceConfig.ResumeLayout(False)
        Me.groupSimeSourceConfig.PerformLayout()
        CType(Me.numSourceChannel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSimeId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSourceBundle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.groupZoneActions.ResumeLayout(False)
        Me.groupZoneActions.PerformLayout()
        CType(Me.numNeoSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgZones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripFlexDevices.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.dgSources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabPage3.PerformLayout()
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
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

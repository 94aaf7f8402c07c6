<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formDsp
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formDsp))
        Me.btnInConf1 = New System.Windows.Forms.Button()
        Me.btnInConf2 = New System.Windows.Forms.Button()
        Me.btnInConf3 = New System.Windows.Forms.Button()
        Me.btnInConf4 = New System.Windows.Forms.Button()
        Me.btnInConf5 = New System.Windows.Forms.Button()
        Me.GroupMatrix = New System.Windows.Forms.GroupBox()
        Me.btnAesMonitor = New System.Windows.Forms.Button()
        Me.btnPowerShare = New System.Windows.Forms.Button()
        Me.groupLiveSourcesTest = New System.Windows.Forms.GroupBox()
        Me.chkLiveSourceEnable = New System.Windows.Forms.CheckBox()
        Me.groupAudioTestMode = New System.Windows.Forms.GroupBox()
        Me.rbAudioTestModeOFF = New System.Windows.Forms.RadioButton()
        Me.rbAudioTestModeON = New System.Windows.Forms.RadioButton()
        Me.numTestTxBundle = New System.Windows.Forms.NumericUpDown()
        Me.labelTxBundle = New System.Windows.Forms.Label()
        Me.numTestRxBundle = New System.Windows.Forms.NumericUpDown()
        Me.labelRxBundle = New System.Windows.Forms.Label()
        Me.btnDelays = New System.Windows.Forms.Button()
        Me.chkOutput10 = New System.Windows.Forms.CheckBox()
        Me.chkOutput9 = New System.Windows.Forms.CheckBox()
        Me.btnOutConf10 = New System.Windows.Forms.Button()
        Me.btnOutConf9 = New System.Windows.Forms.Button()
        Me.chkOutput8 = New System.Windows.Forms.CheckBox()
        Me.chkOutput7 = New System.Windows.Forms.CheckBox()
        Me.chkOutput6 = New System.Windows.Forms.CheckBox()
        Me.chkOutput5 = New System.Windows.Forms.CheckBox()
        Me.chkOutput4 = New System.Windows.Forms.CheckBox()
        Me.chkOutput3 = New System.Windows.Forms.CheckBox()
        Me.chkOutput2 = New System.Windows.Forms.CheckBox()
        Me.chkOutput1 = New System.Windows.Forms.CheckBox()
        Me.btnOutConf6 = New System.Windows.Forms.Button()
        Me.btnOutConf8 = New System.Windows.Forms.Button()
        Me.btnOutConf7 = New System.Windows.Forms.Button()
        Me.btnOutConf1 = New System.Windows.Forms.Button()
        Me.btnOutConf2 = New System.Windows.Forms.Button()
        Me.btnOutConf3 = New System.Windows.Forms.Button()
        Me.btnOutConf5 = New System.Windows.Forms.Button()
        Me.btnOutConf4 = New System.Windows.Forms.Button()
        Me.rbInput16 = New System.Windows.Forms.RadioButton()
        Me.rbInput15 = New System.Windows.Forms.RadioButton()
        Me.rbInput14 = New System.Windows.Forms.RadioButton()
        Me.rbInput13 = New System.Windows.Forms.RadioButton()
        Me.rbInput12 = New System.Windows.Forms.RadioButton()
        Me.rbInput11 = New System.Windows.Forms.RadioButton()
        Me.rbInput10 = New System.Windows.Forms.RadioButton()
        Me.btnConfigCobranet6 = New System.Windows.Forms.Button()
        Me.btnConfigCobranet8 = New System.Windows.Forms.Button()
        Me.btnConfigCobranet7 = New System.Windows.Forms.Button()
        Me.btnConfigCobranet1 = New System.Windows.Forms.Button()
        Me.btnConfigCobranet2 = New System.Windows.Forms.Button()
        Me.btnConfigCobranet3 = New System.Windows.Forms.Button()
        Me.btnConfigCobranet5 = New System.Windows.Forms.Button()
        Me.btnConfigCobranet4 = New System.Windows.Forms.Button()
        Me.rbInput9 = New System.Windows.Forms.RadioButton()
        Me.rbInput8 = New System.Windows.Forms.RadioButton()
        Me.rbInput7 = New System.Windows.Forms.RadioButton()
        Me.rbInput6 = New System.Windows.Forms.RadioButton()
        Me.rbInput5 = New System.Windows.Forms.RadioButton()
        Me.rbInput4 = New System.Windows.Forms.RadioButton()
        Me.rbInput3 = New System.Windows.Forms.RadioButton()
        Me.rbInput2 = New System.Windows.Forms.RadioButton()
        Me.btnInConf6 = New System.Windows.Forms.Button()
        Me.btnInConf8 = New System.Windows.Forms.Button()
        Me.btnInConf7 = New System.Windows.Forms.Button()
        Me.rbInput1 = New System.Windows.Forms.RadioButton()
        Me.LineShape10 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape9 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape8 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape7 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape6 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape5 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape4 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape3 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape2 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.LineShape1 = New Microsoft.VisualBasic.PowerPacks.LineShape()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.TimerAudioTestMode = New System.Windows.Forms.Timer(Me.components)
        Me.GroupMatrix.SuspendLayout()
        Me.groupLiveSourcesTest.SuspendLayout()
        Me.groupAudioTestMode.SuspendLayout()
        CType(Me.numTestTxBundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTestRxBundle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnInConf1
        '
        Me.btnInConf1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnInConf1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInConf1.Location = New System.Drawing.Point(18, 23)
        Me.btnInConf1.Name = "btnInConf1"
        Me.btnInConf1.Size = New System.Drawing.Size(48, 25)
        Me.btnInConf1.TabIndex = 1
        Me.btnInConf1.TabStop = False
        Me.btnInConf1.Text = "Config"
        Me.btnInConf1.UseVisualStyleBackColor = False
        '
        'btnInConf2
        '
        Me.btnInConf2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnInConf2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInConf2.Location = New System.Drawing.Point(18, 50)
        Me.btnInConf2.Name = "btnInConf2"
        Me.btnInConf2.Size = New System.Drawing.Size(48, 25)
        Me.btnInConf2.TabIndex = 3
        Me.btnInConf2.TabStop = False
        Me.btnInConf2.Text = "Config"
        Me.btnInConf2.UseVisualStyleBackColor = False
        '
        'btnInConf3
        '
        Me.btnInConf3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnInConf3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInConf3.Location = New System.Drawing.Point(18, 77)
        Me.btnInConf3.Name = "btnInConf3"
        Me.btnInConf3.Size = New System.Drawing.Size(48, 25)
        Me.btnInConf3.TabIndex = 5
        Me.btnInConf3.TabStop = False
        Me.btnInConf3.Text = "Config"
        Me.btnInConf3.UseVisualStyleBackColor = False
        '
        'btnInConf4
        '
        Me.btnInConf4.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnInConf4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInConf4.Location = New System.Drawing.Point(18, 104)
        Me.btnInConf4.Name = "btnInConf4"
        Me.btnInConf4.Size = New System.Drawing.Size(48, 25)
        Me.btnInConf4.TabIndex = 7
        Me.btnInConf4.TabStop = False
        Me.btnInConf4.Text = "Config"
        Me.btnInConf4.UseVisualStyleBackColor = False
        '
        'btnInConf5
        '
        Me.btnInConf5.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnInConf5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInConf5.Location = New System.Drawing.Point(18, 131)
        Me.btnInConf5.Name = "btnInConf5"
        Me.btnInConf5.Size = New System.Drawing.Size(48, 25)
        Me.btnInConf5.TabIndex = 9
        Me.btnInConf5.TabStop = False
        Me.btnInConf5.Text = "Config"
        Me.btnInConf5.UseVisualStyleBackColor = False
        '
        'GroupMatrix
        '
        Me.GroupMatrix.Controls.Add(Me.btnAesMonitor)
        Me.GroupMatrix.Controls.Add(Me.btnPowerShare)
        Me.GroupMatrix.Controls.Add(Me.groupLiveSourcesTest)
        Me.GroupMatrix.Controls.Add(Me.groupAudioTestMode)
        Me.GroupMatrix.Controls.Add(Me.btnDelays)
        Me.GroupMatrix.Controls.Add(Me.chkOutput10)
        Me.GroupMatrix.Controls.Add(Me.chkOutput9)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf10)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf9)
        Me.GroupMatrix.Controls.Add(Me.chkOutput8)
        Me.GroupMatrix.Controls.Add(Me.chkOutput7)
        Me.GroupMatrix.Controls.Add(Me.chkOutput6)
        Me.GroupMatrix.Controls.Add(Me.chkOutput5)
        Me.GroupMatrix.Controls.Add(Me.chkOutput4)
        Me.GroupMatrix.Controls.Add(Me.chkOutput3)
        Me.GroupMatrix.Controls.Add(Me.chkOutput2)
        Me.GroupMatrix.Controls.Add(Me.chkOutput1)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf6)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf8)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf7)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf1)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf2)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf3)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf5)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf4)
        Me.GroupMatrix.Controls.Add(Me.rbInput16)
        Me.GroupMatrix.Controls.Add(Me.rbInput15)
        Me.GroupMatrix.Controls.Add(Me.rbInput14)
        Me.GroupMatrix.Controls.Add(Me.rbInput13)
        Me.GroupMatrix.Controls.Add(Me.rbInput12)
        Me.GroupMatrix.Controls.Add(Me.rbInput11)
        Me.GroupMatrix.Controls.Add(Me.rbInput10)
        Me.GroupMatrix.Controls.Add(Me.btnConfigCobranet6)
        Me.GroupMatrix.Controls.Add(Me.btnConfigCobranet8)
        Me.GroupMatrix.Controls.Add(Me.btnConfigCobranet7)
        Me.GroupMatrix.Controls.Add(Me.btnConfigCobranet1)
        Me.GroupMatrix.Controls.Add(Me.btnConfigCobranet2)
        Me.GroupMatrix.Controls.Add(Me.btnConfigCobranet3)
        Me.GroupMatrix.Controls.Add(Me.btnConfigCobranet5)
        Me.GroupMatrix.Controls.Add(Me.btnConfigCobranet4)
        Me.GroupMatrix.Controls.Add(Me.rbInput9)
        Me.GroupMatrix.Controls.Add(Me.rbInput8)
        Me.GroupMatrix.Controls.Add(Me.rbInput7)
        Me.GroupMatrix.Controls.Add(Me.rbInput6)
        Me.GroupMatrix.Controls.Add(Me.rbInput5)
        Me.GroupMatrix.Controls.Add(Me.rbInput4)
        Me.GroupMatrix.Controls.Add(Me.rbInput3)
        Me.GroupMatrix.Controls.Add(Me.rbInput2)
        Me.GroupMatrix.Controls.Add(Me.btnInConf6)
        Me.GroupMatrix.Controls.Add(Me.btnInConf8)
        Me.GroupMatrix.Controls.Add(Me.btnInConf7)
        Me.GroupMatrix.Controls.Add(Me.btnInConf1)
        Me.GroupMatrix.Controls.Add(Me.btnInConf2)
        Me.GroupMatrix.Controls.Add(Me.btnInConf3)
        Me.GroupMatrix.Controls.Add(Me.btnInConf5)
        Me.GroupMatrix.Controls.Add(Me.btnInConf4)
        Me.GroupMatrix.Controls.Add(Me.rbInput1)
        Me.GroupMatrix.Controls.Add(Me.ShapeContainer1)
        Me.GroupMatrix.Location = New System.Drawing.Point(22, 21)
        Me.GroupMatrix.Name = "GroupMatrix"
        Me.GroupMatrix.Size = New System.Drawing.Size(472, 464)
        Me.GroupMatrix.TabIndex = 0
        Me.GroupMatrix.TabStop = False
        Me.GroupMatrix.Text = "Local Routing Matrix"
        '
        'btnAesMonitor
        '
        Me.btnAesMonitor.BackColor = System.Drawing.Color.Thistle
        Me.btnAesMonitor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAesMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnAesMonitor.ForeColor = System.Drawing.Color.Black
        Me.btnAesMonitor.Location = New System.Drawing.Point(306, 350)
        Me.btnAesMonitor.Name = "btnAesMonitor"
        Me.btnAesMonitor.Size = New System.Drawing.Size(153, 25)
        Me.btnAesMonitor.TabIndex = 53
        Me.btnAesMonitor.TabStop = False
        Me.btnAesMonitor.Text = "AES MONITOR"
        Me.btnAesMonitor.UseVisualStyleBackColor = False
        Me.btnAesMonitor.Visible = False
        '
        'btnPowerShare
        '
        Me.btnPowerShare.BackColor = System.Drawing.Color.Thistle
        Me.btnPowerShare.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPowerShare.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnPowerShare.ForeColor = System.Drawing.Color.Black
        Me.btnPowerShare.Location = New System.Drawing.Point(307, 322)
        Me.btnPowerShare.Name = "btnPowerShare"
        Me.btnPowerShare.Size = New System.Drawing.Size(153, 25)
        Me.btnPowerShare.TabIndex = 53
        Me.btnPowerShare.TabStop = False
        Me.btnPowerShare.Text = "ADV. POWER CONFIG"
        Me.btnPowerShare.UseVisualStyleBackColor = False
        Me.btnPowerShare.Visible = False
        '
        'groupLiveSourcesTest
        '
        Me.groupLiveSourcesTest.Controls.Add(Me.chkLiveSourceEnable)
        Me.groupLiveSourcesTest.Location = New System.Drawing.Point(192, 374)
        Me.groupLiveSourcesTest.Name = "groupLiveSourcesTest"
        Me.groupLiveSourcesTest.Size = New System.Drawing.Size(109, 79)
        Me.groupLiveSourcesTest.TabIndex = 54
        Me.groupLiveSourcesTest.TabStop = False
        Me.groupLiveSourcesTest.Text = "Live Sources Test"
        Me.groupLiveSourcesTest.Visible = False
        '
        'chkLiveSourceEnable
        '
        Me.chkLiveSourceEnable.AutoSize = True
        Me.chkLiveSourceEnable.Location = New System.Drawing.Point(25, 36)
        Me.chkLiveSourceEnable.Name = "chkLiveSourceEnable"
        Me.chkLiveSourceEnable.Size = New System.Drawing.Size(59, 17)
        Me.chkLiveSourceEnable.TabIndex = 0
        Me.chkLiveSourceEnable.Text = "Enable"
        Me.chkLiveSourceEnable.UseVisualStyleBackColor = True
        '
        'groupAudioTestMode
        '
        Me.groupAudioTestMode.BackColor = System.Drawing.Color.Silver
        Me.groupAudioTestMode.Controls.Add(Me.rbAudioTestModeOFF)
        Me.groupAudioTestMode.Controls.Add(Me.rbAudioTestModeON)
        Me.groupAudioTestMode.Controls.Add(Me.numTestTxBundle)
        Me.groupAudioTestMode.Controls.Add(Me.labelTxBundle)
        Me.groupAudioTestMode.Controls.Add(Me.numTestRxBundle)
        Me.groupAudioTestMode.Controls.Add(Me.labelRxBundle)
        Me.groupAudioTestMode.Location = New System.Drawing.Point(307, 374)
        Me.groupAudioTestMode.Name = "groupAudioTestMode"
        Me.groupAudioTestMode.Size = New System.Drawing.Size(154, 79)
        Me.groupAudioTestMode.TabIndex = 55
        Me.groupAudioTestMode.TabStop = False
        Me.groupAudioTestMode.Text = "Audio Test Mode"
        Me.groupAudioTestMode.Visible = False
        '
        'rbAudioTestModeOFF
        '
        Me.rbAudioTestModeOFF.AutoSize = True
        Me.rbAudioTestModeOFF.Checked = True
        Me.rbAudioTestModeOFF.Location = New System.Drawing.Point(80, 16)
        Me.rbAudioTestModeOFF.Name = "rbAudioTestModeOFF"
        Me.rbAudioTestModeOFF.Size = New System.Drawing.Size(45, 17)
        Me.rbAudioTestModeOFF.TabIndex = 1
        Me.rbAudioTestModeOFF.TabStop = True
        Me.rbAudioTestModeOFF.Text = "OFF"
        Me.rbAudioTestModeOFF.UseVisualStyleBackColor = True
        '
        'rbAudioTestModeON
        '
        Me.rbAudioTestModeON.AutoSize = True
        Me.rbAudioTestModeON.Location = New System.Drawing.Point(32, 16)
        Me.rbAudioTestModeON.Name = "rbAudioTestModeON"
        Me.rbAudioTestModeON.Size = New System.Drawing.Size(41, 17)
        Me.rbAudioTestModeON.TabIndex = 0
        Me.rbAudioTestModeON.Text = "ON"
        Me.rbAudioTestModeON.UseVisualStyleBackColor = True
        '
        'numTestTxBundle
        '
        Me.numTestTxBundle.Location = New System.Drawing.Point(80, 53)
        Me.numTestTxBundle.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numTestTxBundle.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTestTxBundle.Name = "numTestTxBundle"
        Me.numTestTxBundle.Size = New System.Drawing.Size(70, 20)
        Me.numTestTxBundle.TabIndex = 5
        Me.numTestTxBundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTestTxBundle.Value = New Decimal(New Integer() {200, 0, 0, 0})
        '
        'labelTxBundle
        '
        Me.labelTxBundle.Location = New System.Drawing.Point(6, 56)
        Me.labelTxBundle.Name = "labelTxBundle"
        Me.labelTxBundle.Size = New System.Drawing.Size(74, 13)
        Me.labelTxBundle.TabIndex = 4
        Me.labelTxBundle.Text = "TX Bundle"
        Me.labelTxBundle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numTestRxBundle
        '
        Me.numTestRxBundle.Location = New System.Drawing.Point(80, 33)
        Me.numTestRxBundle.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numTestRxBundle.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTestRxBundle.Name = "numTestRxBundle"
        Me.numTestRxBundle.Size = New System.Drawing.Size(70, 20)
        Me.numTestRxBundle.TabIndex = 3
        Me.numTestRxBundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTestRxBundle.Value = New Decimal(New Integer() {201, 0, 0, 0})
        '
        'labelRxBundle
        '
        Me.labelRxBundle.Location = New System.Drawing.Point(6, 36)
        Me.labelRxBundle.Name = "labelRxBundle"
        Me.labelRxBundle.Size = New System.Drawing.Size(74, 13)
        Me.labelRxBundle.TabIndex = 2
        Me.labelRxBundle.Text = "RX Bundle"
        Me.labelRxBundle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnDelays
        '
        Me.btnDelays.BackColor = System.Drawing.Color.Thistle
        Me.btnDelays.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDelays.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnDelays.ForeColor = System.Drawing.Color.Black
        Me.btnDelays.Location = New System.Drawing.Point(307, 294)
        Me.btnDelays.Name = "btnDelays"
        Me.btnDelays.Size = New System.Drawing.Size(153, 25)
        Me.btnDelays.TabIndex = 53
        Me.btnDelays.TabStop = False
        Me.btnDelays.Text = "OUTPUT DELAYS"
        Me.btnDelays.UseVisualStyleBackColor = False
        Me.btnDelays.Visible = False
        '
        'chkOutput10
        '
        Me.chkOutput10.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput10.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkOutput10.Location = New System.Drawing.Point(307, 266)
        Me.chkOutput10.Name = "chkOutput10"
        Me.chkOutput10.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput10.TabIndex = 51
        Me.chkOutput10.TabStop = False
        Me.chkOutput10.Text = "MONITOR"
        Me.chkOutput10.UseVisualStyleBackColor = False
        '
        'chkOutput9
        '
        Me.chkOutput9.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput9.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkOutput9.Location = New System.Drawing.Point(307, 239)
        Me.chkOutput9.Name = "chkOutput9"
        Me.chkOutput9.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput9.TabIndex = 49
        Me.chkOutput9.TabStop = False
        Me.chkOutput9.Text = "RECORD"
        Me.chkOutput9.UseVisualStyleBackColor = False
        '
        'btnOutConf10
        '
        Me.btnOutConf10.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf10.Location = New System.Drawing.Point(411, 266)
        Me.btnOutConf10.Name = "btnOutConf10"
        Me.btnOutConf10.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf10.TabIndex = 52
        Me.btnOutConf10.TabStop = False
        Me.btnOutConf10.Text = "Config"
        Me.btnOutConf10.UseVisualStyleBackColor = False
        '
        'btnOutConf9
        '
        Me.btnOutConf9.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf9.Location = New System.Drawing.Point(411, 239)
        Me.btnOutConf9.Name = "btnOutConf9"
        Me.btnOutConf9.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf9.TabIndex = 50
        Me.btnOutConf9.TabStop = False
        Me.btnOutConf9.Text = "Config"
        Me.btnOutConf9.UseVisualStyleBackColor = False
        '
        'chkOutput8
        '
        Me.chkOutput8.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput8.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkOutput8.Location = New System.Drawing.Point(307, 212)
        Me.chkOutput8.Name = "chkOutput8"
        Me.chkOutput8.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput8.TabIndex = 47
        Me.chkOutput8.TabStop = False
        Me.chkOutput8.Text = "OUTPUT 8"
        Me.chkOutput8.UseVisualStyleBackColor = False
        '
        'chkOutput7
        '
        Me.chkOutput7.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput7.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkOutput7.Location = New System.Drawing.Point(307, 185)
        Me.chkOutput7.Name = "chkOutput7"
        Me.chkOutput7.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput7.TabIndex = 45
        Me.chkOutput7.TabStop = False
        Me.chkOutput7.Text = "OUTPUT 7"
        Me.chkOutput7.UseVisualStyleBackColor = False
        '
        'chkOutput6
        '
        Me.chkOutput6.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput6.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkOutput6.Location = New System.Drawing.Point(307, 158)
        Me.chkOutput6.Name = "chkOutput6"
        Me.chkOutput6.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput6.TabIndex = 43
        Me.chkOutput6.TabStop = False
        Me.chkOutput6.Text = "OUTPUT 6"
        Me.chkOutput6.UseVisualStyleBackColor = False
        '
        'chkOutput5
        '
        Me.chkOutput5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput5.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkOutput5.Location = New System.Drawing.Point(307, 131)
        Me.chkOutput5.Name = "chkOutput5"
        Me.chkOutput5.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput5.TabIndex = 41
        Me.chkOutput5.TabStop = False
        Me.chkOutput5.Text = "OUTPUT 5"
        Me.chkOutput5.UseVisualStyleBackColor = False
        '
        'chkOutput4
        '
        Me.chkOutput4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput4.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkOutput4.Location = New System.Drawing.Point(307, 104)
        Me.chkOutput4.Name = "chkOutput4"
        Me.chkOutput4.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput4.TabIndex = 39
        Me.chkOutput4.TabStop = False
        Me.chkOutput4.Text = "OUTPUT 4"
        Me.chkOutput4.UseVisualStyleBackColor = False
        '
        'chkOutput3
        '
        Me.chkOutput3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput3.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkOutput3.Location = New System.Drawing.Point(307, 77)
        Me.chkOutput3.Name = "chkOutput3"
        Me.chkOutput3.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput3.TabIndex = 37
        Me.chkOutput3.TabStop = False
        Me.chkOutput3.Text = "OUTPUT 3"
        Me.chkOutput3.UseVisualStyleBackColor = False
        '
        'chkOutput2
        '
        Me.chkOutput2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput2.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkOutput2.Location = New System.Drawing.Point(307, 50)
        Me.chkOutput2.Name = "chkOutput2"
        Me.chkOutput2.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput2.TabIndex = 35
        Me.chkOutput2.TabStop = False
        Me.chkOutput2.Text = "OUTPUT 2"
        Me.chkOutput2.UseVisualStyleBackColor = False
        '
        'chkOutput1
        '
        Me.chkOutput1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput1.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.chkOutput1.Location = New System.Drawing.Point(307, 23)
        Me.chkOutput1.Name = "chkOutput1"
        Me.chkOutput1.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput1.TabIndex = 33
        Me.chkOutput1.TabStop = False
        Me.chkOutput1.Text = "OUTPUT 1"
        Me.chkOutput1.UseVisualStyleBackColor = False
        '
        'btnOutConf6
        '
        Me.btnOutConf6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf6.Location = New System.Drawing.Point(411, 158)
        Me.btnOutConf6.Name = "btnOutConf6"
        Me.btnOutConf6.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf6.TabIndex = 44
        Me.btnOutConf6.TabStop = False
        Me.btnOutConf6.Text = "Config"
        Me.btnOutConf6.UseVisualStyleBackColor = False
        '
        'btnOutConf8
        '
        Me.btnOutConf8.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf8.Location = New System.Drawing.Point(411, 212)
        Me.btnOutConf8.Name = "btnOutConf8"
        Me.btnOutConf8.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf8.TabIndex = 48
        Me.btnOutConf8.TabStop = False
        Me.btnOutConf8.Text = "Config"
        Me.btnOutConf8.UseVisualStyleBackColor = False
        '
        'btnOutConf7
        '
        Me.btnOutConf7.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf7.Location = New System.Drawing.Point(411, 185)
        Me.btnOutConf7.Name = "btnOutConf7"
        Me.btnOutConf7.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf7.TabIndex = 46
        Me.btnOutConf7.TabStop = False
        Me.btnOutConf7.Text = "Config"
        Me.btnOutConf7.UseVisualStyleBackColor = False
        '
        'btnOutConf1
        '
        Me.btnOutConf1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf1.Location = New System.Drawing.Point(411, 23)
        Me.btnOutConf1.Name = "btnOutConf1"
        Me.btnOutConf1.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf1.TabIndex = 34
        Me.btnOutConf1.TabStop = False
        Me.btnOutConf1.Text = "Config"
        Me.btnOutConf1.UseVisualStyleBackColor = False
        '
        'btnOutConf2
        '
        Me.btnOutConf2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf2.Location = New System.Drawing.Point(411, 50)
        Me.btnOutConf2.Name = "btnOutConf2"
        Me.btnOutConf2.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf2.TabIndex = 36
        Me.btnOutConf2.TabStop = False
        Me.btnOutConf2.Text = "Config"
        Me.btnOutConf2.UseVisualStyleBackColor = False
        '
        'btnOutConf3
        '
        Me.btnOutConf3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf3.Location = New System.Drawing.Point(411, 77)
        Me.btnOutConf3.Name = "btnOutConf3"
        Me.btnOutConf3.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf3.TabIndex = 38
        Me.btnOutConf3.TabStop = False
        Me.btnOutConf3.Text = "Config"
        Me.btnOutConf3.UseVisualStyleBackColor = False
        '
        'btnOutConf5
        '
        Me.btnOutConf5.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf5.Location = New System.Drawing.Point(411, 131)
        Me.btnOutConf5.Name = "btnOutConf5"
        Me.btnOutConf5.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf5.TabIndex = 42
        Me.btnOutConf5.TabStop = False
        Me.btnOutConf5.Text = "Config"
        Me.btnOutConf5.UseVisualStyleBackColor = False
        '
        'btnOutConf4
        '
        Me.btnOutConf4.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf4.Location = New System.Drawing.Point(411, 104)
        Me.btnOutConf4.Name = "btnOutConf4"
        Me.btnOutConf4.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf4.TabIndex = 40
        Me.btnOutConf4.TabStop = False
        Me.btnOutConf4.Text = "Config"
        Me.btnOutConf4.UseVisualStyleBackColor = False
        '
        'rbInput16
        '
        Me.rbInput16.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput16.BackColor = System.Drawing.Color.SkyBlue
        Me.rbInput16.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput16.Location = New System.Drawing.Point(65, 428)
        Me.rbInput16.Name = "rbInput16"
        Me.rbInput16.Size = New System.Drawing.Size(105, 25)
        Me.rbInput16.TabIndex = 32
        Me.rbInput16.Text = "COBRANET 8"
        Me.rbInput16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput16.UseVisualStyleBackColor = False
        '
        'rbInput15
        '
        Me.rbInput15.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput15.BackColor = System.Drawing.Color.SkyBlue
        Me.rbInput15.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput15.Location = New System.Drawing.Point(65, 401)
        Me.rbInput15.Name = "rbInput15"
        Me.rbInput15.Size = New System.Drawing.Size(105, 25)
        Me.rbInput15.TabIndex = 30
        Me.rbInput15.Text = "COBRANET 7"
        Me.rbInput15.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput15.UseVisualStyleBackColor = False
        '
        'rbInput14
        '
        Me.rbInput14.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput14.BackColor = System.Drawing.Color.SkyBlue
        Me.rbInput14.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput14.Location = New System.Drawing.Point(65, 374)
        Me.rbInput14.Name = "rbInput14"
        Me.rbInput14.Size = New System.Drawing.Size(105, 25)
        Me.rbInput14.TabIndex = 28
        Me.rbInput14.Text = "COBRANET 6"
        Me.rbInput14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput14.UseVisualStyleBackColor = False
        '
        'rbInput13
        '
        Me.rbInput13.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput13.BackColor = System.Drawing.Color.SkyBlue
        Me.rbInput13.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput13.Location = New System.Drawing.Point(65, 347)
        Me.rbInput13.Name = "rbInput13"
        Me.rbInput13.Size = New System.Drawing.Size(105, 25)
        Me.rbInput13.TabIndex = 26
        Me.rbInput13.Text = "COBRANET 5"
        Me.rbInput13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput13.UseVisualStyleBackColor = False
        '
        'rbInput12
        '
        Me.rbInput12.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput12.BackColor = System.Drawing.Color.SkyBlue
        Me.rbInput12.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput12.Location = New System.Drawing.Point(65, 320)
        Me.rbInput12.Name = "rbInput12"
        Me.rbInput12.Size = New System.Drawing.Size(105, 25)
        Me.rbInput12.TabIndex = 24
        Me.rbInput12.Text = "COBRANET 4"
        Me.rbInput12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput12.UseVisualStyleBackColor = False
        '
        'rbInput11
        '
        Me.rbInput11.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput11.BackColor = System.Drawing.Color.SkyBlue
        Me.rbInput11.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput11.Location = New System.Drawing.Point(65, 293)
        Me.rbInput11.Name = "rbInput11"
        Me.rbInput11.Size = New System.Drawing.Size(105, 25)
        Me.rbInput11.TabIndex = 22
        Me.rbInput11.Text = "COBRANET 3"
        Me.rbInput11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput11.UseVisualStyleBackColor = False
        '
        'rbInput10
        '
        Me.rbInput10.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput10.BackColor = System.Drawing.Color.SkyBlue
        Me.rbInput10.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput10.Location = New System.Drawing.Point(65, 266)
        Me.rbInput10.Name = "rbInput10"
        Me.rbInput10.Size = New System.Drawing.Size(105, 25)
        Me.rbInput10.TabIndex = 20
        Me.rbInput10.Text = "COBRANET 2"
        Me.rbInput10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput10.UseVisualStyleBackColor = False
        '
        'btnConfigCobranet6
        '
        Me.btnConfigCobranet6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnConfigCobranet6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigCobranet6.Location = New System.Drawing.Point(18, 374)
        Me.btnConfigCobranet6.Name = "btnConfigCobranet6"
        Me.btnConfigCobranet6.Size = New System.Drawing.Size(48, 25)
        Me.btnConfigCobranet6.TabIndex = 27
        Me.btnConfigCobranet6.TabStop = False
        Me.btnConfigCobranet6.Text = "Config"
        Me.btnConfigCobranet6.UseVisualStyleBackColor = False
        '
        'btnConfigCobranet8
        '
        Me.btnConfigCobranet8.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnConfigCobranet8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigCobranet8.Location = New System.Drawing.Point(18, 428)
        Me.btnConfigCobranet8.Name = "btnConfigCobranet8"
        Me.btnConfigCobranet8.Size = New System.Drawing.Size(48, 25)
        Me.btnConfigCobranet8.TabIndex = 31
        Me.btnConfigCobranet8.TabStop = False
        Me.btnConfigCobranet8.Text = "Config"
        Me.btnConfigCobranet8.UseVisualStyleBackColor = False
        '
        'btnConfigCobranet7
        '
        Me.btnConfigCobranet7.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnConfigCobranet7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigCobranet7.Location = New System.Drawing.Point(18, 401)
        Me.btnConfigCobranet7.Name = "btnConfigCobranet7"
        Me.btnConfigCobranet7.Size = New System.Drawing.Size(48, 25)
        Me.btnConfigCobranet7.TabIndex = 29
        Me.btnConfigCobranet7.TabStop = False
        Me.btnConfigCobranet7.Text = "Config"
        Me.btnConfigCobranet7.UseVisualStyleBackColor = False
        '
        'btnConfigCobranet1
        '
        Me.btnConfigCobranet1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnConfigCobranet1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigCobranet1.Location = New System.Drawing.Point(18, 239)
        Me.btnConfigCobranet1.Name = "btnConfigCobranet1"
        Me.btnConfigCobranet1.Size = New System.Drawing.Size(48, 25)
        Me.btnConfigCobranet1.TabIndex = 17
        Me.btnConfigCobranet1.TabStop = False
        Me.btnConfigCobranet1.Text = "Config"
        Me.btnConfigCobranet1.UseVisualStyleBackColor = False
        '
        'btnConfigCobranet2
        '
        Me.btnConfigCobranet2.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnConfigCobranet2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigCobranet2.Location = New System.Drawing.Point(18, 266)
        Me.btnConfigCobranet2.Name = "btnConfigCobranet2"
        Me.btnConfigCobranet2.Size = New System.Drawing.Size(48, 25)
        Me.btnConfigCobranet2.TabIndex = 19
        Me.btnConfigCobranet2.TabStop = False
        Me.btnConfigCobranet2.Text = "Config"
        Me.btnConfigCobranet2.UseVisualStyleBackColor = False
        '
        'btnConfigCobranet3
        '
        Me.btnConfigCobranet3.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnConfigCobranet3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigCobranet3.Location = New System.Drawing.Point(18, 293)
        Me.btnConfigCobranet3.Name = "btnConfigCobranet3"
        Me.btnConfigCobranet3.Size = New System.Drawing.Size(48, 25)
        Me.btnConfigCobranet3.TabIndex = 21
        Me.btnConfigCobranet3.TabStop = False
        Me.btnConfigCobranet3.Text = "Config"
        Me.btnConfigCobranet3.UseVisualStyleBackColor = False
        '
        'btnConfigCobranet5
        '
        Me.btnConfigCobranet5.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnConfigCobranet5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigCobranet5.Location = New System.Drawing.Point(18, 347)
        Me.btnConfigCobranet5.Name = "btnConfigCobranet5"
        Me.btnConfigCobranet5.Size = New System.Drawing.Size(48, 25)
        Me.btnConfigCobranet5.TabIndex = 25
        Me.btnConfigCobranet5.TabStop = False
        Me.btnConfigCobranet5.Text = "Config"
        Me.btnConfigCobranet5.UseVisualStyleBackColor = False
        '
        'btnConfigCobranet4
        '
        Me.btnConfigCobranet4.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnConfigCobranet4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigCobranet4.Location = New System.Drawing.Point(18, 320)
        Me.btnConfigCobranet4.Name = "btnConfigCobranet4"
        Me.btnConfigCobranet4.Size = New System.Drawing.Size(48, 25)
        Me.btnConfigCobranet4.TabIndex = 23
        Me.btnConfigCobranet4.TabStop = False
        Me.btnConfigCobranet4.Text = "Config"
        Me.btnConfigCobranet4.UseVisualStyleBackColor = False
        '
        'rbInput9
        '
        Me.rbInput9.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput9.BackColor = System.Drawing.Color.SkyBlue
        Me.rbInput9.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput9.Location = New System.Drawing.Point(65, 239)
        Me.rbInput9.Name = "rbInput9"
        Me.rbInput9.Size = New System.Drawing.Size(105, 25)
        Me.rbInput9.TabIndex = 18
        Me.rbInput9.Text = "COBRANET 1"
        Me.rbInput9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput9.UseVisualStyleBackColor = False
        '
        'rbInput8
        '
        Me.rbInput8.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput8.BackColor = System.Drawing.Color.PowderBlue
        Me.rbInput8.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput8.Location = New System.Drawing.Point(65, 212)
        Me.rbInput8.Name = "rbInput8"
        Me.rbInput8.Size = New System.Drawing.Size(105, 25)
        Me.rbInput8.TabIndex = 16
        Me.rbInput8.Text = "RECORD IN 2"
        Me.rbInput8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput8.UseVisualStyleBackColor = False
        '
        'rbInput7
        '
        Me.rbInput7.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput7.BackColor = System.Drawing.Color.PowderBlue
        Me.rbInput7.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput7.Location = New System.Drawing.Point(65, 185)
        Me.rbInput7.Name = "rbInput7"
        Me.rbInput7.Size = New System.Drawing.Size(105, 25)
        Me.rbInput7.TabIndex = 14
        Me.rbInput7.Text = "RECORD IN 1"
        Me.rbInput7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput7.UseVisualStyleBackColor = False
        '
        'rbInput6
        '
        Me.rbInput6.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput6.BackColor = System.Drawing.Color.PowderBlue
        Me.rbInput6.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput6.Location = New System.Drawing.Point(65, 158)
        Me.rbInput6.Name = "rbInput6"
        Me.rbInput6.Size = New System.Drawing.Size(105, 25)
        Me.rbInput6.TabIndex = 12
        Me.rbInput6.Text = "MIC IN"
        Me.rbInput6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput6.UseVisualStyleBackColor = False
        '
        'rbInput5
        '
        Me.rbInput5.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput5.BackColor = System.Drawing.Color.PowderBlue
        Me.rbInput5.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput5.Location = New System.Drawing.Point(65, 131)
        Me.rbInput5.Name = "rbInput5"
        Me.rbInput5.Size = New System.Drawing.Size(105, 25)
        Me.rbInput5.TabIndex = 10
        Me.rbInput5.Text = "INPUT 5"
        Me.rbInput5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput5.UseVisualStyleBackColor = False
        '
        'rbInput4
        '
        Me.rbInput4.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput4.BackColor = System.Drawing.Color.PowderBlue
        Me.rbInput4.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput4.Location = New System.Drawing.Point(65, 104)
        Me.rbInput4.Name = "rbInput4"
        Me.rbInput4.Size = New System.Drawing.Size(105, 25)
        Me.rbInput4.TabIndex = 8
        Me.rbInput4.Text = "INPUT 4"
        Me.rbInput4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput4.UseVisualStyleBackColor = False
        '
        'rbInput3
        '
        Me.rbInput3.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput3.BackColor = System.Drawing.Color.PowderBlue
        Me.rbInput3.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput3.Location = New System.Drawing.Point(65, 77)
        Me.rbInput3.Name = "rbInput3"
        Me.rbInput3.Size = New System.Drawing.Size(105, 25)
        Me.rbInput3.TabIndex = 6
        Me.rbInput3.Text = "INPUT 3"
        Me.rbInput3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput3.UseVisualStyleBackColor = False
        '
        'rbInput2
        '
        Me.rbInput2.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput2.BackColor = System.Drawing.Color.PowderBlue
        Me.rbInput2.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput2.Location = New System.Drawing.Point(65, 50)
        Me.rbInput2.Name = "rbInput2"
        Me.rbInput2.Size = New System.Drawing.Size(105, 25)
        Me.rbInput2.TabIndex = 4
        Me.rbInput2.Text = "INPUT 2"
        Me.rbInput2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput2.UseVisualStyleBackColor = False
        '
        'btnInConf6
        '
        Me.btnInConf6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnInConf6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInConf6.Location = New System.Drawing.Point(18, 158)
        Me.btnInConf6.Name = "btnInConf6"
        Me.btnInConf6.Size = New System.Drawing.Size(48, 25)
        Me.btnInConf6.TabIndex = 11
        Me.btnInConf6.TabStop = False
        Me.btnInConf6.Text = "Config"
        Me.btnInConf6.UseVisualStyleBackColor = False
        '
        'btnInConf8
        '
        Me.btnInConf8.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnInConf8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInConf8.Location = New System.Drawing.Point(18, 212)
        Me.btnInConf8.Name = "btnInConf8"
        Me.btnInConf8.Size = New System.Drawing.Size(48, 25)
        Me.btnInConf8.TabIndex = 15
        Me.btnInConf8.TabStop = False
        Me.btnInConf8.Text = "Config"
        Me.btnInConf8.UseVisualStyleBackColor = False
        '
        'btnInConf7
        '
        Me.btnInConf7.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnInConf7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInConf7.Location = New System.Drawing.Point(18, 185)
        Me.btnInConf7.Name = "btnInConf7"
        Me.btnInConf7.Size = New System.Drawing.Size(48, 25)
        Me.btnInConf7.TabIndex = 13
        Me.btnInConf7.TabStop = False
        Me.btnInConf7.Text = "Config"
        Me.btnInConf7.UseVisualStyleBackColor = False
        '
        'rbInput1
        '
        Me.rbInput1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput1.BackColor = System.Drawing.Color.PowderBlue
        Me.rbInput1.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.rbInput1.Location = New System.Drawing.Point(65, 23)
        Me.rbInput1.Name = "rbInput1"
        Me.rbInput1.Size = New System.Drawing.Size(105, 25)
        Me.rbInput1.TabIndex = 2
        Me.rbInput1.Text = "INPUT 1"
        Me.rbInput1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput1.UseVisualStyleBackColor = False
        '
        'ShapeContainer1
        '
        Me.ShapeContainer1.Location = New System.Drawing.Point(3, 16)
        Me.ShapeContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ShapeContainer1.Name = "ShapeContainer1"
        Me.ShapeContainer1.Shapes.AddRange(New Microsoft.VisualBasic.PowerPacks.Shape() {Me.LineShape10, Me.LineShape9, Me.LineShape8, Me.LineShape7, Me.LineShape6, Me.LineShape5, Me.LineShape4, Me.LineShape3, Me.LineShape2, Me.LineShape1})
        Me.ShapeContainer1.Size = New System.Drawing.Size(466, 445)
        Me.ShapeContainer1.TabIndex = 56
        Me.ShapeContainer1.TabStop = False
        '
        'LineShape10
        '
        Me.LineShape10.BorderColor = System.Drawing.Color.Black
        Me.LineShape10.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape10.BorderWidth = 2
        Me.LineShape10.Name = "LineShape10"
        Me.LineShape10.X1 = 246
        Me.LineShape10.X2 = 246
        Me.LineShape10.Y1 = 125
        Me.LineShape10.Y2 = 189
        '
        'LineShape9
        '
        Me.LineShape9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape9.BorderWidth = 2
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 270
        Me.LineShape9.X2 = 270
        Me.LineShape9.Y1 = 125
        Me.LineShape9.Y2 = 189
        '
        'LineShape8
        '
        Me.LineShape8.BorderColor = System.Drawing.Color.Black
        Me.LineShape8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape8.BorderWidth = 2
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 238
        Me.LineShape8.X2 = 238
        Me.LineShape8.Y1 = 125
        Me.LineShape8.Y2 = 189
        '
        'LineShape7
        '
        Me.LineShape7.BorderColor = System.Drawing.Color.Chocolate
        Me.LineShape7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape7.BorderWidth = 2
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 262
        Me.LineShape7.X2 = 262
        Me.LineShape7.Y1 = 125
        Me.LineShape7.Y2 = 189
        '
        'LineShape6
        '
        Me.LineShape6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape6.BorderWidth = 2
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 254
        Me.LineShape6.X2 = 254
        Me.LineShape6.Y1 = 125
        Me.LineShape6.Y2 = 189
        '
        'LineShape5
        '
        Me.LineShape5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape5.BorderWidth = 2
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 230
        Me.LineShape5.X2 = 230
        Me.LineShape5.Y1 = 125
        Me.LineShape5.Y2 = 189
        '
        'LineShape4
        '
        Me.LineShape4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape4.BorderWidth = 2
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 206
        Me.LineShape4.X2 = 206
        Me.LineShape4.Y1 = 125
        Me.LineShape4.Y2 = 189
        '
        'LineShape3
        '
        Me.LineShape3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape3.BorderWidth = 2
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 198
        Me.LineShape3.X2 = 198
        Me.LineShape3.Y1 = 125
        Me.LineShape3.Y2 = 189
        '
        'LineShape2
        '
        Me.LineShape2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape2.BorderWidth = 2
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 222
        Me.LineShape2.X2 = 222
        Me.LineShape2.Y1 = 125
        Me.LineShape2.Y2 = 189
        '
        'LineShape1
        '
        Me.LineShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape1.BorderWidth = 2
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 214
        Me.LineShape1.X2 = 214
        Me.LineShape1.Y1 = 125
        Me.LineShape1.Y2 = 189
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Enabled = True
        Me.TimerRefresco.Interval = 500
        '
        'TimerAudioTestMode
        '
        Me.TimerAudioTestMode.Enabled = True
        Me.TimerAudioTestMode.Interval = 50
        '
        'formDsp
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(511, 499)
        Me.Controls.Add(Me.GroupMatrix)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(527, 536)
        Me.Name = "formDsp"
        Me.Text = "DSP Advanced"
        Me.GroupMatrix.ResumeLayout(False)
        Me.groupLiveSourcesTest.ResumeLayout(False)
        Me.groupLiveSourcesTest.PerformLayout()
        Me.groupAudioTestMode.ResumeLayout(False)
        Me.groupAudioTestMode.PerformLayout()
        CType(Me.numTestTxBundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTestRxBundle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnInConf1 As System.Windows.Forms.Button
    Friend WithEvents btnInConf2 As System.Windows.Forms.Button
    Friend WithEvents btnInConf3 As System.Windows.Forms.Button
    Friend WithEvents btnInConf4 As System.Windows.Forms.Button
    Friend WithEvents btnInConf5 As System.Windows.Forms.Button
    Friend WithEvents GroupMatrix As System.Windows.Forms.GroupBox
    Friend WithEvents TimerRefresco As System.Windows.Forms.Timer
    Friend WithEvents btnInConf6 As System.Windows.Forms.Button
    Friend WithEvents btnInConf8 As System.Windows.Forms.Button
    Friend WithEvents btnInConf7 As System.Windows.Forms.Button
    Friend WithEvents btnOutConf6 As System.Windows.Forms.Button
    Friend WithEvents btnOutConf8 As System.Windows.Forms.Button
    Friend WithEvents btnOutConf7 As System.Windows.Forms.Button
    Friend WithEvents btnOutConf1 As System.Windows.Forms.Button
    Friend WithEvents btnOutConf2 As System.Windows.Forms.Button
    Friend WithEvents btnOutConf3 As System.Windows.Forms.Button
    Friend WithEvents btnOutConf5 As System.Windows.Forms.Button
    Friend WithEvents btnOutConf4 As System.Windows.Forms.Button
    Friend WithEvents rbInput1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkOutput1 As System.Windows.Forms.CheckBox
    Friend WithEvents rbInput8 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput7 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput6 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput5 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput2 As System.Windows.Forms.RadioButton
    Friend WithEvents chkOutput8 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutput7 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutput6 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutput5 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutput4 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutput3 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutput2 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutput10 As System.Windows.Forms.CheckBox
    Friend WithEvents chkOutput9 As System.Windows.Forms.CheckBox
    Friend WithEvents btnOutConf10 As System.Windows.Forms.Button
    Friend WithEvents btnOutConf9 As System.Windows.Forms.Button
    Friend WithEvents rbInput16 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput15 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput14 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput13 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput12 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput11 As System.Windows.Forms.RadioButton
    Friend WithEvents rbInput10 As System.Windows.Forms.RadioButton
    Friend WithEvents btnConfigCobranet6 As System.Windows.Forms.Button
    Friend WithEvents btnConfigCobranet8 As System.Windows.Forms.Button
    Friend WithEvents btnConfigCobranet7 As System.Windows.Forms.Button
    Friend WithEvents btnConfigCobranet1 As System.Windows.Forms.Button
    Friend WithEvents btnConfigCobranet2 As System.Windows.Forms.Button
    Friend WithEvents btnConfigCobranet3 As System.Windows.Forms.Button
    Friend WithEvents btnConfigCobranet5 As System.Windows.Forms.Button
    Friend WithEvents btnConfigCobranet4 As System.Windows.Forms.Button
    Friend WithEvents rbInput9 As System.Windows.Forms.RadioButton
    Friend WithEvents TimerAudioTestMode As System.Windows.Forms.Timer
    Private WithEvents ShapeContainer1 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Private WithEvents LineShape8 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape7 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape6 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape5 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape4 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape3 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape2 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape1 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape10 As Microsoft.VisualBasic.PowerPacks.LineShape
    Private WithEvents LineShape9 As Microsoft.VisualBasic.PowerPacks.LineShape
    Friend WithEvents btnDelays As System.Windows.Forms.Button
    Friend WithEvents groupAudioTestMode As System.Windows.Forms.GroupBox
    Friend WithEvents rbAudioTestModeOFF As System.Windows.Forms.RadioButton
    Friend WithEvents rbAudioTestModeON As System.Windows.Forms.RadioButton
    Friend WithEvents numTestTxBundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents labelTxBundle As System.Windows.Forms.Label
    Friend WithEvents numTestRxBundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents labelRxBundle As System.Windows.Forms.Label
    Friend WithEvents groupLiveSourcesTest As System.Windows.Forms.GroupBox
    Friend WithEvents chkLiveSourceEnable As System.Windows.Forms.CheckBox
    Friend WithEvents btnPowerShare As System.Windows.Forms.Button
    Friend WithEvents btnAesMonitor As System.Windows.Forms.Button

End Class

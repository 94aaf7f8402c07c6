Partial Class MainFormTALDEZA
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms requiere el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainFormTALDEZA))
        Me.btnInConf1 = New System.Windows.Forms.Button()
        Me.btnInConf2 = New System.Windows.Forms.Button()
        Me.btnInConf3 = New System.Windows.Forms.Button()
        Me.btnInConf4 = New System.Windows.Forms.Button()
        Me.btnInConf5 = New System.Windows.Forms.Button()
        Me.textIP = New System.Windows.Forms.TextBox()
        Me.btnConectar = New System.Windows.Forms.Button()
        Me.GroupConnect = New System.Windows.Forms.GroupBox()
        Me.chkBroadcastMode = New System.Windows.Forms.CheckBox()
        Me.labelConnected = New System.Windows.Forms.Label()
        Me.btnSystem = New System.Windows.Forms.Button()
        Me.GroupMatrix = New System.Windows.Forms.GroupBox()
        Me.tabInfoPanel = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.tabLogs = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.textLogs = New System.Windows.Forms.TextBox()
        Me.btnReadErrorLog = New System.Windows.Forms.Button()
        Me.btnClearErrorLog = New System.Windows.Forms.Button()
        Me.btnSaveErrorLog = New System.Windows.Forms.Button()
        Me.tabPageErrors = New System.Windows.Forms.TabPage()
        Me.listBoxErrors = New System.Windows.Forms.ListBox()
        Me.chkOutput10 = New System.Windows.Forms.CheckBox()
        Me.chkOutput9 = New System.Windows.Forms.CheckBox()
        Me.btnOutConf10 = New System.Windows.Forms.Button()
        Me.btnOutConf9 = New System.Windows.Forms.Button()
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
        Me.chkOutput8 = New System.Windows.Forms.CheckBox()
        Me.chkOutput7 = New System.Windows.Forms.CheckBox()
        Me.chkOutput6 = New System.Windows.Forms.CheckBox()
        Me.chkOutput5 = New System.Windows.Forms.CheckBox()
        Me.chkOutput4 = New System.Windows.Forms.CheckBox()
        Me.chkOutput3 = New System.Windows.Forms.CheckBox()
        Me.chkOutput2 = New System.Windows.Forms.CheckBox()
        Me.chkOutput1 = New System.Windows.Forms.CheckBox()
        Me.rbInput8 = New System.Windows.Forms.RadioButton()
        Me.rbInput7 = New System.Windows.Forms.RadioButton()
        Me.rbInput6 = New System.Windows.Forms.RadioButton()
        Me.rbInput5 = New System.Windows.Forms.RadioButton()
        Me.rbInput4 = New System.Windows.Forms.RadioButton()
        Me.rbInput3 = New System.Windows.Forms.RadioButton()
        Me.rbInput2 = New System.Windows.Forms.RadioButton()
        Me.btnOutConf6 = New System.Windows.Forms.Button()
        Me.btnOutConf8 = New System.Windows.Forms.Button()
        Me.btnOutConf7 = New System.Windows.Forms.Button()
        Me.btnOutConf1 = New System.Windows.Forms.Button()
        Me.btnOutConf2 = New System.Windows.Forms.Button()
        Me.btnOutConf3 = New System.Windows.Forms.Button()
        Me.btnOutConf5 = New System.Windows.Forms.Button()
        Me.btnOutConf4 = New System.Windows.Forms.Button()
        Me.btnInConf6 = New System.Windows.Forms.Button()
        Me.btnInConf8 = New System.Windows.Forms.Button()
        Me.btnInConf7 = New System.Windows.Forms.Button()
        Me.rbInput1 = New System.Windows.Forms.RadioButton()
        Me.ShapeContainer1 = New Microsoft.VisualBasic.PowerPacks.ShapeContainer()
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
        Me.btnPrioConfig = New System.Windows.Forms.Button()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.btnOpenVumeters = New System.Windows.Forms.Button()
        Me.textMensajes = New System.Windows.Forms.TextBox()
        Me.btnFirmware = New System.Windows.Forms.Button()
        Me.btnCobranetInfo = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.SystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ResetToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.NEOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ETXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScreenCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DevicePasswordsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordL2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableL2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableL2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PasswordL3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableL3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableL3ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableEMGDebugConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnGPIOConfig = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.btnZoneManager = New System.Windows.Forms.Button()
        Me.btnAdauTest = New System.Windows.Forms.Button()
        Me.btnPresets = New System.Windows.Forms.Button()
        Me.btnSerialPorts = New System.Windows.Forms.Button()
        Me.btnAudioMsg = New System.Windows.Forms.Button()
        Me.btnEvents = New System.Windows.Forms.Button()
        Me.btnAcsi = New System.Windows.Forms.Button()
        Me.numTestValue2 = New System.Windows.Forms.NumericUpDown()
        Me.numTestValue1 = New System.Windows.Forms.NumericUpDown()
        Me.ButtonTest = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnAmpMeas = New System.Windows.Forms.Button()
        Me.btnSupervision = New System.Windows.Forms.Button()
        Me.LabelStatusEMG = New System.Windows.Forms.Label()
        Me.LabelStatusFLT = New System.Windows.Forms.Label()
        Me.LabelStatusDIS = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Me.GroupConnect.SuspendLayout()
        Me.GroupMatrix.SuspendLayout()
        Me.tabInfoPanel.SuspendLayout()
        Me.tabLogs.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.tabPageErrors.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.numTestValue2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTestValue1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(9, 19)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(58, 13)
        Label1.TabIndex = 7
        Label1.Text = "IP Address"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(43, 82)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(40, 13)
        Label2.TabIndex = 10
        Label2.Text = "Status:"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(100, 28)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(39, 13)
        Label3.TabIndex = 12
        Label3.Text = "value1"
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(100, 49)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(39, 13)
        Label4.TabIndex = 97
        Label4.Text = "value2"
        '
        'btnInConf1
        '
        Me.btnInConf1.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnInConf1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInConf1.Location = New System.Drawing.Point(18, 23)
        Me.btnInConf1.Name = "btnInConf1"
        Me.btnInConf1.Size = New System.Drawing.Size(48, 25)
        Me.btnInConf1.TabIndex = 0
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
        Me.btnInConf2.TabIndex = 2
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
        Me.btnInConf3.TabIndex = 3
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
        Me.btnInConf4.TabIndex = 4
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
        Me.btnInConf5.TabIndex = 5
        Me.btnInConf5.Text = "Config"
        Me.btnInConf5.UseVisualStyleBackColor = False
        '
        'textIP
        '
        Me.textIP.Location = New System.Drawing.Point(9, 33)
        Me.textIP.Name = "textIP"
        Me.textIP.Size = New System.Drawing.Size(97, 20)
        Me.textIP.TabIndex = 0
        Me.textIP.Text = "192.168.0.3"
        Me.textIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnConectar
        '
        Me.btnConectar.Location = New System.Drawing.Point(108, 32)
        Me.btnConectar.Name = "btnConectar"
        Me.btnConectar.Size = New System.Drawing.Size(70, 22)
        Me.btnConectar.TabIndex = 1
        Me.btnConectar.Text = "Connect"
        Me.btnConectar.UseVisualStyleBackColor = True
        '
        'GroupConnect
        '
        Me.GroupConnect.Controls.Add(Me.chkBroadcastMode)
        Me.GroupConnect.Controls.Add(Label2)
        Me.GroupConnect.Controls.Add(Me.labelConnected)
        Me.GroupConnect.Controls.Add(Me.btnConectar)
        Me.GroupConnect.Controls.Add(Me.textIP)
        Me.GroupConnect.Controls.Add(Label1)
        Me.GroupConnect.Location = New System.Drawing.Point(12, 35)
        Me.GroupConnect.Name = "GroupConnect"
        Me.GroupConnect.Size = New System.Drawing.Size(184, 107)
        Me.GroupConnect.TabIndex = 9
        Me.GroupConnect.TabStop = False
        Me.GroupConnect.Text = "Connection"
        '
        'chkBroadcastMode
        '
        Me.chkBroadcastMode.AutoSize = True
        Me.chkBroadcastMode.Location = New System.Drawing.Point(9, 55)
        Me.chkBroadcastMode.Name = "chkBroadcastMode"
        Me.chkBroadcastMode.Size = New System.Drawing.Size(104, 17)
        Me.chkBroadcastMode.TabIndex = 11
        Me.chkBroadcastMode.Text = "Broadcast Mode"
        Me.chkBroadcastMode.UseVisualStyleBackColor = True
        Me.chkBroadcastMode.Visible = False
        '
        'labelConnected
        '
        Me.labelConnected.AutoSize = True
        Me.labelConnected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelConnected.ForeColor = System.Drawing.Color.Red
        Me.labelConnected.Location = New System.Drawing.Point(87, 82)
        Me.labelConnected.Name = "labelConnected"
        Me.labelConnected.Size = New System.Drawing.Size(85, 13)
        Me.labelConnected.TabIndex = 9
        Me.labelConnected.Text = "Disconnected"
        '
        'btnSystem
        '
        Me.btnSystem.Location = New System.Drawing.Point(24, 103)
        Me.btnSystem.Name = "btnSystem"
        Me.btnSystem.Size = New System.Drawing.Size(107, 23)
        Me.btnSystem.TabIndex = 9
        Me.btnSystem.Text = "System"
        Me.btnSystem.UseVisualStyleBackColor = True
        Me.btnSystem.Visible = False
        '
        'GroupMatrix
        '
        Me.GroupMatrix.Controls.Add(Me.tabInfoPanel)
        Me.GroupMatrix.Controls.Add(Me.chkOutput10)
        Me.GroupMatrix.Controls.Add(Me.chkOutput9)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf10)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf9)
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
        Me.GroupMatrix.Controls.Add(Me.chkOutput8)
        Me.GroupMatrix.Controls.Add(Me.chkOutput7)
        Me.GroupMatrix.Controls.Add(Me.chkOutput6)
        Me.GroupMatrix.Controls.Add(Me.chkOutput5)
        Me.GroupMatrix.Controls.Add(Me.chkOutput4)
        Me.GroupMatrix.Controls.Add(Me.chkOutput3)
        Me.GroupMatrix.Controls.Add(Me.chkOutput2)
        Me.GroupMatrix.Controls.Add(Me.chkOutput1)
        Me.GroupMatrix.Controls.Add(Me.rbInput8)
        Me.GroupMatrix.Controls.Add(Me.rbInput7)
        Me.GroupMatrix.Controls.Add(Me.rbInput6)
        Me.GroupMatrix.Controls.Add(Me.rbInput5)
        Me.GroupMatrix.Controls.Add(Me.rbInput4)
        Me.GroupMatrix.Controls.Add(Me.rbInput3)
        Me.GroupMatrix.Controls.Add(Me.rbInput2)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf6)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf8)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf7)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf1)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf2)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf3)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf5)
        Me.GroupMatrix.Controls.Add(Me.btnOutConf4)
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
        Me.GroupMatrix.Location = New System.Drawing.Point(414, 35)
        Me.GroupMatrix.Name = "GroupMatrix"
        Me.GroupMatrix.Size = New System.Drawing.Size(477, 464)
        Me.GroupMatrix.TabIndex = 11
        Me.GroupMatrix.TabStop = False
        Me.GroupMatrix.Text = "Signal Routing Matrix"
        Me.GroupMatrix.Visible = False
        '
        'tabInfoPanel
        '
        Me.tabInfoPanel.Controls.Add(Me.TabPage1)
        Me.tabInfoPanel.Controls.Add(Me.tabLogs)
        Me.tabInfoPanel.Controls.Add(Me.tabPageErrors)
        Me.tabInfoPanel.HotTrack = True
        Me.tabInfoPanel.ItemSize = New System.Drawing.Size(100, 20)
        Me.tabInfoPanel.Location = New System.Drawing.Point(173, 294)
        Me.tabInfoPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.tabInfoPanel.Name = "tabInfoPanel"
        Me.tabInfoPanel.Padding = New System.Drawing.Point(0, 0)
        Me.tabInfoPanel.SelectedIndex = 0
        Me.tabInfoPanel.Size = New System.Drawing.Size(363, 181)
        Me.tabInfoPanel.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.tabInfoPanel.TabIndex = 90
        Me.tabInfoPanel.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Silver
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.TabPage1.Size = New System.Drawing.Size(355, 153)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "General"
        '
        'tabLogs
        '
        Me.tabLogs.BackColor = System.Drawing.Color.Silver
        Me.tabLogs.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.tabLogs.Controls.Add(Me.SplitContainer1)
        Me.tabLogs.Location = New System.Drawing.Point(4, 24)
        Me.tabLogs.Margin = New System.Windows.Forms.Padding(0)
        Me.tabLogs.Name = "tabLogs"
        Me.tabLogs.Size = New System.Drawing.Size(355, 153)
        Me.tabLogs.TabIndex = 1
        Me.tabLogs.Text = "Logs"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.textLogs)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.BackColor = System.Drawing.Color.Silver
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnReadErrorLog)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnClearErrorLog)
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnSaveErrorLog)
        Me.SplitContainer1.Panel2MinSize = 20
        Me.SplitContainer1.Size = New System.Drawing.Size(355, 153)
        Me.SplitContainer1.SplitterDistance = 124
        Me.SplitContainer1.SplitterWidth = 1
        Me.SplitContainer1.TabIndex = 91
        '
        'textLogs
        '
        Me.textLogs.BackColor = System.Drawing.Color.White
        Me.textLogs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textLogs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textLogs.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.textLogs.Location = New System.Drawing.Point(0, 0)
        Me.textLogs.Margin = New System.Windows.Forms.Padding(0)
        Me.textLogs.Multiline = True
        Me.textLogs.Name = "textLogs"
        Me.textLogs.ReadOnly = True
        Me.textLogs.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.textLogs.Size = New System.Drawing.Size(355, 124)
        Me.textLogs.TabIndex = 89
        '
        'btnReadErrorLog
        '
        Me.btnReadErrorLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReadErrorLog.Location = New System.Drawing.Point(109, 3)
        Me.btnReadErrorLog.Name = "btnReadErrorLog"
        Me.btnReadErrorLog.Size = New System.Drawing.Size(94, 22)
        Me.btnReadErrorLog.TabIndex = 90
        Me.btnReadErrorLog.Text = "Read Log"
        Me.btnReadErrorLog.UseVisualStyleBackColor = True
        '
        'btnClearErrorLog
        '
        Me.btnClearErrorLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearErrorLog.ForeColor = System.Drawing.Color.Red
        Me.btnClearErrorLog.Location = New System.Drawing.Point(3, 3)
        Me.btnClearErrorLog.Name = "btnClearErrorLog"
        Me.btnClearErrorLog.Size = New System.Drawing.Size(94, 22)
        Me.btnClearErrorLog.TabIndex = 91
        Me.btnClearErrorLog.Text = "Clear Log"
        Me.btnClearErrorLog.UseVisualStyleBackColor = True
        '
        'btnSaveErrorLog
        '
        Me.btnSaveErrorLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSaveErrorLog.Location = New System.Drawing.Point(215, 3)
        Me.btnSaveErrorLog.Name = "btnSaveErrorLog"
        Me.btnSaveErrorLog.Size = New System.Drawing.Size(94, 22)
        Me.btnSaveErrorLog.TabIndex = 92
        Me.btnSaveErrorLog.Text = "Save To File"
        Me.btnSaveErrorLog.UseVisualStyleBackColor = True
        '
        'tabPageErrors
        '
        Me.tabPageErrors.Controls.Add(Me.listBoxErrors)
        Me.tabPageErrors.Location = New System.Drawing.Point(4, 24)
        Me.tabPageErrors.Name = "tabPageErrors"
        Me.tabPageErrors.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPageErrors.Size = New System.Drawing.Size(355, 153)
        Me.tabPageErrors.TabIndex = 2
        Me.tabPageErrors.Text = "Live Errors"
        Me.tabPageErrors.UseVisualStyleBackColor = True
        '
        'listBoxErrors
        '
        Me.listBoxErrors.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.listBoxErrors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.listBoxErrors.FormattingEnabled = True
        Me.listBoxErrors.Location = New System.Drawing.Point(3, 3)
        Me.listBoxErrors.Name = "listBoxErrors"
        Me.listBoxErrors.Size = New System.Drawing.Size(349, 147)
        Me.listBoxErrors.TabIndex = 0
        '
        'chkOutput10
        '
        Me.chkOutput10.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput10.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutput10.Location = New System.Drawing.Point(307, 266)
        Me.chkOutput10.Name = "chkOutput10"
        Me.chkOutput10.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput10.TabIndex = 79
        Me.chkOutput10.Text = "MONITOR"
        Me.chkOutput10.UseVisualStyleBackColor = False
        '
        'chkOutput9
        '
        Me.chkOutput9.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput9.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutput9.Location = New System.Drawing.Point(307, 239)
        Me.chkOutput9.Name = "chkOutput9"
        Me.chkOutput9.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput9.TabIndex = 78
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
        Me.btnOutConf10.TabIndex = 75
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
        Me.btnOutConf9.TabIndex = 74
        Me.btnOutConf9.Text = "Config"
        Me.btnOutConf9.UseVisualStyleBackColor = False
        '
        'rbInput16
        '
        Me.rbInput16.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput16.BackColor = System.Drawing.Color.SkyBlue
        Me.rbInput16.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput16.Location = New System.Drawing.Point(65, 428)
        Me.rbInput16.Name = "rbInput16"
        Me.rbInput16.Size = New System.Drawing.Size(105, 25)
        Me.rbInput16.TabIndex = 73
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
        Me.rbInput15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput15.Location = New System.Drawing.Point(65, 401)
        Me.rbInput15.Name = "rbInput15"
        Me.rbInput15.Size = New System.Drawing.Size(105, 25)
        Me.rbInput15.TabIndex = 72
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
        Me.rbInput14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput14.Location = New System.Drawing.Point(65, 374)
        Me.rbInput14.Name = "rbInput14"
        Me.rbInput14.Size = New System.Drawing.Size(105, 25)
        Me.rbInput14.TabIndex = 71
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
        Me.rbInput13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput13.Location = New System.Drawing.Point(65, 347)
        Me.rbInput13.Name = "rbInput13"
        Me.rbInput13.Size = New System.Drawing.Size(105, 25)
        Me.rbInput13.TabIndex = 70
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
        Me.rbInput12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput12.Location = New System.Drawing.Point(65, 320)
        Me.rbInput12.Name = "rbInput12"
        Me.rbInput12.Size = New System.Drawing.Size(105, 25)
        Me.rbInput12.TabIndex = 69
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
        Me.rbInput11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput11.Location = New System.Drawing.Point(65, 293)
        Me.rbInput11.Name = "rbInput11"
        Me.rbInput11.Size = New System.Drawing.Size(105, 25)
        Me.rbInput11.TabIndex = 68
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
        Me.rbInput10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput10.Location = New System.Drawing.Point(65, 266)
        Me.rbInput10.Name = "rbInput10"
        Me.rbInput10.Size = New System.Drawing.Size(105, 25)
        Me.rbInput10.TabIndex = 67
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
        Me.btnConfigCobranet6.TabIndex = 56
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
        Me.btnConfigCobranet8.TabIndex = 58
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
        Me.btnConfigCobranet7.TabIndex = 57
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
        Me.btnConfigCobranet1.TabIndex = 50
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
        Me.btnConfigCobranet2.TabIndex = 51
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
        Me.btnConfigCobranet3.TabIndex = 52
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
        Me.btnConfigCobranet5.TabIndex = 54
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
        Me.btnConfigCobranet4.TabIndex = 53
        Me.btnConfigCobranet4.Text = "Config"
        Me.btnConfigCobranet4.UseVisualStyleBackColor = False
        '
        'rbInput9
        '
        Me.rbInput9.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput9.BackColor = System.Drawing.Color.SkyBlue
        Me.rbInput9.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput9.Location = New System.Drawing.Point(65, 239)
        Me.rbInput9.Name = "rbInput9"
        Me.rbInput9.Size = New System.Drawing.Size(105, 25)
        Me.rbInput9.TabIndex = 66
        Me.rbInput9.Text = "COBRANET 1"
        Me.rbInput9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput9.UseVisualStyleBackColor = False
        '
        'chkOutput8
        '
        Me.chkOutput8.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput8.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutput8.Location = New System.Drawing.Point(307, 212)
        Me.chkOutput8.Name = "chkOutput8"
        Me.chkOutput8.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput8.TabIndex = 48
        Me.chkOutput8.Text = "OUTPUT 8"
        Me.chkOutput8.UseVisualStyleBackColor = False
        '
        'chkOutput7
        '
        Me.chkOutput7.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput7.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutput7.Location = New System.Drawing.Point(307, 185)
        Me.chkOutput7.Name = "chkOutput7"
        Me.chkOutput7.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput7.TabIndex = 47
        Me.chkOutput7.Text = "OUTPUT 7"
        Me.chkOutput7.UseVisualStyleBackColor = False
        '
        'chkOutput6
        '
        Me.chkOutput6.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput6.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutput6.Location = New System.Drawing.Point(307, 158)
        Me.chkOutput6.Name = "chkOutput6"
        Me.chkOutput6.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput6.TabIndex = 46
        Me.chkOutput6.Text = "OUTPUT 6"
        Me.chkOutput6.UseVisualStyleBackColor = False
        '
        'chkOutput5
        '
        Me.chkOutput5.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput5.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutput5.Location = New System.Drawing.Point(307, 131)
        Me.chkOutput5.Name = "chkOutput5"
        Me.chkOutput5.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput5.TabIndex = 45
        Me.chkOutput5.Text = "OUTPUT 5"
        Me.chkOutput5.UseVisualStyleBackColor = False
        '
        'chkOutput4
        '
        Me.chkOutput4.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput4.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutput4.Location = New System.Drawing.Point(307, 104)
        Me.chkOutput4.Name = "chkOutput4"
        Me.chkOutput4.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput4.TabIndex = 44
        Me.chkOutput4.Text = "OUTPUT 4"
        Me.chkOutput4.UseVisualStyleBackColor = False
        '
        'chkOutput3
        '
        Me.chkOutput3.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput3.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutput3.Location = New System.Drawing.Point(307, 77)
        Me.chkOutput3.Name = "chkOutput3"
        Me.chkOutput3.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput3.TabIndex = 43
        Me.chkOutput3.Text = "OUTPUT 3"
        Me.chkOutput3.UseVisualStyleBackColor = False
        '
        'chkOutput2
        '
        Me.chkOutput2.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput2.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutput2.Location = New System.Drawing.Point(307, 50)
        Me.chkOutput2.Name = "chkOutput2"
        Me.chkOutput2.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput2.TabIndex = 42
        Me.chkOutput2.Text = "OUTPUT 2"
        Me.chkOutput2.UseVisualStyleBackColor = False
        '
        'chkOutput1
        '
        Me.chkOutput1.Appearance = System.Windows.Forms.Appearance.Button
        Me.chkOutput1.BackColor = System.Drawing.Color.Thistle
        Me.chkOutput1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.chkOutput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutput1.Location = New System.Drawing.Point(307, 23)
        Me.chkOutput1.Name = "chkOutput1"
        Me.chkOutput1.Size = New System.Drawing.Size(105, 25)
        Me.chkOutput1.TabIndex = 41
        Me.chkOutput1.Text = "OUTPUT 1"
        Me.chkOutput1.UseVisualStyleBackColor = False
        '
        'rbInput8
        '
        Me.rbInput8.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput8.BackColor = System.Drawing.Color.PowderBlue
        Me.rbInput8.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput8.Location = New System.Drawing.Point(65, 212)
        Me.rbInput8.Name = "rbInput8"
        Me.rbInput8.Size = New System.Drawing.Size(105, 25)
        Me.rbInput8.TabIndex = 40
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
        Me.rbInput7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput7.Location = New System.Drawing.Point(65, 185)
        Me.rbInput7.Name = "rbInput7"
        Me.rbInput7.Size = New System.Drawing.Size(105, 25)
        Me.rbInput7.TabIndex = 39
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
        Me.rbInput6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput6.Location = New System.Drawing.Point(65, 158)
        Me.rbInput6.Name = "rbInput6"
        Me.rbInput6.Size = New System.Drawing.Size(105, 25)
        Me.rbInput6.TabIndex = 38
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
        Me.rbInput5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput5.Location = New System.Drawing.Point(65, 131)
        Me.rbInput5.Name = "rbInput5"
        Me.rbInput5.Size = New System.Drawing.Size(105, 25)
        Me.rbInput5.TabIndex = 37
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
        Me.rbInput4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput4.Location = New System.Drawing.Point(65, 104)
        Me.rbInput4.Name = "rbInput4"
        Me.rbInput4.Size = New System.Drawing.Size(105, 25)
        Me.rbInput4.TabIndex = 36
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
        Me.rbInput3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput3.Location = New System.Drawing.Point(65, 77)
        Me.rbInput3.Name = "rbInput3"
        Me.rbInput3.Size = New System.Drawing.Size(105, 25)
        Me.rbInput3.TabIndex = 35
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
        Me.rbInput2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput2.Location = New System.Drawing.Point(65, 50)
        Me.rbInput2.Name = "rbInput2"
        Me.rbInput2.Size = New System.Drawing.Size(105, 25)
        Me.rbInput2.TabIndex = 34
        Me.rbInput2.Text = "INPUT 2"
        Me.rbInput2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.rbInput2.UseVisualStyleBackColor = False
        '
        'btnOutConf6
        '
        Me.btnOutConf6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnOutConf6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOutConf6.Location = New System.Drawing.Point(411, 158)
        Me.btnOutConf6.Name = "btnOutConf6"
        Me.btnOutConf6.Size = New System.Drawing.Size(48, 25)
        Me.btnOutConf6.TabIndex = 23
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
        Me.btnOutConf8.TabIndex = 25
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
        Me.btnOutConf7.TabIndex = 24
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
        Me.btnOutConf1.TabIndex = 17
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
        Me.btnOutConf2.TabIndex = 18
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
        Me.btnOutConf3.TabIndex = 19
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
        Me.btnOutConf5.TabIndex = 21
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
        Me.btnOutConf4.TabIndex = 20
        Me.btnOutConf4.Text = "Config"
        Me.btnOutConf4.UseVisualStyleBackColor = False
        '
        'btnInConf6
        '
        Me.btnInConf6.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnInConf6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnInConf6.Location = New System.Drawing.Point(18, 158)
        Me.btnInConf6.Name = "btnInConf6"
        Me.btnInConf6.Size = New System.Drawing.Size(48, 25)
        Me.btnInConf6.TabIndex = 7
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
        Me.btnInConf8.TabIndex = 9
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
        Me.btnInConf7.TabIndex = 8
        Me.btnInConf7.Text = "Config"
        Me.btnInConf7.UseVisualStyleBackColor = False
        '
        'rbInput1
        '
        Me.rbInput1.Appearance = System.Windows.Forms.Appearance.Button
        Me.rbInput1.BackColor = System.Drawing.Color.PowderBlue
        Me.rbInput1.FlatAppearance.CheckedBackColor = System.Drawing.Color.AntiqueWhite
        Me.rbInput1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.rbInput1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rbInput1.Location = New System.Drawing.Point(65, 23)
        Me.rbInput1.Name = "rbInput1"
        Me.rbInput1.Size = New System.Drawing.Size(105, 25)
        Me.rbInput1.TabIndex = 33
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
        Me.ShapeContainer1.Size = New System.Drawing.Size(471, 445)
        Me.ShapeContainer1.TabIndex = 49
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
        Me.LineShape10.Y1 = 101
        Me.LineShape10.Y2 = 165
        '
        'LineShape9
        '
        Me.LineShape9.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape9.BorderWidth = 2
        Me.LineShape9.Name = "LineShape9"
        Me.LineShape9.X1 = 270
        Me.LineShape9.X2 = 270
        Me.LineShape9.Y1 = 101
        Me.LineShape9.Y2 = 165
        '
        'LineShape8
        '
        Me.LineShape8.BorderColor = System.Drawing.Color.Black
        Me.LineShape8.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape8.BorderWidth = 2
        Me.LineShape8.Name = "LineShape8"
        Me.LineShape8.X1 = 238
        Me.LineShape8.X2 = 238
        Me.LineShape8.Y1 = 101
        Me.LineShape8.Y2 = 165
        '
        'LineShape7
        '
        Me.LineShape7.BorderColor = System.Drawing.Color.Chocolate
        Me.LineShape7.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape7.BorderWidth = 2
        Me.LineShape7.Name = "LineShape7"
        Me.LineShape7.X1 = 262
        Me.LineShape7.X2 = 262
        Me.LineShape7.Y1 = 101
        Me.LineShape7.Y2 = 165
        '
        'LineShape6
        '
        Me.LineShape6.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape6.BorderWidth = 2
        Me.LineShape6.Name = "LineShape6"
        Me.LineShape6.X1 = 254
        Me.LineShape6.X2 = 254
        Me.LineShape6.Y1 = 101
        Me.LineShape6.Y2 = 165
        '
        'LineShape5
        '
        Me.LineShape5.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape5.BorderWidth = 2
        Me.LineShape5.Name = "LineShape5"
        Me.LineShape5.X1 = 230
        Me.LineShape5.X2 = 230
        Me.LineShape5.Y1 = 101
        Me.LineShape5.Y2 = 165
        '
        'LineShape4
        '
        Me.LineShape4.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape4.BorderWidth = 2
        Me.LineShape4.Name = "LineShape4"
        Me.LineShape4.X1 = 206
        Me.LineShape4.X2 = 206
        Me.LineShape4.Y1 = 101
        Me.LineShape4.Y2 = 165
        '
        'LineShape3
        '
        Me.LineShape3.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape3.BorderWidth = 2
        Me.LineShape3.Name = "LineShape3"
        Me.LineShape3.X1 = 198
        Me.LineShape3.X2 = 198
        Me.LineShape3.Y1 = 101
        Me.LineShape3.Y2 = 165
        '
        'LineShape2
        '
        Me.LineShape2.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape2.BorderWidth = 2
        Me.LineShape2.Name = "LineShape2"
        Me.LineShape2.X1 = 222
        Me.LineShape2.X2 = 222
        Me.LineShape2.Y1 = 101
        Me.LineShape2.Y2 = 165
        '
        'LineShape1
        '
        Me.LineShape1.BorderStyle = System.Drawing.Drawing2D.DashStyle.Dot
        Me.LineShape1.BorderWidth = 2
        Me.LineShape1.Name = "LineShape1"
        Me.LineShape1.X1 = 214
        Me.LineShape1.X2 = 214
        Me.LineShape1.Y1 = 101
        Me.LineShape1.Y2 = 165
        '
        'btnPrioConfig
        '
        Me.btnPrioConfig.AutoSize = True
        Me.btnPrioConfig.BackColor = System.Drawing.Color.Transparent
        Me.btnPrioConfig.Location = New System.Drawing.Point(24, 49)
        Me.btnPrioConfig.Name = "btnPrioConfig"
        Me.btnPrioConfig.Size = New System.Drawing.Size(107, 23)
        Me.btnPrioConfig.TabIndex = 3
        Me.btnPrioConfig.Text = "PrioNet"
        Me.btnPrioConfig.UseVisualStyleBackColor = False
        Me.btnPrioConfig.Visible = False
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Interval = 500
        '
        'btnOpenVumeters
        '
        Me.btnOpenVumeters.BackColor = System.Drawing.Color.Transparent
        Me.btnOpenVumeters.Location = New System.Drawing.Point(7, 49)
        Me.btnOpenVumeters.Name = "btnOpenVumeters"
        Me.btnOpenVumeters.Size = New System.Drawing.Size(79, 21)
        Me.btnOpenVumeters.TabIndex = 1
        Me.btnOpenVumeters.Text = "Vumeters"
        Me.btnOpenVumeters.UseVisualStyleBackColor = False
        '
        'textMensajes
        '
        Me.textMensajes.BackColor = System.Drawing.Color.White
        Me.textMensajes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.textMensajes.Location = New System.Drawing.Point(12, 31)
        Me.textMensajes.Multiline = True
        Me.textMensajes.Name = "textMensajes"
        Me.textMensajes.ReadOnly = True
        Me.textMensajes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textMensajes.Size = New System.Drawing.Size(355, 153)
        Me.textMensajes.TabIndex = 82
        '
        'btnFirmware
        '
        Me.btnFirmware.Location = New System.Drawing.Point(141, 22)
        Me.btnFirmware.Name = "btnFirmware"
        Me.btnFirmware.Size = New System.Drawing.Size(107, 23)
        Me.btnFirmware.TabIndex = 1
        Me.btnFirmware.Text = "File / Firmware"
        Me.btnFirmware.UseVisualStyleBackColor = True
        Me.btnFirmware.Visible = False
        '
        'btnCobranetInfo
        '
        Me.btnCobranetInfo.Enabled = False
        Me.btnCobranetInfo.Location = New System.Drawing.Point(24, 76)
        Me.btnCobranetInfo.Name = "btnCobranetInfo"
        Me.btnCobranetInfo.Size = New System.Drawing.Size(107, 23)
        Me.btnCobranetInfo.TabIndex = 6
        Me.btnCobranetInfo.Text = "Cobranet"
        Me.btnCobranetInfo.UseVisualStyleBackColor = True
        Me.btnCobranetInfo.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MenuStrip1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SystemToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(409, 22)
        Me.MenuStrip1.TabIndex = 87
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'SystemToolStripMenuItem
        '
        Me.SystemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ResetToolStripMenuItem1, Me.ScreenCalibrationToolStripMenuItem, Me.DevicePasswordsToolStripMenuItem, Me.EnableEMGDebugConfigToolStripMenuItem})
        Me.SystemToolStripMenuItem.Name = "SystemToolStripMenuItem"
        Me.SystemToolStripMenuItem.Size = New System.Drawing.Size(57, 18)
        Me.SystemToolStripMenuItem.Text = "System"
        '
        'ResetToolStripMenuItem1
        '
        Me.ResetToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NEOToolStripMenuItem, Me.ETXToolStripMenuItem, Me.FrontalToolStripMenuItem})
        Me.ResetToolStripMenuItem1.Name = "ResetToolStripMenuItem1"
        Me.ResetToolStripMenuItem1.Size = New System.Drawing.Size(170, 22)
        Me.ResetToolStripMenuItem1.Text = "Reset"
        '
        'NEOToolStripMenuItem
        '
        Me.NEOToolStripMenuItem.Name = "NEOToolStripMenuItem"
        Me.NEOToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.NEOToolStripMenuItem.Text = "Full NEO"
        '
        'ETXToolStripMenuItem
        '
        Me.ETXToolStripMenuItem.Name = "ETXToolStripMenuItem"
        Me.ETXToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.ETXToolStripMenuItem.Text = "Only ETX"
        '
        'FrontalToolStripMenuItem
        '
        Me.FrontalToolStripMenuItem.Name = "FrontalToolStripMenuItem"
        Me.FrontalToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.FrontalToolStripMenuItem.Text = "Only Frontal"
        '
        'ScreenCalibrationToolStripMenuItem
        '
        Me.ScreenCalibrationToolStripMenuItem.Name = "ScreenCalibrationToolStripMenuItem"
        Me.ScreenCalibrationToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ScreenCalibrationToolStripMenuItem.Text = "Screen Calibration"
        Me.ScreenCalibrationToolStripMenuItem.Visible = False
        '
        'DevicePasswordsToolStripMenuItem
        '
        Me.DevicePasswordsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PasswordL2ToolStripMenuItem, Me.PasswordL3ToolStripMenuItem})
        Me.DevicePasswordsToolStripMenuItem.Name = "DevicePasswordsToolStripMenuItem"
        Me.DevicePasswordsToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.DevicePasswordsToolStripMenuItem.Text = "Device Passwords"
        Me.DevicePasswordsToolStripMenuItem.Visible = False
        '
        'PasswordL2ToolStripMenuItem
        '
        Me.PasswordL2ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnableL2ToolStripMenuItem, Me.DisableL2ToolStripMenuItem})
        Me.PasswordL2ToolStripMenuItem.Name = "PasswordL2ToolStripMenuItem"
        Me.PasswordL2ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.PasswordL2ToolStripMenuItem.Text = "Password L2"
        '
        'EnableL2ToolStripMenuItem
        '
        Me.EnableL2ToolStripMenuItem.Name = "EnableL2ToolStripMenuItem"
        Me.EnableL2ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EnableL2ToolStripMenuItem.Text = "Enable"
        '
        'DisableL2ToolStripMenuItem
        '
        Me.DisableL2ToolStripMenuItem.Name = "DisableL2ToolStripMenuItem"
        Me.DisableL2ToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.DisableL2ToolStripMenuItem.Text = "Disable"
        '
        'PasswordL3ToolStripMenuItem
        '
        Me.PasswordL3ToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnableL3ToolStripMenuItem1, Me.DisableL3ToolStripMenuItem1})
        Me.PasswordL3ToolStripMenuItem.Name = "PasswordL3ToolStripMenuItem"
        Me.PasswordL3ToolStripMenuItem.Size = New System.Drawing.Size(139, 22)
        Me.PasswordL3ToolStripMenuItem.Text = "Password L3"
        '
        'EnableL3ToolStripMenuItem1
        '
        Me.EnableL3ToolStripMenuItem1.Name = "EnableL3ToolStripMenuItem1"
        Me.EnableL3ToolStripMenuItem1.Size = New System.Drawing.Size(112, 22)
        Me.EnableL3ToolStripMenuItem1.Text = "Enable"
        '
        'DisableL3ToolStripMenuItem1
        '
        Me.DisableL3ToolStripMenuItem1.Name = "DisableL3ToolStripMenuItem1"
        Me.DisableL3ToolStripMenuItem1.Size = New System.Drawing.Size(112, 22)
        Me.DisableL3ToolStripMenuItem1.Text = "Disable"
        '
        'EnableEMGDebugConfigToolStripMenuItem
        '
        Me.EnableEMGDebugConfigToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnableToolStripMenuItem, Me.DisableToolStripMenuItem})
        Me.EnableEMGDebugConfigToolStripMenuItem.Name = "EnableEMGDebugConfigToolStripMenuItem"
        Me.EnableEMGDebugConfigToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EnableEMGDebugConfigToolStripMenuItem.Text = "EMG Debug"
        Me.EnableEMGDebugConfigToolStripMenuItem.Visible = False
        '
        'EnableToolStripMenuItem
        '
        Me.EnableToolStripMenuItem.Name = "EnableToolStripMenuItem"
        Me.EnableToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.EnableToolStripMenuItem.Text = "Enable"
        '
        'DisableToolStripMenuItem
        '
        Me.DisableToolStripMenuItem.Name = "DisableToolStripMenuItem"
        Me.DisableToolStripMenuItem.Size = New System.Drawing.Size(112, 22)
        Me.DisableToolStripMenuItem.Text = "Disable"
        '
        'btnGPIOConfig
        '
        Me.btnGPIOConfig.AutoSize = True
        Me.btnGPIOConfig.BackColor = System.Drawing.Color.Transparent
        Me.btnGPIOConfig.Location = New System.Drawing.Point(258, 76)
        Me.btnGPIOConfig.Name = "btnGPIOConfig"
        Me.btnGPIOConfig.Size = New System.Drawing.Size(107, 23)
        Me.btnGPIOConfig.TabIndex = 0
        Me.btnGPIOConfig.Text = "GPIO Port"
        Me.btnGPIOConfig.UseVisualStyleBackColor = False
        Me.btnGPIOConfig.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.textMensajes)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 287)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(389, 212)
        Me.GroupBox1.TabIndex = 89
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "System Info"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnZoneManager)
        Me.GroupBox2.Controls.Add(Me.btnAdauTest)
        Me.GroupBox2.Controls.Add(Me.btnPresets)
        Me.GroupBox2.Controls.Add(Me.btnSerialPorts)
        Me.GroupBox2.Controls.Add(Me.btnAudioMsg)
        Me.GroupBox2.Controls.Add(Me.btnEvents)
        Me.GroupBox2.Controls.Add(Me.btnAcsi)
        Me.GroupBox2.Controls.Add(Me.btnSystem)
        Me.GroupBox2.Controls.Add(Me.btnCobranetInfo)
        Me.GroupBox2.Controls.Add(Me.btnFirmware)
        Me.GroupBox2.Controls.Add(Me.btnPrioConfig)
        Me.GroupBox2.Controls.Add(Me.btnGPIOConfig)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 148)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(389, 133)
        Me.GroupBox2.TabIndex = 90
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Advanced Configuration"
        '
        'btnZoneManager
        '
        Me.btnZoneManager.Location = New System.Drawing.Point(24, 19)
        Me.btnZoneManager.Name = "btnZoneManager"
        Me.btnZoneManager.Size = New System.Drawing.Size(107, 23)
        Me.btnZoneManager.TabIndex = 8
        Me.btnZoneManager.Text = "Zone Manager"
        Me.btnZoneManager.UseVisualStyleBackColor = True
        '
        'btnAdauTest
        '
        Me.btnAdauTest.Location = New System.Drawing.Point(258, 49)
        Me.btnAdauTest.Name = "btnAdauTest"
        Me.btnAdauTest.Size = New System.Drawing.Size(107, 23)
        Me.btnAdauTest.TabIndex = 5
        Me.btnAdauTest.Text = "Adau Test"
        Me.btnAdauTest.UseVisualStyleBackColor = True
        Me.btnAdauTest.Visible = False
        '
        'btnPresets
        '
        Me.btnPresets.Location = New System.Drawing.Point(258, 22)
        Me.btnPresets.Name = "btnPresets"
        Me.btnPresets.Size = New System.Drawing.Size(107, 23)
        Me.btnPresets.TabIndex = 2
        Me.btnPresets.Text = "Presets"
        Me.btnPresets.UseVisualStyleBackColor = True
        Me.btnPresets.Visible = False
        '
        'btnSerialPorts
        '
        Me.btnSerialPorts.Location = New System.Drawing.Point(258, 103)
        Me.btnSerialPorts.Name = "btnSerialPorts"
        Me.btnSerialPorts.Size = New System.Drawing.Size(107, 23)
        Me.btnSerialPorts.TabIndex = 10
        Me.btnSerialPorts.Text = "Serial Ports & VCC"
        Me.btnSerialPorts.UseMnemonic = False
        Me.btnSerialPorts.UseVisualStyleBackColor = True
        Me.btnSerialPorts.Visible = False
        '
        'btnAudioMsg
        '
        Me.btnAudioMsg.Location = New System.Drawing.Point(141, 103)
        Me.btnAudioMsg.Name = "btnAudioMsg"
        Me.btnAudioMsg.Size = New System.Drawing.Size(107, 23)
        Me.btnAudioMsg.TabIndex = 10
        Me.btnAudioMsg.Text = "Audio Messages"
        Me.btnAudioMsg.UseVisualStyleBackColor = True
        Me.btnAudioMsg.Visible = False
        '
        'btnEvents
        '
        Me.btnEvents.Location = New System.Drawing.Point(141, 76)
        Me.btnEvents.Name = "btnEvents"
        Me.btnEvents.Size = New System.Drawing.Size(107, 23)
        Me.btnEvents.TabIndex = 7
        Me.btnEvents.Text = "Events"
        Me.btnEvents.UseVisualStyleBackColor = True
        Me.btnEvents.Visible = False
        '
        'btnAcsi
        '
        Me.btnAcsi.Location = New System.Drawing.Point(141, 49)
        Me.btnAcsi.Name = "btnAcsi"
        Me.btnAcsi.Size = New System.Drawing.Size(107, 23)
        Me.btnAcsi.TabIndex = 4
        Me.btnAcsi.Text = "ACSI Devices"
        Me.btnAcsi.UseVisualStyleBackColor = True
        Me.btnAcsi.Visible = False
        '
        'numTestValue2
        '
        Me.numTestValue2.Location = New System.Drawing.Point(145, 46)
        Me.numTestValue2.Maximum = New Decimal(New Integer() {6, 0, 0, 0})
        Me.numTestValue2.Minimum = New Decimal(New Integer() {90, 0, 0, -2147483648})
        Me.numTestValue2.Name = "numTestValue2"
        Me.numTestValue2.Size = New System.Drawing.Size(48, 20)
        Me.numTestValue2.TabIndex = 4
        Me.numTestValue2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numTestValue1
        '
        Me.numTestValue1.Location = New System.Drawing.Point(145, 25)
        Me.numTestValue1.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numTestValue1.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTestValue1.Name = "numTestValue1"
        Me.numTestValue1.Size = New System.Drawing.Size(48, 20)
        Me.numTestValue1.TabIndex = 3
        Me.numTestValue1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTestValue1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ButtonTest
        '
        Me.ButtonTest.Location = New System.Drawing.Point(97, 65)
        Me.ButtonTest.Name = "ButtonTest"
        Me.ButtonTest.Size = New System.Drawing.Size(96, 23)
        Me.ButtonTest.TabIndex = 5
        Me.ButtonTest.Text = "Debug Test"
        Me.ButtonTest.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.ButtonTest)
        Me.GroupBox3.Controls.Add(Me.btnAmpMeas)
        Me.GroupBox3.Controls.Add(Label4)
        Me.GroupBox3.Controls.Add(Me.btnSupervision)
        Me.GroupBox3.Controls.Add(Label3)
        Me.GroupBox3.Controls.Add(Me.btnOpenVumeters)
        Me.GroupBox3.Controls.Add(Me.numTestValue2)
        Me.GroupBox3.Controls.Add(Me.numTestValue1)
        Me.GroupBox3.Location = New System.Drawing.Point(202, 35)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(199, 107)
        Me.GroupBox3.TabIndex = 91
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Measurement"
        Me.GroupBox3.Visible = False
        '
        'btnAmpMeas
        '
        Me.btnAmpMeas.BackColor = System.Drawing.Color.Transparent
        Me.btnAmpMeas.Location = New System.Drawing.Point(7, 71)
        Me.btnAmpMeas.Name = "btnAmpMeas"
        Me.btnAmpMeas.Size = New System.Drawing.Size(79, 21)
        Me.btnAmpMeas.TabIndex = 2
        Me.btnAmpMeas.Text = "Amp Meas"
        Me.btnAmpMeas.UseVisualStyleBackColor = False
        '
        'btnSupervision
        '
        Me.btnSupervision.BackColor = System.Drawing.Color.Transparent
        Me.btnSupervision.Location = New System.Drawing.Point(7, 27)
        Me.btnSupervision.Name = "btnSupervision"
        Me.btnSupervision.Size = New System.Drawing.Size(79, 21)
        Me.btnSupervision.TabIndex = 0
        Me.btnSupervision.Text = "Supervision"
        Me.btnSupervision.UseVisualStyleBackColor = False
        '
        'LabelStatusEMG
        '
        Me.LabelStatusEMG.AutoSize = True
        Me.LabelStatusEMG.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelStatusEMG.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatusEMG.ForeColor = System.Drawing.Color.Silver
        Me.LabelStatusEMG.Location = New System.Drawing.Point(793, 5)
        Me.LabelStatusEMG.Name = "LabelStatusEMG"
        Me.LabelStatusEMG.Size = New System.Drawing.Size(34, 13)
        Me.LabelStatusEMG.TabIndex = 10
        Me.LabelStatusEMG.Text = "EMG"
        '
        'LabelStatusFLT
        '
        Me.LabelStatusFLT.AutoSize = True
        Me.LabelStatusFLT.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelStatusFLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatusFLT.ForeColor = System.Drawing.Color.Silver
        Me.LabelStatusFLT.Location = New System.Drawing.Point(835, 5)
        Me.LabelStatusFLT.Name = "LabelStatusFLT"
        Me.LabelStatusFLT.Size = New System.Drawing.Size(27, 13)
        Me.LabelStatusFLT.TabIndex = 10
        Me.LabelStatusFLT.Text = "FLT"
        '
        'LabelStatusDIS
        '
        Me.LabelStatusDIS.AutoSize = True
        Me.LabelStatusDIS.BackColor = System.Drawing.Color.WhiteSmoke
        Me.LabelStatusDIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelStatusDIS.ForeColor = System.Drawing.Color.Silver
        Me.LabelStatusDIS.Location = New System.Drawing.Point(872, 5)
        Me.LabelStatusDIS.Name = "LabelStatusDIS"
        Me.LabelStatusDIS.Size = New System.Drawing.Size(28, 13)
        Me.LabelStatusDIS.TabIndex = 10
        Me.LabelStatusDIS.Text = "DIS"
        '
        'MainFormTALDEZA
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(409, 515)
        Me.Controls.Add(Me.LabelStatusDIS)
        Me.Controls.Add(Me.LabelStatusFLT)
        Me.Controls.Add(Me.LabelStatusEMG)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupMatrix)
        Me.Controls.Add(Me.GroupConnect)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MinimumSize = New System.Drawing.Size(425, 553)
        Me.Name = "MainFormTALDEZA"
        Me.Text = " NEO Control App"
        Me.GroupConnect.ResumeLayout(False)
        Me.GroupConnect.PerformLayout()
        Me.GroupMatrix.ResumeLayout(False)
        Me.tabInfoPanel.ResumeLayout(False)
        Me.tabLogs.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.tabPageErrors.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.numTestValue2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTestValue1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class

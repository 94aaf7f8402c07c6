Partial Class MainForm
    Inherits System.Windows.Forms.Form

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Label5 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(MainForm))
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerLeft = New System.Windows.Forms.SplitContainer()
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.panelStatusLabels = New System.Windows.Forms.Panel()
        Me.LabelStatusFLT = New System.Windows.Forms.Label()
        Me.LabelStatusEMG = New System.Windows.Forms.Label()
        Me.LabelStatusDIS = New System.Windows.Forms.Label()
        Me.panelExtensionTag = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnDiscLogo = New System.Windows.Forms.Button()
        Me.panelLinkedIP = New System.Windows.Forms.Panel()
        Me.labelAP = New System.Windows.Forms.Label()
        Me.labelModel = New System.Windows.Forms.Label()
        Me.labelConnected = New System.Windows.Forms.Label()
        Me.labelIP = New System.Windows.Forms.Label()
        Me.labelBuildNum = New System.Windows.Forms.Label()
        Me.panelConnection = New System.Windows.Forms.Panel()
        Me.checkBroadcast = New System.Windows.Forms.CheckBox()
        Me.textIP = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnAesMonitor = New System.Windows.Forms.Button()
        Me.btnExtract = New System.Windows.Forms.Button()
        Me.btnLogs = New System.Windows.Forms.Button()
        Me.btnAudioMessages = New System.Windows.Forms.Button()
        Me.btnDebugTools = New System.Windows.Forms.Button()
        Me.btnSystem = New System.Windows.Forms.Button()
        Me.btnAcsinet = New System.Windows.Forms.Button()
        Me.btnUdpClients = New System.Windows.Forms.Button()
        Me.btnSupervision = New System.Windows.Forms.Button()
        Me.btnVumeters = New System.Windows.Forms.Button()
        Me.btnFileTransfer = New System.Windows.Forms.Button()
        Me.btnMeasurements = New System.Windows.Forms.Button()
        Me.btnETXComm = New System.Windows.Forms.Button()
        Me.btnGPIO = New System.Windows.Forms.Button()
        Me.btnPresets = New System.Windows.Forms.Button()
        Me.btnAesModule = New System.Windows.Forms.Button()
        Me.btnDSPMonitor = New System.Windows.Forms.Button()
        Me.btnFlexnet = New System.Windows.Forms.Button()
        Me.btnSerialPorts = New System.Windows.Forms.Button()
        Me.btnEvents = New System.Windows.Forms.Button()
        Me.btnZoneManager = New System.Windows.Forms.Button()
        Me.labelBetaVersion = New System.Windows.Forms.Label()
        Me.panelGlobalInfo = New System.Windows.Forms.Panel()
        Me.lblLocalErrors = New System.Windows.Forms.Label()
        Me.lblGlobalInfo = New System.Windows.Forms.Label()
        Me.panelNotCompatible = New System.Windows.Forms.Panel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.panelExtensionInfo = New System.Windows.Forms.Panel()
        Me.labelExtensionUnlink = New System.Windows.Forms.Label()
        Me.LabelExtensionInfo = New System.Windows.Forms.Label()
        Me.LabelExtensionConnection = New System.Windows.Forms.Label()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.ToolStripContainer1 = New System.Windows.Forms.ToolStripContainer()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NEOToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ETXToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FrontalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableEMGDebugConfigToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EnableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DisableToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ScreenCalibrationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MELDARELDiscoverToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccessLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ChangeAccessLevelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RememberPasswordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForgetPasswordToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ShowPasswordsToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerEventos = New System.Windows.Forms.Timer(Me.components)
        Label5 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        CType(Me.SplitContainerLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerLeft.Panel1.SuspendLayout()
        Me.SplitContainerLeft.Panel2.SuspendLayout()
        Me.SplitContainerLeft.SuspendLayout()
        Me.panelStatusLabels.SuspendLayout()
        Me.panelExtensionTag.SuspendLayout()
        Me.panelLinkedIP.SuspendLayout()
        Me.panelConnection.SuspendLayout()
        Me.panelGlobalInfo.SuspendLayout()
        Me.panelNotCompatible.SuspendLayout()
        Me.panelExtensionInfo.SuspendLayout()
        Me.ToolStripContainer1.ContentPanel.SuspendLayout()
        Me.ToolStripContainer1.TopToolStripPanel.SuspendLayout()
        Me.ToolStripContainer1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label5
        '
        Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.ForeColor = System.Drawing.Color.Black
        Label5.Location = New System.Drawing.Point(42, 40)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(374, 52)
        Label5.TabIndex = 14
        Label5.Text = "The connected NEO device has a newer firmware version that is not compatible with" &
    " this version of NEOApp."
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.Color.DarkRed
        Label1.Location = New System.Drawing.Point(71, 17)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(302, 17)
        Label1.TabIndex = 16
        Label1.Text = "FIRMWARE VERSION NOT COMPATIBLE"
        '
        'Label6
        '
        Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.ForeColor = System.Drawing.Color.Black
        Label6.Location = New System.Drawing.Point(42, 84)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(360, 50)
        Label6.TabIndex = 14
        Label6.Text = "You can download the latest release of NEOApp from our support website:"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.SplitContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerMain.IsSplitterFixed = True
        Me.SplitContainerMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerMain.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainerMain.Name = "SplitContainerMain"
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.SplitContainerMain.Panel1.Controls.Add(Me.SplitContainerLeft)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.AutoScroll = True
        Me.SplitContainerMain.Panel2.BackgroundImage = CType(resources.GetObject("SplitContainerMain.Panel2.BackgroundImage"), System.Drawing.Image)
        Me.SplitContainerMain.Panel2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.SplitContainerMain.Panel2.Controls.Add(Me.labelBetaVersion)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.panelGlobalInfo)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.panelNotCompatible)
        Me.SplitContainerMain.Panel2.Controls.Add(Me.panelExtensionInfo)
        Me.SplitContainerMain.Size = New System.Drawing.Size(1264, 837)
        Me.SplitContainerMain.SplitterDistance = 135
        Me.SplitContainerMain.SplitterWidth = 1
        Me.SplitContainerMain.TabIndex = 0
        Me.SplitContainerMain.TabStop = False
        '
        'SplitContainerLeft
        '
        Me.SplitContainerLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.SplitContainerLeft.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerLeft.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerLeft.IsSplitterFixed = True
        Me.SplitContainerLeft.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerLeft.Margin = New System.Windows.Forms.Padding(0)
        Me.SplitContainerLeft.Name = "SplitContainerLeft"
        Me.SplitContainerLeft.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerLeft.Panel1
        '
        Me.SplitContainerLeft.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.SplitContainerLeft.Panel1.Controls.Add(Me.btnConnect)
        Me.SplitContainerLeft.Panel1.Controls.Add(Me.panelStatusLabels)
        Me.SplitContainerLeft.Panel1.Controls.Add(Me.panelExtensionTag)
        Me.SplitContainerLeft.Panel1.Controls.Add(Me.btnDiscLogo)
        Me.SplitContainerLeft.Panel1.Controls.Add(Me.panelLinkedIP)
        Me.SplitContainerLeft.Panel1.Controls.Add(Me.panelConnection)
        '
        'SplitContainerLeft.Panel2
        '
        Me.SplitContainerLeft.Panel2.BackColor = System.Drawing.Color.DimGray
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnAesMonitor)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnExtract)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnLogs)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnAudioMessages)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnDebugTools)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnSystem)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnAcsinet)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnUdpClients)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnSupervision)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnVumeters)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnFileTransfer)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnMeasurements)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnETXComm)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnGPIO)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnPresets)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnAesModule)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnDSPMonitor)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnFlexnet)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnSerialPorts)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnEvents)
        Me.SplitContainerLeft.Panel2.Controls.Add(Me.btnZoneManager)
        Me.SplitContainerLeft.Size = New System.Drawing.Size(133, 835)
        Me.SplitContainerLeft.SplitterDistance = 167
        Me.SplitContainerLeft.SplitterWidth = 1
        Me.SplitContainerLeft.TabIndex = 0
        Me.SplitContainerLeft.TabStop = False
        '
        'btnConnect
        '
        Me.btnConnect.BackColor = System.Drawing.Color.DarkGray
        Me.btnConnect.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.btnConnect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConnect.Location = New System.Drawing.Point(25, 129)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(75, 22)
        Me.btnConnect.TabIndex = 0
        Me.btnConnect.TabStop = False
        Me.btnConnect.Text = "Connect"
        Me.btnConnect.UseVisualStyleBackColor = False
        '
        'panelStatusLabels
        '
        Me.panelStatusLabels.BackColor = System.Drawing.Color.DimGray
        Me.panelStatusLabels.Controls.Add(Me.LabelStatusFLT)
        Me.panelStatusLabels.Controls.Add(Me.LabelStatusEMG)
        Me.panelStatusLabels.Controls.Add(Me.LabelStatusDIS)
        Me.panelStatusLabels.Location = New System.Drawing.Point(0, 3)
        Me.panelStatusLabels.Name = "panelStatusLabels"
        Me.panelStatusLabels.Size = New System.Drawing.Size(124, 22)
        Me.panelStatusLabels.TabIndex = 12
        Me.panelStatusLabels.Visible = False
        '
        'LabelStatusFLT
        '
        Me.LabelStatusFLT.AutoSize = True
        Me.LabelStatusFLT.BackColor = System.Drawing.Color.Transparent
        Me.LabelStatusFLT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelStatusFLT.ForeColor = System.Drawing.Color.Gray
        Me.LabelStatusFLT.Location = New System.Drawing.Point(51, 3)
        Me.LabelStatusFLT.Name = "LabelStatusFLT"
        Me.LabelStatusFLT.Size = New System.Drawing.Size(31, 15)
        Me.LabelStatusFLT.TabIndex = 11
        Me.LabelStatusFLT.Text = "FLT"
        '
        'LabelStatusEMG
        '
        Me.LabelStatusEMG.AutoSize = True
        Me.LabelStatusEMG.BackColor = System.Drawing.Color.Transparent
        Me.LabelStatusEMG.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelStatusEMG.ForeColor = System.Drawing.Color.Gray
        Me.LabelStatusEMG.Location = New System.Drawing.Point(5, 3)
        Me.LabelStatusEMG.Name = "LabelStatusEMG"
        Me.LabelStatusEMG.Size = New System.Drawing.Size(38, 15)
        Me.LabelStatusEMG.TabIndex = 11
        Me.LabelStatusEMG.Text = "EMG"
        '
        'LabelStatusDIS
        '
        Me.LabelStatusDIS.AutoSize = True
        Me.LabelStatusDIS.BackColor = System.Drawing.Color.Transparent
        Me.LabelStatusDIS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold)
        Me.LabelStatusDIS.ForeColor = System.Drawing.Color.Gray
        Me.LabelStatusDIS.Location = New System.Drawing.Point(90, 3)
        Me.LabelStatusDIS.Name = "LabelStatusDIS"
        Me.LabelStatusDIS.Size = New System.Drawing.Size(30, 15)
        Me.LabelStatusDIS.TabIndex = 11
        Me.LabelStatusDIS.Text = "DIS"
        '
        'panelExtensionTag
        '
        Me.panelExtensionTag.BackColor = System.Drawing.Color.DimGray
        Me.panelExtensionTag.Controls.Add(Me.Label2)
        Me.panelExtensionTag.Location = New System.Drawing.Point(1, 4)
        Me.panelExtensionTag.Name = "panelExtensionTag"
        Me.panelExtensionTag.Size = New System.Drawing.Size(124, 18)
        Me.panelExtensionTag.TabIndex = 12
        Me.panelExtensionTag.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(13, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(99, 13)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "(NEO Extension)"
        '
        'btnDiscLogo
        '
        Me.btnDiscLogo.BackColor = System.Drawing.Color.Transparent
        Me.btnDiscLogo.FlatAppearance.BorderSize = 0
        Me.btnDiscLogo.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(110, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(110, Byte), Integer))
        Me.btnDiscLogo.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer), CType(CType(90, Byte), Integer))
        Me.btnDiscLogo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDiscLogo.ForeColor = System.Drawing.Color.LightGray
        Me.btnDiscLogo.Image = CType(resources.GetObject("btnDiscLogo.Image"), System.Drawing.Image)
        Me.btnDiscLogo.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnDiscLogo.Location = New System.Drawing.Point(6, 106)
        Me.btnDiscLogo.Name = "btnDiscLogo"
        Me.btnDiscLogo.Size = New System.Drawing.Size(110, 20)
        Me.btnDiscLogo.TabIndex = 13
        Me.btnDiscLogo.TabStop = False
        Me.btnDiscLogo.Text = "Search Devices"
        Me.btnDiscLogo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnDiscLogo.UseVisualStyleBackColor = False
        '
        'panelLinkedIP
        '
        Me.panelLinkedIP.Controls.Add(Me.labelAP)
        Me.panelLinkedIP.Controls.Add(Me.labelModel)
        Me.panelLinkedIP.Controls.Add(Me.labelConnected)
        Me.panelLinkedIP.Controls.Add(Me.labelIP)
        Me.panelLinkedIP.Controls.Add(Me.labelBuildNum)
        Me.panelLinkedIP.Location = New System.Drawing.Point(0, 32)
        Me.panelLinkedIP.Name = "panelLinkedIP"
        Me.panelLinkedIP.Size = New System.Drawing.Size(124, 69)
        Me.panelLinkedIP.TabIndex = 13
        '
        'labelAP
        '
        Me.labelAP.AutoSize = True
        Me.labelAP.BackColor = System.Drawing.Color.Transparent
        Me.labelAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelAP.ForeColor = System.Drawing.Color.DarkGray
        Me.labelAP.Location = New System.Drawing.Point(2, 54)
        Me.labelAP.Name = "labelAP"
        Me.labelAP.Size = New System.Drawing.Size(98, 15)
        Me.labelAP.TabIndex = 0
        Me.labelAP.Text = "AP: v00.00.00.00"
        '
        'labelModel
        '
        Me.labelModel.BackColor = System.Drawing.Color.Transparent
        Me.labelModel.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelModel.ForeColor = System.Drawing.Color.PapayaWhip
        Me.labelModel.Location = New System.Drawing.Point(6, 1)
        Me.labelModel.Name = "labelModel"
        Me.labelModel.Size = New System.Drawing.Size(110, 21)
        Me.labelModel.TabIndex = 0
        Me.labelModel.Text = "NEO8060"
        Me.labelModel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelConnected
        '
        Me.labelConnected.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelConnected.ForeColor = System.Drawing.Color.Brown
        Me.labelConnected.Location = New System.Drawing.Point(4, 22)
        Me.labelConnected.Name = "labelConnected"
        Me.labelConnected.Size = New System.Drawing.Size(115, 13)
        Me.labelConnected.TabIndex = 1
        Me.labelConnected.Text = "Not connected"
        Me.labelConnected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelIP
        '
        Me.labelIP.AutoSize = True
        Me.labelIP.BackColor = System.Drawing.Color.Transparent
        Me.labelIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelIP.ForeColor = System.Drawing.Color.DarkGray
        Me.labelIP.Location = New System.Drawing.Point(5, 38)
        Me.labelIP.Name = "labelIP"
        Me.labelIP.Size = New System.Drawing.Size(117, 15)
        Me.labelIP.TabIndex = 0
        Me.labelIP.Text = "IP: 192.168.000.003"
        '
        'labelBuildNum
        '
        Me.labelBuildNum.AutoSize = True
        Me.labelBuildNum.BackColor = System.Drawing.Color.Transparent
        Me.labelBuildNum.ForeColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.labelBuildNum.Location = New System.Drawing.Point(98, 56)
        Me.labelBuildNum.Name = "labelBuildNum"
        Me.labelBuildNum.Size = New System.Drawing.Size(28, 13)
        Me.labelBuildNum.TabIndex = 13
        Me.labelBuildNum.Text = "b0.0"
        '
        'panelConnection
        '
        Me.panelConnection.Controls.Add(Me.checkBroadcast)
        Me.panelConnection.Controls.Add(Me.textIP)
        Me.panelConnection.Controls.Add(Me.Label4)
        Me.panelConnection.Controls.Add(Me.Label3)
        Me.panelConnection.Location = New System.Drawing.Point(2, 32)
        Me.panelConnection.Name = "panelConnection"
        Me.panelConnection.Size = New System.Drawing.Size(120, 69)
        Me.panelConnection.TabIndex = 13
        '
        'checkBroadcast
        '
        Me.checkBroadcast.AutoSize = True
        Me.checkBroadcast.BackColor = System.Drawing.Color.Transparent
        Me.checkBroadcast.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.checkBroadcast.ForeColor = System.Drawing.Color.LightGray
        Me.checkBroadcast.Location = New System.Drawing.Point(81, 21)
        Me.checkBroadcast.Name = "checkBroadcast"
        Me.checkBroadcast.Size = New System.Drawing.Size(40, 17)
        Me.checkBroadcast.TabIndex = 1
        Me.checkBroadcast.Text = "BC"
        Me.checkBroadcast.UseVisualStyleBackColor = False
        Me.checkBroadcast.Visible = False
        '
        'textIP
        '
        Me.textIP.BackColor = System.Drawing.Color.LightGray
        Me.textIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.textIP.Location = New System.Drawing.Point(6, 38)
        Me.textIP.MaxLength = 22
        Me.textIP.Name = "textIP"
        Me.textIP.Size = New System.Drawing.Size(105, 20)
        Me.textIP.TabIndex = 0
        Me.textIP.Text = "192.168.0.3"
        Me.textIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(4, 4)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 13)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Not connected"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.ForeColor = System.Drawing.Color.LightGray
        Me.Label3.Location = New System.Drawing.Point(18, 23)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(58, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "IP Address"
        '
        'btnAesMonitor
        '
        Me.btnAesMonitor.BackColor = System.Drawing.Color.Gray
        Me.btnAesMonitor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnAesMonitor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAesMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnAesMonitor.ForeColor = System.Drawing.Color.White
        Me.btnAesMonitor.Location = New System.Drawing.Point(2, 582)
        Me.btnAesMonitor.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAesMonitor.Name = "btnAesMonitor"
        Me.btnAesMonitor.Size = New System.Drawing.Size(122, 28)
        Me.btnAesMonitor.TabIndex = 19
        Me.btnAesMonitor.Text = "AES Monitor"
        Me.btnAesMonitor.UseVisualStyleBackColor = False
        Me.btnAesMonitor.Visible = False
        '
        'btnExtract
        '
        Me.btnExtract.BackColor = System.Drawing.Color.Transparent
        Me.btnExtract.BackgroundImage = CType(resources.GetObject("btnExtract.BackgroundImage"), System.Drawing.Image)
        Me.btnExtract.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.btnExtract.FlatAppearance.BorderSize = 0
        Me.btnExtract.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnExtract.ForeColor = System.Drawing.Color.Transparent
        Me.btnExtract.Location = New System.Drawing.Point(93, 669)
        Me.btnExtract.Margin = New System.Windows.Forms.Padding(2)
        Me.btnExtract.Name = "btnExtract"
        Me.btnExtract.Size = New System.Drawing.Size(14, 12)
        Me.btnExtract.TabIndex = 11
        Me.btnExtract.UseVisualStyleBackColor = False
        Me.btnExtract.Visible = False
        '
        'btnLogs
        '
        Me.btnLogs.BackColor = System.Drawing.Color.Gray
        Me.btnLogs.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnLogs.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogs.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnLogs.ForeColor = System.Drawing.Color.White
        Me.btnLogs.Location = New System.Drawing.Point(2, 225)
        Me.btnLogs.Margin = New System.Windows.Forms.Padding(0)
        Me.btnLogs.Name = "btnLogs"
        Me.btnLogs.Size = New System.Drawing.Size(122, 28)
        Me.btnLogs.TabIndex = 7
        Me.btnLogs.Text = "Logs && Monitor"
        Me.btnLogs.UseVisualStyleBackColor = False
        '
        'btnAudioMessages
        '
        Me.btnAudioMessages.BackColor = System.Drawing.Color.Gray
        Me.btnAudioMessages.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnAudioMessages.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAudioMessages.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnAudioMessages.ForeColor = System.Drawing.Color.White
        Me.btnAudioMessages.Location = New System.Drawing.Point(2, 150)
        Me.btnAudioMessages.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAudioMessages.Name = "btnAudioMessages"
        Me.btnAudioMessages.Size = New System.Drawing.Size(122, 28)
        Me.btnAudioMessages.TabIndex = 5
        Me.btnAudioMessages.Text = "Audio Messages"
        Me.btnAudioMessages.UseVisualStyleBackColor = False
        '
        'btnDebugTools
        '
        Me.btnDebugTools.BackColor = System.Drawing.Color.Gray
        Me.btnDebugTools.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnDebugTools.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDebugTools.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnDebugTools.ForeColor = System.Drawing.Color.White
        Me.btnDebugTools.Location = New System.Drawing.Point(2, 553)
        Me.btnDebugTools.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDebugTools.Name = "btnDebugTools"
        Me.btnDebugTools.Size = New System.Drawing.Size(122, 28)
        Me.btnDebugTools.TabIndex = 18
        Me.btnDebugTools.Text = "Debug Tools"
        Me.btnDebugTools.UseVisualStyleBackColor = False
        Me.btnDebugTools.Visible = False
        '
        'btnSystem
        '
        Me.btnSystem.BackColor = System.Drawing.Color.Gray
        Me.btnSystem.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSystem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSystem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnSystem.ForeColor = System.Drawing.Color.White
        Me.btnSystem.Location = New System.Drawing.Point(2, 5)
        Me.btnSystem.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSystem.Name = "btnSystem"
        Me.btnSystem.Size = New System.Drawing.Size(122, 28)
        Me.btnSystem.TabIndex = 0
        Me.btnSystem.Text = "System"
        Me.btnSystem.UseVisualStyleBackColor = False
        '
        'btnAcsinet
        '
        Me.btnAcsinet.BackColor = System.Drawing.Color.Gray
        Me.btnAcsinet.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnAcsinet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAcsinet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnAcsinet.ForeColor = System.Drawing.Color.White
        Me.btnAcsinet.Location = New System.Drawing.Point(2, 63)
        Me.btnAcsinet.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAcsinet.Name = "btnAcsinet"
        Me.btnAcsinet.Size = New System.Drawing.Size(122, 28)
        Me.btnAcsinet.TabIndex = 2
        Me.btnAcsinet.Text = "ACSI && ACSINet"
        Me.btnAcsinet.UseVisualStyleBackColor = False
        '
        'btnUdpClients
        '
        Me.btnUdpClients.BackColor = System.Drawing.Color.Gray
        Me.btnUdpClients.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnUdpClients.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnUdpClients.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnUdpClients.ForeColor = System.Drawing.Color.White
        Me.btnUdpClients.Location = New System.Drawing.Point(2, 515)
        Me.btnUdpClients.Margin = New System.Windows.Forms.Padding(0)
        Me.btnUdpClients.Name = "btnUdpClients"
        Me.btnUdpClients.Size = New System.Drawing.Size(122, 28)
        Me.btnUdpClients.TabIndex = 17
        Me.btnUdpClients.Text = "UDP Clients"
        Me.btnUdpClients.UseVisualStyleBackColor = False
        '
        'btnSupervision
        '
        Me.btnSupervision.BackColor = System.Drawing.Color.Gray
        Me.btnSupervision.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSupervision.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSupervision.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnSupervision.ForeColor = System.Drawing.Color.White
        Me.btnSupervision.Location = New System.Drawing.Point(2, 341)
        Me.btnSupervision.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSupervision.Name = "btnSupervision"
        Me.btnSupervision.Size = New System.Drawing.Size(122, 28)
        Me.btnSupervision.TabIndex = 11
        Me.btnSupervision.Text = "Supervision"
        Me.btnSupervision.UseVisualStyleBackColor = False
        '
        'btnVumeters
        '
        Me.btnVumeters.BackColor = System.Drawing.Color.Gray
        Me.btnVumeters.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnVumeters.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnVumeters.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnVumeters.ForeColor = System.Drawing.Color.White
        Me.btnVumeters.Location = New System.Drawing.Point(2, 399)
        Me.btnVumeters.Margin = New System.Windows.Forms.Padding(0)
        Me.btnVumeters.Name = "btnVumeters"
        Me.btnVumeters.Size = New System.Drawing.Size(122, 28)
        Me.btnVumeters.TabIndex = 13
        Me.btnVumeters.Text = "Vumeters"
        Me.btnVumeters.UseVisualStyleBackColor = False
        '
        'btnFileTransfer
        '
        Me.btnFileTransfer.BackColor = System.Drawing.Color.Gray
        Me.btnFileTransfer.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFileTransfer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFileTransfer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnFileTransfer.ForeColor = System.Drawing.Color.White
        Me.btnFileTransfer.Location = New System.Drawing.Point(2, 428)
        Me.btnFileTransfer.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFileTransfer.Name = "btnFileTransfer"
        Me.btnFileTransfer.Size = New System.Drawing.Size(122, 28)
        Me.btnFileTransfer.TabIndex = 14
        Me.btnFileTransfer.Text = "Files / Firmware"
        Me.btnFileTransfer.UseVisualStyleBackColor = False
        '
        'btnMeasurements
        '
        Me.btnMeasurements.BackColor = System.Drawing.Color.Gray
        Me.btnMeasurements.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnMeasurements.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnMeasurements.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnMeasurements.ForeColor = System.Drawing.Color.White
        Me.btnMeasurements.Location = New System.Drawing.Point(2, 370)
        Me.btnMeasurements.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMeasurements.Name = "btnMeasurements"
        Me.btnMeasurements.Size = New System.Drawing.Size(122, 28)
        Me.btnMeasurements.TabIndex = 12
        Me.btnMeasurements.Text = "Measurements"
        Me.btnMeasurements.UseVisualStyleBackColor = False
        '
        'btnETXComm
        '
        Me.btnETXComm.BackColor = System.Drawing.Color.Gray
        Me.btnETXComm.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnETXComm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnETXComm.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnETXComm.ForeColor = System.Drawing.Color.White
        Me.btnETXComm.Location = New System.Drawing.Point(2, 457)
        Me.btnETXComm.Margin = New System.Windows.Forms.Padding(0)
        Me.btnETXComm.Name = "btnETXComm"
        Me.btnETXComm.Size = New System.Drawing.Size(122, 28)
        Me.btnETXComm.TabIndex = 15
        Me.btnETXComm.Text = "ETX Comm Tool"
        Me.btnETXComm.UseVisualStyleBackColor = False
        '
        'btnGPIO
        '
        Me.btnGPIO.BackColor = System.Drawing.Color.Gray
        Me.btnGPIO.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnGPIO.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnGPIO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnGPIO.ForeColor = System.Drawing.Color.White
        Me.btnGPIO.Location = New System.Drawing.Point(2, 312)
        Me.btnGPIO.Margin = New System.Windows.Forms.Padding(0)
        Me.btnGPIO.Name = "btnGPIO"
        Me.btnGPIO.Size = New System.Drawing.Size(122, 28)
        Me.btnGPIO.TabIndex = 10
        Me.btnGPIO.Text = "GPIO Port"
        Me.btnGPIO.UseVisualStyleBackColor = False
        '
        'btnPresets
        '
        Me.btnPresets.BackColor = System.Drawing.Color.Gray
        Me.btnPresets.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnPresets.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPresets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnPresets.ForeColor = System.Drawing.Color.White
        Me.btnPresets.Location = New System.Drawing.Point(2, 179)
        Me.btnPresets.Margin = New System.Windows.Forms.Padding(0)
        Me.btnPresets.Name = "btnPresets"
        Me.btnPresets.Size = New System.Drawing.Size(122, 28)
        Me.btnPresets.TabIndex = 6
        Me.btnPresets.Text = "Presets"
        Me.btnPresets.UseVisualStyleBackColor = False
        '
        'btnAesModule
        '
        Me.btnAesModule.BackColor = System.Drawing.Color.Gray
        Me.btnAesModule.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnAesModule.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAesModule.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnAesModule.ForeColor = System.Drawing.Color.White
        Me.btnAesModule.Location = New System.Drawing.Point(2, 283)
        Me.btnAesModule.Margin = New System.Windows.Forms.Padding(0)
        Me.btnAesModule.Name = "btnAesModule"
        Me.btnAesModule.Size = New System.Drawing.Size(122, 28)
        Me.btnAesModule.TabIndex = 9
        Me.btnAesModule.Text = "AES67 Module"
        Me.btnAesModule.UseVisualStyleBackColor = False
        '
        'btnDSPMonitor
        '
        Me.btnDSPMonitor.BackColor = System.Drawing.Color.Gray
        Me.btnDSPMonitor.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnDSPMonitor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDSPMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnDSPMonitor.ForeColor = System.Drawing.Color.White
        Me.btnDSPMonitor.Location = New System.Drawing.Point(2, 254)
        Me.btnDSPMonitor.Margin = New System.Windows.Forms.Padding(0)
        Me.btnDSPMonitor.Name = "btnDSPMonitor"
        Me.btnDSPMonitor.Size = New System.Drawing.Size(122, 28)
        Me.btnDSPMonitor.TabIndex = 8
        Me.btnDSPMonitor.Text = "DSP Monitor"
        Me.btnDSPMonitor.UseVisualStyleBackColor = False
        '
        'btnFlexnet
        '
        Me.btnFlexnet.BackColor = System.Drawing.Color.Gray
        Me.btnFlexnet.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnFlexnet.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFlexnet.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnFlexnet.ForeColor = System.Drawing.Color.White
        Me.btnFlexnet.Location = New System.Drawing.Point(2, 92)
        Me.btnFlexnet.Margin = New System.Windows.Forms.Padding(0)
        Me.btnFlexnet.Name = "btnFlexnet"
        Me.btnFlexnet.Size = New System.Drawing.Size(122, 28)
        Me.btnFlexnet.TabIndex = 3
        Me.btnFlexnet.Text = "Flexnet"
        Me.btnFlexnet.UseVisualStyleBackColor = False
        '
        'btnSerialPorts
        '
        Me.btnSerialPorts.BackColor = System.Drawing.Color.Gray
        Me.btnSerialPorts.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnSerialPorts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSerialPorts.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnSerialPorts.ForeColor = System.Drawing.Color.White
        Me.btnSerialPorts.Location = New System.Drawing.Point(2, 486)
        Me.btnSerialPorts.Margin = New System.Windows.Forms.Padding(0)
        Me.btnSerialPorts.Name = "btnSerialPorts"
        Me.btnSerialPorts.Size = New System.Drawing.Size(122, 28)
        Me.btnSerialPorts.TabIndex = 16
        Me.btnSerialPorts.Text = "Serial Ports && VCC"
        Me.btnSerialPorts.UseVisualStyleBackColor = False
        '
        'btnEvents
        '
        Me.btnEvents.BackColor = System.Drawing.Color.Gray
        Me.btnEvents.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnEvents.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnEvents.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnEvents.ForeColor = System.Drawing.Color.White
        Me.btnEvents.Location = New System.Drawing.Point(2, 121)
        Me.btnEvents.Margin = New System.Windows.Forms.Padding(0)
        Me.btnEvents.Name = "btnEvents"
        Me.btnEvents.Size = New System.Drawing.Size(122, 28)
        Me.btnEvents.TabIndex = 4
        Me.btnEvents.Text = "Events"
        Me.btnEvents.UseVisualStyleBackColor = False
        '
        'btnZoneManager
        '
        Me.btnZoneManager.BackColor = System.Drawing.Color.Gray
        Me.btnZoneManager.FlatAppearance.BorderColor = System.Drawing.Color.Black
        Me.btnZoneManager.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZoneManager.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnZoneManager.ForeColor = System.Drawing.Color.LightBlue
        Me.btnZoneManager.Location = New System.Drawing.Point(2, 34)
        Me.btnZoneManager.Margin = New System.Windows.Forms.Padding(0)
        Me.btnZoneManager.Name = "btnZoneManager"
        Me.btnZoneManager.Size = New System.Drawing.Size(122, 28)
        Me.btnZoneManager.TabIndex = 1
        Me.btnZoneManager.Text = "Zone Manager"
        Me.btnZoneManager.UseVisualStyleBackColor = False
        '
        'labelBetaVersion
        '
        Me.labelBetaVersion.AutoSize = True
        Me.labelBetaVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelBetaVersion.ForeColor = System.Drawing.Color.PapayaWhip
        Me.labelBetaVersion.Location = New System.Drawing.Point(932, 35)
        Me.labelBetaVersion.Name = "labelBetaVersion"
        Me.labelBetaVersion.Size = New System.Drawing.Size(MAX_ACCEPTED_FW_VERSION_v4x, 16)
        Me.labelBetaVersion.TabIndex = 18
        Me.labelBetaVersion.Text = "--> BETA VERSION <--"
        Me.labelBetaVersion.Visible = False
        '
        'panelGlobalInfo
        '
        Me.panelGlobalInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelGlobalInfo.Controls.Add(Me.lblLocalErrors)
        Me.panelGlobalInfo.Controls.Add(Me.lblGlobalInfo)
        Me.panelGlobalInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelGlobalInfo.Location = New System.Drawing.Point(0, 803)
        Me.panelGlobalInfo.Name = "panelGlobalInfo"
        Me.panelGlobalInfo.Size = New System.Drawing.Size(1138, 15)
        Me.panelGlobalInfo.TabIndex = 17
        '
        'lblLocalErrors
        '
        Me.lblLocalErrors.AutoSize = True
        Me.lblLocalErrors.Dock = System.Windows.Forms.DockStyle.Left
        Me.lblLocalErrors.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblLocalErrors.ForeColor = System.Drawing.Color.Gainsboro
        Me.lblLocalErrors.Location = New System.Drawing.Point(0, 0)
        Me.lblLocalErrors.Name = "lblLocalErrors"
        Me.lblLocalErrors.Padding = New System.Windows.Forms.Padding(10, 0, 0, 2)
        Me.lblLocalErrors.Size = New System.Drawing.Size(83, 17)
        Me.lblLocalErrors.TabIndex = 3
        Me.lblLocalErrors.Text = "Live Errors: 0"
        '
        'lblGlobalInfo
        '
        Me.lblGlobalInfo.AutoSize = True
        Me.lblGlobalInfo.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblGlobalInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblGlobalInfo.Location = New System.Drawing.Point(1063, 0)
        Me.lblGlobalInfo.Name = "lblGlobalInfo"
        Me.lblGlobalInfo.Padding = New System.Windows.Forms.Padding(0, 0, 10, 2)
        Me.lblGlobalInfo.Size = New System.Drawing.Size(75, 17)
        Me.lblGlobalInfo.TabIndex = 0
        Me.lblGlobalInfo.Text = "Global Info"
        '
        'panelNotCompatible
        '
        Me.panelNotCompatible.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.panelNotCompatible.Controls.Add(Label1)
        Me.panelNotCompatible.Controls.Add(Me.LinkLabel1)
        Me.panelNotCompatible.Controls.Add(Label6)
        Me.panelNotCompatible.Controls.Add(Label5)
        Me.panelNotCompatible.Location = New System.Drawing.Point(471, -34)
        Me.panelNotCompatible.Name = "panelNotCompatible"
        Me.panelNotCompatible.Size = New System.Drawing.Size(445, 188)
        Me.panelNotCompatible.TabIndex = 16
        Me.panelNotCompatible.Visible = False
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!)
        Me.LinkLabel1.LinkColor = System.Drawing.Color.DarkBlue
        Me.LinkLabel1.Location = New System.Drawing.Point(174, 109)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(223, 17)
        Me.LinkLabel1.TabIndex = 15
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "https://support.vendor.example/"
        Me.LinkLabel1.VisitedLinkColor = System.Drawing.Color.DarkBlue
        '
        'panelExtensionInfo
        '
        Me.panelExtensionInfo.BackColor = System.Drawing.Color.Gray
        Me.panelExtensionInfo.Controls.Add(Me.labelExtensionUnlink)
        Me.panelExtensionInfo.Controls.Add(Me.LabelExtensionInfo)
        Me.panelExtensionInfo.Controls.Add(Me.LabelExtensionConnection)
        Me.panelExtensionInfo.Location = New System.Drawing.Point(779, 6)
        Me.panelExtensionInfo.Name = "panelExtensionInfo"
        Me.panelExtensionInfo.Size = New System.Drawing.Size(359, 18)
        Me.panelExtensionInfo.TabIndex = 12
        '
        'labelExtensionUnlink
        '
        Me.labelExtensionUnlink.AutoSize = True
        Me.labelExtensionUnlink.BackColor = System.Drawing.Color.Transparent
        Me.labelExtensionUnlink.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.labelExtensionUnlink.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.labelExtensionUnlink.Location = New System.Drawing.Point(202, 2)
        Me.labelExtensionUnlink.Name = "labelExtensionUnlink"
        Me.labelExtensionUnlink.Size = New System.Drawing.Size(58, 13)
        Me.labelExtensionUnlink.TabIndex = 12
        Me.labelExtensionUnlink.Text = "[UNLINK]"
        Me.labelExtensionUnlink.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.labelExtensionUnlink.Visible = False
        '
        'LabelExtensionInfo
        '
        Me.LabelExtensionInfo.BackColor = System.Drawing.Color.Transparent
        Me.LabelExtensionInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.LabelExtensionInfo.ForeColor = System.Drawing.Color.LightGray
        Me.LabelExtensionInfo.Location = New System.Drawing.Point(3, 2)
        Me.LabelExtensionInfo.Name = "LabelExtensionInfo"
        Me.LabelExtensionInfo.Size = New System.Drawing.Size(200, 13)
        Me.LabelExtensionInfo.TabIndex = 11
        Me.LabelExtensionInfo.Text = "(Linked to master 192.168.0.3)"
        Me.LabelExtensionInfo.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'LabelExtensionConnection
        '
        Me.LabelExtensionConnection.BackColor = System.Drawing.Color.Transparent
        Me.LabelExtensionConnection.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold)
        Me.LabelExtensionConnection.ForeColor = System.Drawing.Color.FromArgb(CType(CType(225, Byte), Integer), CType(CType(60, Byte), Integer), CType(CType(60, Byte), Integer))
        Me.LabelExtensionConnection.Location = New System.Drawing.Point(261, 2)
        Me.LabelExtensionConnection.Name = "LabelExtensionConnection"
        Me.LabelExtensionConnection.Size = New System.Drawing.Size(98, 13)
        Me.LabelExtensionConnection.TabIndex = 13
        Me.LabelExtensionConnection.Text = "[not connected]"
        Me.LabelExtensionConnection.Visible = False
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Interval = 500
        '
        'ToolStripContainer1
        '
        '
        'ToolStripContainer1.ContentPanel
        '
        Me.ToolStripContainer1.ContentPanel.Controls.Add(Me.SplitContainerMain)
        Me.ToolStripContainer1.ContentPanel.Size = New System.Drawing.Size(1264, 837)
        Me.ToolStripContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripContainer1.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripContainer1.Margin = New System.Windows.Forms.Padding(0)
        Me.ToolStripContainer1.Name = "ToolStripContainer1"
        Me.ToolStripContainer1.Size = New System.Drawing.Size(1264, 861)
        Me.ToolStripContainer1.TabIndex = 1
        Me.ToolStripContainer1.Text = "ToolStripContainer1"
        '
        'ToolStripContainer1.TopToolStripPanel
        '
        Me.ToolStripContainer1.TopToolStripPanel.Controls.Add(Me.MenuStrip1)
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.Gray
        Me.MenuStrip1.Dock = System.Windows.Forms.DockStyle.None
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(18, 18)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.AccessLevelToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1264, 24)
        Me.MenuStrip1.TabIndex = 0
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SystemToolStripMenuItem, Me.EnableEMGDebugConfigToolStripMenuItem, Me.ScreenCalibrationToolStripMenuItem, Me.MELDARELDiscoverToolToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(57, 20)
        Me.ToolStripMenuItem1.Text = "System"
        '
        'SystemToolStripMenuItem
        '
        Me.SystemToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NEOToolStripMenuItem, Me.ETXToolStripMenuItem, Me.FrontalToolStripMenuItem})
        Me.SystemToolStripMenuItem.Name = "SystemToolStripMenuItem"
        Me.SystemToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.SystemToolStripMenuItem.Text = "Restart"
        '
        'NEOToolStripMenuItem
        '
        Me.NEOToolStripMenuItem.Name = "NEOToolStripMenuItem"
        Me.NEOToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.NEOToolStripMenuItem.Text = "NEO"
        '
        'ETXToolStripMenuItem
        '
        Me.ETXToolStripMenuItem.Name = "ETXToolStripMenuItem"
        Me.ETXToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.ETXToolStripMenuItem.Text = "ETX"
        '
        'FrontalToolStripMenuItem
        '
        Me.FrontalToolStripMenuItem.Name = "FrontalToolStripMenuItem"
        Me.FrontalToolStripMenuItem.Size = New System.Drawing.Size(111, 22)
        Me.FrontalToolStripMenuItem.Text = "Frontal"
        '
        'EnableEMGDebugConfigToolStripMenuItem
        '
        Me.EnableEMGDebugConfigToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EnableToolStripMenuItem, Me.DisableToolStripMenuItem})
        Me.EnableEMGDebugConfigToolStripMenuItem.Name = "EnableEMGDebugConfigToolStripMenuItem"
        Me.EnableEMGDebugConfigToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.EnableEMGDebugConfigToolStripMenuItem.Text = "EMG Debug"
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
        'ScreenCalibrationToolStripMenuItem
        '
        Me.ScreenCalibrationToolStripMenuItem.Name = "ScreenCalibrationToolStripMenuItem"
        Me.ScreenCalibrationToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.ScreenCalibrationToolStripMenuItem.Text = "Screen Calibration"
        '
        'MELDARELDiscoverToolToolStripMenuItem
        '
        Me.MELDARELDiscoverToolToolStripMenuItem.Name = "MELDARELDiscoverToolToolStripMenuItem"
        Me.MELDARELDiscoverToolToolStripMenuItem.Size = New System.Drawing.Size(170, 22)
        Me.MELDARELDiscoverToolToolStripMenuItem.Text = "MELDAREL Discover tool"
        '
        'AccessLevelToolStripMenuItem
        '
        Me.AccessLevelToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeAccessLevelToolStripMenuItem, Me.RememberPasswordToolStripMenuItem, Me.ForgetPasswordToolStripMenuItem1, Me.ShowPasswordsToolStripMenuItem1})
        Me.AccessLevelToolStripMenuItem.Name = "AccessLevelToolStripMenuItem"
        Me.AccessLevelToolStripMenuItem.Size = New System.Drawing.Size(85, 20)
        Me.AccessLevelToolStripMenuItem.Text = "Access Level"
        '
        'ChangeAccessLevelToolStripMenuItem
        '
        Me.ChangeAccessLevelToolStripMenuItem.Name = "ChangeAccessLevelToolStripMenuItem"
        Me.ChangeAccessLevelToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.ChangeAccessLevelToolStripMenuItem.Text = "Change Access Level"
        '
        'RememberPasswordToolStripMenuItem
        '
        Me.RememberPasswordToolStripMenuItem.Name = "RememberPasswordToolStripMenuItem"
        Me.RememberPasswordToolStripMenuItem.Size = New System.Drawing.Size(185, 22)
        Me.RememberPasswordToolStripMenuItem.Text = "Remember Password"
        '
        'ForgetPasswordToolStripMenuItem1
        '
        Me.ForgetPasswordToolStripMenuItem1.Name = "ForgetPasswordToolStripMenuItem1"
        Me.ForgetPasswordToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.ForgetPasswordToolStripMenuItem1.Text = "Forget Password"
        '
        'ShowPasswordsToolStripMenuItem1
        '
        Me.ShowPasswordsToolStripMenuItem1.Name = "ShowPasswordsToolStripMenuItem1"
        Me.ShowPasswordsToolStripMenuItem1.Size = New System.Drawing.Size(185, 22)
        Me.ShowPasswordsToolStripMenuItem1.Text = "Show Passwords"
        '
        'TimerEventos
        '
        Me.TimerEventos.Enabled = True
        Me.TimerEventos.Interval = 250
        '
        'MainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.DimGray
        Me.ClientSize = New System.Drawing.Size(1264, 861)
        Me.Controls.Add(Me.ToolStripContainer1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.MinimumSize = New System.Drawing.Size(1000, 600)
        Me.Name = "MainForm"
        Me.Text = "NEOAPP"
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.PerformLayout()
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.ResumeLayout(False)
        Me.SplitContainerLeft.Panel1.ResumeLayout(False)
        Me.SplitContainerLeft.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerLeft.ResumeLayout(False)
        Me.panelStatusLabels.ResumeLayout(False)
        Me.panelStatusLabels.PerformLayout()
        Me.panelExtensionTag.ResumeLayout(False)
        Me.panelExtensionTag.PerformLayout()
        Me.panelLinkedIP.ResumeLayout(False)
        Me.panelLinkedIP.PerformLayout()
        Me.panelConnection.ResumeLayout(False)
        Me.panelConnection.PerformLayout()
        Me.panelGlobalInfo.ResumeLayout(False)
        Me.panelGlobalInfo.PerformLayout()
        Me.panelNotCompatible.ResumeLayout(False)
        Me.panelNotCompatible.PerformLayout()
        Me.panelExtensionInfo.ResumeLayout(False)
        Me.panelExtensionInfo.PerformLayout()
        Me.ToolStripContainer1.ContentPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.ResumeLayout(False)
        Me.ToolStripContainer1.TopToolStripPanel.PerformLayout()
        Me.ToolStripContainer1.ResumeLayout(False)
        Me.ToolStripContainer1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class

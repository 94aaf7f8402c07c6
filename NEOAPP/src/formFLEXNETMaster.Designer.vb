<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formFlexnetMaster
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formFlexnetMaster))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.dgFlexDevices = New System.Windows.Forms.DataGridView()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Duration = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.SO_Ver = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.AP_Ver = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnDiscover = New System.Windows.Forms.Button()
        Me.btnUnlink = New System.Windows.Forms.Button()
        Me.GroupBoxLinkedDevs = New System.Windows.Forms.GroupBox()
        Me.btnViewDevConfig = New System.Windows.Forms.Button()
        Me.GroupBoxExtraInfo = New System.Windows.Forms.GroupBox()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.GroupBoxActions = New System.Windows.Forms.GroupBox()
        Me.btnAddNew = New System.Windows.Forms.Button()
        Me.btnUnlinkAll = New System.Windows.Forms.Button()
        Me.CheckBoxIpRank = New System.Windows.Forms.CheckBox()
        Me.PanelIpRank = New System.Windows.Forms.Panel()
        Me.textIPTo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.textIPFrom = New System.Windows.Forms.TextBox()
        Me.btnImportConfig = New System.Windows.Forms.Button()
        Me.btnExportConfig = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.comboECIEntry = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.groupImportExport = New System.Windows.Forms.GroupBox()
        Me.PanelDebugFlex = New System.Windows.Forms.Panel()
        Me.rbMix = New System.Windows.Forms.RadioButton()
        Me.rb8Ch = New System.Windows.Forms.RadioButton()
        Me.rb4Ch = New System.Windows.Forms.RadioButton()
        Me.numTestSlavesCount = New System.Windows.Forms.NumericUpDown()
        Me.btnCreateFlexnet = New System.Windows.Forms.Button()
        Me.GroupLinkMonitor = New System.Windows.Forms.GroupBox()
        Me.btnResetStats = New System.Windows.Forms.Button()
        Me.dgFlexLinkMonitor = New System.Windows.Forms.DataGridView()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupLoopSupervisionMonitor = New System.Windows.Forms.GroupBox()
        Me.labelLoopStatusValue = New System.Windows.Forms.Label()
        Me.labelLoopStatus = New System.Windows.Forms.Label()
        Me.labelLoopSendFailValue = New System.Windows.Forms.Label()
        Me.labelLoopSendFail = New System.Windows.Forms.Label()
        Me.labelLoopStormDetectedValue = New System.Windows.Forms.Label()
        Me.labelLoopStormDetected = New System.Windows.Forms.Label()
        Me.labelLoopOpenBackupValue = New System.Windows.Forms.Label()
        Me.labelLoopOpenBackup = New System.Windows.Forms.Label()
        Me.labelLoopTokenMaxValue = New System.Windows.Forms.Label()
        Me.labelLoopTokenMax = New System.Windows.Forms.Label()
        Me.labelLoopCurrentTokenValue = New System.Windows.Forms.Label()
        Me.labelLoopCurrentToken = New System.Windows.Forms.Label()
        Me.labelLoopRecvTokensValue = New System.Windows.Forms.Label()
        Me.labelLoopRecvTokens = New System.Windows.Forms.Label()
        Me.labelLoopSentTokensValue = New System.Windows.Forms.Label()
        Me.labelLoopSentTokens = New System.Windows.Forms.Label()
        Me.TimerLinkMonitor = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxSubnetBroadcast = New System.Windows.Forms.GroupBox()
        Me.checkEnableSubnetBroadcastMode = New System.Windows.Forms.CheckBox()
        Me.textMasterIp1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.checkBackupEnable = New System.Windows.Forms.CheckBox()
        Me.groupBackupConfig = New System.Windows.Forms.GroupBox()
        Me.labelStatus = New System.Windows.Forms.Label()
        Me.label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.labelEditBackup = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.btnEdit = New System.Windows.Forms.Button()
        Me.btnConfirmChanges = New System.Windows.Forms.Button()
        Me.btnDiscardChanges = New System.Windows.Forms.Button()
        Me.labelMasterIp2 = New System.Windows.Forms.Label()
        Me.labelMasterIp1 = New System.Windows.Forms.Label()
        Me.textMasterIp2 = New System.Windows.Forms.TextBox()
        Me.labelBackupEnabled = New System.Windows.Forms.Label()
        Me.TabControlMain = New System.Windows.Forms.TabControl()
        Me.tabLinkedDevices = New System.Windows.Forms.TabPage()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPageLinkMonitor = New System.Windows.Forms.TabPage()
        CType(Me.dgFlexDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxLinkedDevs.SuspendLayout()
        Me.GroupBoxActions.SuspendLayout()
        Me.PanelIpRank.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.groupImportExport.SuspendLayout()
        Me.PanelDebugFlex.SuspendLayout()
        CType(Me.numTestSlavesCount, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupLinkMonitor.SuspendLayout()
        CType(Me.dgFlexLinkMonitor, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupLoopSupervisionMonitor.SuspendLayout()
        Me.GroupBoxSubnetBroadcast.SuspendLayout()
        Me.groupBackupConfig.SuspendLayout()
        Me.TabControlMain.SuspendLayout()
        Me.tabLinkedDevices.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPageLinkMonitor.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'dgFlexDevices
        '
        Me.dgFlexDevices.AllowUserToAddRows = False
        Me.dgFlexDevices.AllowUserToDeleteRows = False
        Me.dgFlexDevices.AllowUserToResizeRows = False
        Me.dgFlexDevices.BackgroundColor = System.Drawing.Color.Silver
        Me.dgFlexDevices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgFlexDevices.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgFlexDevices.ColumnHeadersHeight = 20
        Me.dgFlexDevices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgFlexDevices.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column12, Me.Duration, Me.SO_Ver, Me.AP_Ver, Me.Column13, Me.Column14, Me.Column2})
        Me.dgFlexDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgFlexDevices.Location = New System.Drawing.Point(3, 16)
        Me.dgFlexDevices.Name = "dgFlexDevices"
        Me.dgFlexDevices.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgFlexDevices.RowHeadersVisible = False
        Me.dgFlexDevices.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFlexDevices.Size = New System.Drawing.Size(947, 466)
        Me.dgFlexDevices.TabIndex = 0
        '
        'Column7
        '
        Me.Column7.HeaderText = "Id"
        Me.Column7.MaxInputLength = 10
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 30
        '
        'Column12
        '
        Me.Column12.HeaderText = "Model"
        Me.Column12.MaxInputLength = 20
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 80
        '
        'Duration
        '
        Me.Duration.HeaderText = "Serial"
        Me.Duration.MaxInputLength = 20
        Me.Duration.Name = "Duration"
        Me.Duration.ReadOnly = True
        Me.Duration.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Duration.Width = 80
        '
        'SO_Ver
        '
        Me.SO_Ver.HeaderText = "SO_Ver"
        Me.SO_Ver.MaxInputLength = 20
        Me.SO_Ver.Name = "SO_Ver"
        Me.SO_Ver.ReadOnly = True
        Me.SO_Ver.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.SO_Ver.Width = 80
        '
        'AP_Ver
        '
        Me.AP_Ver.HeaderText = "AP_Ver"
        Me.AP_Ver.MaxInputLength = 20
        Me.AP_Ver.Name = "AP_Ver"
        Me.AP_Ver.ReadOnly = True
        Me.AP_Ver.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.AP_Ver.Width = 80
        '
        'Column13
        '
        Me.Column13.HeaderText = "IP"
        Me.Column13.MaxInputLength = 32
        Me.Column13.Name = "Column13"
        Me.Column13.ReadOnly = True
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column13.Width = 90
        '
        'Column14
        '
        Me.Column14.HeaderText = "MAC"
        Me.Column14.MaxInputLength = 64
        Me.Column14.Name = "Column14"
        Me.Column14.ReadOnly = True
        Me.Column14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column14.Width = 110
        '
        'Column2
        '
        Me.Column2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column2.HeaderText = "Outputs"
        Me.Column2.MaxInputLength = 10
        Me.Column2.MinimumWidth = 75
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(617, 672)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 29
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnDiscover
        '
        Me.btnDiscover.Location = New System.Drawing.Point(153, 39)
        Me.btnDiscover.Name = "btnDiscover"
        Me.btnDiscover.Size = New System.Drawing.Size(58, 45)
        Me.btnDiscover.TabIndex = 2
        Me.btnDiscover.Text = "Launch Discover"
        Me.btnDiscover.UseVisualStyleBackColor = True
        '
        'btnUnlink
        '
        Me.btnUnlink.Location = New System.Drawing.Point(48, 41)
        Me.btnUnlink.Name = "btnUnlink"
        Me.btnUnlink.Size = New System.Drawing.Size(125, 22)
        Me.btnUnlink.TabIndex = 4
        Me.btnUnlink.Text = "Unlink Selected"
        Me.btnUnlink.UseVisualStyleBackColor = True
        '
        'GroupBoxLinkedDevs
        '
        Me.GroupBoxLinkedDevs.Controls.Add(Me.dgFlexDevices)
        Me.GroupBoxLinkedDevs.Location = New System.Drawing.Point(8, 22)
        Me.GroupBoxLinkedDevs.Name = "GroupBoxLinkedDevs"
        Me.GroupBoxLinkedDevs.Size = New System.Drawing.Size(953, 485)
        Me.GroupBoxLinkedDevs.TabIndex = 5
        Me.GroupBoxLinkedDevs.TabStop = False
        Me.GroupBoxLinkedDevs.Text = "Linked Devices"
        '
        'btnViewDevConfig
        '
        Me.btnViewDevConfig.Location = New System.Drawing.Point(48, 83)
        Me.btnViewDevConfig.Name = "btnViewDevConfig"
        Me.btnViewDevConfig.Size = New System.Drawing.Size(125, 22)
        Me.btnViewDevConfig.TabIndex = 6
        Me.btnViewDevConfig.Text = "View Device Detaill"
        Me.btnViewDevConfig.UseVisualStyleBackColor = True
        '
        'GroupBoxExtraInfo
        '
        Me.GroupBoxExtraInfo.Location = New System.Drawing.Point(236, 517)
        Me.GroupBoxExtraInfo.Name = "GroupBoxExtraInfo"
        Me.GroupBoxExtraInfo.Size = New System.Drawing.Size(725, 226)
        Me.GroupBoxExtraInfo.TabIndex = 6
        Me.GroupBoxExtraInfo.TabStop = False
        Me.GroupBoxExtraInfo.Text = "Detailed Device Info"
        '
        'GroupBoxActions
        '
        Me.GroupBoxActions.Controls.Add(Me.btnAddNew)
        Me.GroupBoxActions.Controls.Add(Me.btnViewDevConfig)
        Me.GroupBoxActions.Controls.Add(Me.btnUnlink)
        Me.GroupBoxActions.Controls.Add(Me.btnUnlinkAll)
        Me.GroupBoxActions.Location = New System.Drawing.Point(8, 517)
        Me.GroupBoxActions.Name = "GroupBoxActions"
        Me.GroupBoxActions.Size = New System.Drawing.Size(222, 120)
        Me.GroupBoxActions.TabIndex = 3
        Me.GroupBoxActions.TabStop = False
        Me.GroupBoxActions.Text = "Actions"
        '
        'btnAddNew
        '
        Me.btnAddNew.Location = New System.Drawing.Point(48, 19)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(125, 22)
        Me.btnAddNew.TabIndex = 3
        Me.btnAddNew.Text = "Add New Device"
        Me.btnAddNew.UseVisualStyleBackColor = True
        '
        'btnUnlinkAll
        '
        Me.btnUnlinkAll.Location = New System.Drawing.Point(48, 62)
        Me.btnUnlinkAll.Name = "btnUnlinkAll"
        Me.btnUnlinkAll.Size = New System.Drawing.Size(125, 22)
        Me.btnUnlinkAll.TabIndex = 5
        Me.btnUnlinkAll.Text = "Unlink All"
        Me.btnUnlinkAll.UseVisualStyleBackColor = True
        '
        'CheckBoxIpRank
        '
        Me.CheckBoxIpRank.AutoSize = True
        Me.CheckBoxIpRank.Location = New System.Drawing.Point(44, 19)
        Me.CheckBoxIpRank.Name = "CheckBoxIpRank"
        Me.CheckBoxIpRank.Size = New System.Drawing.Size(116, 17)
        Me.CheckBoxIpRank.TabIndex = 0
        Me.CheckBoxIpRank.Text = "Restricted IP Rank"
        Me.CheckBoxIpRank.UseVisualStyleBackColor = True
        '
        'PanelIpRank
        '
        Me.PanelIpRank.Controls.Add(Me.textIPTo)
        Me.PanelIpRank.Controls.Add(Me.Label3)
        Me.PanelIpRank.Controls.Add(Me.Label2)
        Me.PanelIpRank.Controls.Add(Me.textIPFrom)
        Me.PanelIpRank.Enabled = False
        Me.PanelIpRank.Location = New System.Drawing.Point(11, 35)
        Me.PanelIpRank.Name = "PanelIpRank"
        Me.PanelIpRank.Size = New System.Drawing.Size(136, 51)
        Me.PanelIpRank.TabIndex = 1
        '
        'textIPTo
        '
        Me.textIPTo.Location = New System.Drawing.Point(46, 28)
        Me.textIPTo.Name = "textIPTo"
        Me.textIPTo.Size = New System.Drawing.Size(87, 20)
        Me.textIPTo.TabIndex = 3
        Me.textIPTo.Text = "192.168.0.255"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(13, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "IP To"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 7)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(43, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "IP From"
        '
        'textIPFrom
        '
        Me.textIPFrom.Location = New System.Drawing.Point(46, 4)
        Me.textIPFrom.Name = "textIPFrom"
        Me.textIPFrom.Size = New System.Drawing.Size(87, 20)
        Me.textIPFrom.TabIndex = 1
        Me.textIPFrom.Text = "192.168.0.1"
        '
        'btnImportConfig
        '
        Me.btnImportConfig.Location = New System.Drawing.Point(157, 30)
        Me.btnImportConfig.Name = "btnImportConfig"
        Me.btnImportConfig.Size = New System.Drawing.Size(88, 23)
        Me.btnImportConfig.TabIndex = 2
        Me.btnImportConfig.Text = "Import Config"
        Me.btnImportConfig.UseVisualStyleBackColor = True
        '
        'btnExportConfig
        '
        Me.btnExportConfig.Location = New System.Drawing.Point(68, 30)
        Me.btnExportConfig.Name = "btnExportConfig"
        Me.btnExportConfig.Size = New System.Drawing.Size(88, 23)
        Me.btnExportConfig.TabIndex = 1
        Me.btnExportConfig.Text = "Export Config"
        Me.btnExportConfig.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.comboECIEntry)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 154)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(314, 85)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "General ECI Entry Point"
        '
        'comboECIEntry
        '
        Me.comboECIEntry.FormattingEnabled = True
        Me.comboECIEntry.Location = New System.Drawing.Point(68, 45)
        Me.comboECIEntry.Name = "comboECIEntry"
        Me.comboECIEntry.Size = New System.Drawing.Size(158, 21)
        Me.comboECIEntry.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(46, 29)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(158, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Select device connected to ECI"
        '
        'groupImportExport
        '
        Me.groupImportExport.Controls.Add(Me.btnImportConfig)
        Me.groupImportExport.Controls.Add(Me.btnExportConfig)
        Me.groupImportExport.Controls.Add(Me.PanelDebugFlex)
        Me.groupImportExport.Location = New System.Drawing.Point(8, 22)
        Me.groupImportExport.Name = "groupImportExport"
        Me.groupImportExport.Size = New System.Drawing.Size(314, 126)
        Me.groupImportExport.TabIndex = 4
        Me.groupImportExport.TabStop = False
        Me.groupImportExport.Text = "Configuration Import/Export"
        '
        'PanelDebugFlex
        '
        Me.PanelDebugFlex.Controls.Add(Me.rbMix)
        Me.PanelDebugFlex.Controls.Add(Me.rb8Ch)
        Me.PanelDebugFlex.Controls.Add(Me.rb4Ch)
        Me.PanelDebugFlex.Controls.Add(Me.numTestSlavesCount)
        Me.PanelDebugFlex.Controls.Add(Me.btnCreateFlexnet)
        Me.PanelDebugFlex.Location = New System.Drawing.Point(52, 59)
        Me.PanelDebugFlex.Name = "PanelDebugFlex"
        Me.PanelDebugFlex.Size = New System.Drawing.Size(207, 42)
        Me.PanelDebugFlex.TabIndex = 5
        Me.PanelDebugFlex.Visible = False
        '
        'rbMix
        '
        Me.rbMix.AutoSize = True
        Me.rbMix.Checked = True
        Me.rbMix.Location = New System.Drawing.Point(121, 25)
        Me.rbMix.Name = "rbMix"
        Me.rbMix.Size = New System.Drawing.Size(62, 17)
        Me.rbMix.TabIndex = 4
        Me.rbMix.TabStop = True
        Me.rbMix.Text = "Mix 4+8"
        Me.rbMix.UseVisualStyleBackColor = True
        '
        'rb8Ch
        '
        Me.rb8Ch.AutoSize = True
        Me.rb8Ch.Location = New System.Drawing.Point(61, 25)
        Me.rb8Ch.Name = "rb8Ch"
        Me.rb8Ch.Size = New System.Drawing.Size(47, 17)
        Me.rb8Ch.TabIndex = 4
        Me.rb8Ch.Text = "8 Ch"
        Me.rb8Ch.UseVisualStyleBackColor = True
        '
        'rb4Ch
        '
        Me.rb4Ch.AutoSize = True
        Me.rb4Ch.Location = New System.Drawing.Point(8, 25)
        Me.rb4Ch.Name = "rb4Ch"
        Me.rb4Ch.Size = New System.Drawing.Size(47, 17)
        Me.rb4Ch.TabIndex = 4
        Me.rb4Ch.Text = "4 Ch"
        Me.rb4Ch.UseVisualStyleBackColor = True
        '
        'numTestSlavesCount
        '
        Me.numTestSlavesCount.Location = New System.Drawing.Point(34, 4)
        Me.numTestSlavesCount.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.numTestSlavesCount.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTestSlavesCount.Name = "numTestSlavesCount"
        Me.numTestSlavesCount.Size = New System.Drawing.Size(64, 20)
        Me.numTestSlavesCount.TabIndex = 0
        Me.numTestSlavesCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTestSlavesCount.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'btnCreateFlexnet
        '
        Me.btnCreateFlexnet.Location = New System.Drawing.Point(104, 1)
        Me.btnCreateFlexnet.Name = "btnCreateFlexnet"
        Me.btnCreateFlexnet.Size = New System.Drawing.Size(88, 23)
        Me.btnCreateFlexnet.TabIndex = 3
        Me.btnCreateFlexnet.Text = "Create test net"
        Me.btnCreateFlexnet.UseVisualStyleBackColor = True
        '
        'GroupLinkMonitor
        '
        Me.GroupLinkMonitor.Controls.Add(Me.btnResetStats)
        Me.GroupLinkMonitor.Controls.Add(Me.dgFlexLinkMonitor)
        Me.GroupLinkMonitor.Location = New System.Drawing.Point(8, 22)
        Me.GroupLinkMonitor.Name = "GroupLinkMonitor"
        Me.GroupLinkMonitor.Size = New System.Drawing.Size(935, 336)
        Me.GroupLinkMonitor.TabIndex = 41
        Me.GroupLinkMonitor.TabStop = False
        Me.GroupLinkMonitor.Text = "Flexnet Link Monitor"
        '
        'btnResetStats
        '
        Me.btnResetStats.Location = New System.Drawing.Point(27, 33)
        Me.btnResetStats.Name = "btnResetStats"
        Me.btnResetStats.Size = New System.Drawing.Size(49, 36)
        Me.btnResetStats.TabIndex = 35
        Me.btnResetStats.Text = "Reset Stats"
        Me.btnResetStats.UseVisualStyleBackColor = True
        '
        'dgFlexLinkMonitor
        '
        Me.dgFlexLinkMonitor.AllowUserToAddRows = False
        Me.dgFlexLinkMonitor.AllowUserToDeleteRows = False
        Me.dgFlexLinkMonitor.AllowUserToResizeColumns = False
        Me.dgFlexLinkMonitor.AllowUserToResizeRows = False
        Me.dgFlexLinkMonitor.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgFlexLinkMonitor.BackgroundColor = System.Drawing.Color.Silver
        Me.dgFlexLinkMonitor.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgFlexLinkMonitor.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgFlexLinkMonitor.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgFlexLinkMonitor.ColumnHeadersVisible = False
        Me.dgFlexLinkMonitor.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1})
        Me.dgFlexLinkMonitor.Location = New System.Drawing.Point(88, 18)
        Me.dgFlexLinkMonitor.MultiSelect = False
        Me.dgFlexLinkMonitor.Name = "dgFlexLinkMonitor"
        Me.dgFlexLinkMonitor.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgFlexLinkMonitor.RowHeadersVisible = False
        Me.dgFlexLinkMonitor.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgFlexLinkMonitor.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dgFlexLinkMonitor.Size = New System.Drawing.Size(780, 306)
        Me.dgFlexLinkMonitor.TabIndex = 34
        '
        'Column1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.HeaderText = "Column1"
        Me.Column1.MaxInputLength = 32
        Me.Column1.MinimumWidth = 20
        Me.Column1.Name = "Column1"
        Me.Column1.Width = 20
        '
        'GroupLoopSupervisionMonitor
        '
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopStatusValue)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopStatus)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopSendFailValue)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopSendFail)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopStormDetectedValue)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopStormDetected)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopOpenBackupValue)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopOpenBackup)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopTokenMaxValue)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopTokenMax)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopCurrentTokenValue)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopCurrentToken)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopRecvTokensValue)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopRecvTokens)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopSentTokensValue)
        Me.GroupLoopSupervisionMonitor.Controls.Add(Me.labelLoopSentTokens)
        Me.GroupLoopSupervisionMonitor.Location = New System.Drawing.Point(8, 367)
        Me.GroupLoopSupervisionMonitor.Name = "GroupLoopSupervisionMonitor"
        Me.GroupLoopSupervisionMonitor.Size = New System.Drawing.Size(935, 200)
        Me.GroupLoopSupervisionMonitor.TabIndex = 36
        Me.GroupLoopSupervisionMonitor.TabStop = False
        Me.GroupLoopSupervisionMonitor.Text = "Flexnet Loop Monitor"
        '
        'labelLoopStatusValue
        '
        Me.labelLoopStatusValue.Location = New System.Drawing.Point(202, 34)
        Me.labelLoopStatusValue.Name = "labelLoopStatusValue"
        Me.labelLoopStatusValue.Size = New System.Drawing.Size(470, 20)
        Me.labelLoopStatusValue.TabIndex = 15
        Me.labelLoopStatusValue.Text = "--"
        Me.labelLoopStatusValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelLoopStatus
        '
        Me.labelLoopStatus.Location = New System.Drawing.Point(16, 34)
        Me.labelLoopStatus.Name = "labelLoopStatus"
        Me.labelLoopStatus.Size = New System.Drawing.Size(176, 20)
        Me.labelLoopStatus.TabIndex = 14
        Me.labelLoopStatus.Text = "Status:"
        Me.labelLoopStatus.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelLoopSendFailValue
        '
        Me.labelLoopSendFailValue.Location = New System.Drawing.Point(552, 130)
        Me.labelLoopSendFailValue.Name = "labelLoopSendFailValue"
        Me.labelLoopSendFailValue.Size = New System.Drawing.Size(120, 20)
        Me.labelLoopSendFailValue.TabIndex = 13
        Me.labelLoopSendFailValue.Text = "--"
        Me.labelLoopSendFailValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelLoopSendFail
        '
        Me.labelLoopSendFail.Location = New System.Drawing.Point(392, 130)
        Me.labelLoopSendFail.Name = "labelLoopSendFail"
        Me.labelLoopSendFail.Size = New System.Drawing.Size(150, 20)
        Me.labelLoopSendFail.TabIndex = 12
        Me.labelLoopSendFail.Text = "Token tx failures:"
        Me.labelLoopSendFail.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelLoopStormDetectedValue
        '
        Me.labelLoopStormDetectedValue.Location = New System.Drawing.Point(552, 98)
        Me.labelLoopStormDetectedValue.Name = "labelLoopStormDetectedValue"
        Me.labelLoopStormDetectedValue.Size = New System.Drawing.Size(120, 20)
        Me.labelLoopStormDetectedValue.TabIndex = 11
        Me.labelLoopStormDetectedValue.Text = "--"
        Me.labelLoopStormDetectedValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelLoopStormDetected
        '
        Me.labelLoopStormDetected.Location = New System.Drawing.Point(392, 98)
        Me.labelLoopStormDetected.Name = "labelLoopStormDetected"
        Me.labelLoopStormDetected.Size = New System.Drawing.Size(150, 20)
        Me.labelLoopStormDetected.TabIndex = 10
        Me.labelLoopStormDetected.Text = "Storm detections:"
        Me.labelLoopStormDetected.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelLoopOpenBackupValue
        '
        Me.labelLoopOpenBackupValue.Location = New System.Drawing.Point(552, 66)
        Me.labelLoopOpenBackupValue.Name = "labelLoopOpenBackupValue"
        Me.labelLoopOpenBackupValue.Size = New System.Drawing.Size(120, 20)
        Me.labelLoopOpenBackupValue.TabIndex = 9
        Me.labelLoopOpenBackupValue.Text = "--"
        Me.labelLoopOpenBackupValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelLoopOpenBackup
        '
        Me.labelLoopOpenBackup.Location = New System.Drawing.Point(392, 66)
        Me.labelLoopOpenBackup.Name = "labelLoopOpenBackup"
        Me.labelLoopOpenBackup.Size = New System.Drawing.Size(150, 20)
        Me.labelLoopOpenBackup.TabIndex = 8
        Me.labelLoopOpenBackup.Text = "Backup activations:"
        Me.labelLoopOpenBackup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelLoopTokenMaxValue
        '
        Me.labelLoopTokenMaxValue.Location = New System.Drawing.Point(202, 162)
        Me.labelLoopTokenMaxValue.Name = "labelLoopTokenMaxValue"
        Me.labelLoopTokenMaxValue.Size = New System.Drawing.Size(120, 20)
        Me.labelLoopTokenMaxValue.TabIndex = 7
        Me.labelLoopTokenMaxValue.Text = "--"
        Me.labelLoopTokenMaxValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelLoopTokenMax
        '
        Me.labelLoopTokenMax.Location = New System.Drawing.Point(16, 162)
        Me.labelLoopTokenMax.Name = "labelLoopTokenMax"
        Me.labelLoopTokenMax.Size = New System.Drawing.Size(184, 20)
        Me.labelLoopTokenMax.TabIndex = 6
        Me.labelLoopTokenMax.Text = "Missing tokens (max):"
        Me.labelLoopTokenMax.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelLoopCurrentTokenValue
        '
        Me.labelLoopCurrentTokenValue.Location = New System.Drawing.Point(202, 130)
        Me.labelLoopCurrentTokenValue.Name = "labelLoopCurrentTokenValue"
        Me.labelLoopCurrentTokenValue.Size = New System.Drawing.Size(120, 20)
        Me.labelLoopCurrentTokenValue.TabIndex = 5
        Me.labelLoopCurrentTokenValue.Text = "--"
        Me.labelLoopCurrentTokenValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelLoopCurrentToken
        '
        Me.labelLoopCurrentToken.Location = New System.Drawing.Point(16, 130)
        Me.labelLoopCurrentToken.Name = "labelLoopCurrentToken"
        Me.labelLoopCurrentToken.Size = New System.Drawing.Size(184, 20)
        Me.labelLoopCurrentToken.TabIndex = 4
        Me.labelLoopCurrentToken.Text = "Missing tokens (current):"
        Me.labelLoopCurrentToken.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelLoopRecvTokensValue
        '
        Me.labelLoopRecvTokensValue.Location = New System.Drawing.Point(202, 98)
        Me.labelLoopRecvTokensValue.Name = "labelLoopRecvTokensValue"
        Me.labelLoopRecvTokensValue.Size = New System.Drawing.Size(120, 20)
        Me.labelLoopRecvTokensValue.TabIndex = 3
        Me.labelLoopRecvTokensValue.Text = "--"
        Me.labelLoopRecvTokensValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelLoopRecvTokens
        '
        Me.labelLoopRecvTokens.Location = New System.Drawing.Point(16, 98)
        Me.labelLoopRecvTokens.Name = "labelLoopRecvTokens"
        Me.labelLoopRecvTokens.Size = New System.Drawing.Size(176, 20)
        Me.labelLoopRecvTokens.TabIndex = 2
        Me.labelLoopRecvTokens.Text = "Received tokens:"
        Me.labelLoopRecvTokens.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelLoopSentTokensValue
        '
        Me.labelLoopSentTokensValue.Location = New System.Drawing.Point(202, 66)
        Me.labelLoopSentTokensValue.Name = "labelLoopSentTokensValue"
        Me.labelLoopSentTokensValue.Size = New System.Drawing.Size(120, 20)
        Me.labelLoopSentTokensValue.TabIndex = 1
        Me.labelLoopSentTokensValue.Text = "--"
        Me.labelLoopSentTokensValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'labelLoopSentTokens
        '
        Me.labelLoopSentTokens.Location = New System.Drawing.Point(16, 66)
        Me.labelLoopSentTokens.Name = "labelLoopSentTokens"
        Me.labelLoopSentTokens.Size = New System.Drawing.Size(176, 20)
        Me.labelLoopSentTokens.TabIndex = 0
        Me.labelLoopSentTokens.Text = "Sent tokens:"
        Me.labelLoopSentTokens.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TimerLinkMonitor
        '
        Me.TimerLinkMonitor.Enabled = True
        Me.TimerLinkMonitor.Interval = 250
        '
        'GroupBoxSubnetBroadcast
        '
        Me.GroupBoxSubnetBroadcast.Controls.Add(Me.checkEnableSubnetBroadcastMode)
        Me.GroupBoxSubnetBroadcast.Location = New System.Drawing.Point(8, 413)
        Me.GroupBoxSubnetBroadcast.Name = "GroupBoxSubnetBroadcast"
        Me.GroupBoxSubnetBroadcast.Size = New System.Drawing.Size(314, 69)
        Me.GroupBoxSubnetBroadcast.TabIndex = 2
        Me.GroupBoxSubnetBroadcast.TabStop = False
        Me.GroupBoxSubnetBroadcast.Text = "Subnet Broadcast Mode"
        Me.GroupBoxSubnetBroadcast.Visible = False
        '
        'checkEnableSubnetBroadcastMode
        '
        Me.checkEnableSubnetBroadcastMode.AutoSize = True
        Me.checkEnableSubnetBroadcastMode.Location = New System.Drawing.Point(68, 28)
        Me.checkEnableSubnetBroadcastMode.Name = "checkEnableSubnetBroadcastMode"
        Me.checkEnableSubnetBroadcastMode.Size = New System.Drawing.Size(59, 17)
        Me.checkEnableSubnetBroadcastMode.TabIndex = 0
        Me.checkEnableSubnetBroadcastMode.Text = "Enable"
        Me.checkEnableSubnetBroadcastMode.UseVisualStyleBackColor = True
        '
        'textMasterIp1
        '
        Me.textMasterIp1.Location = New System.Drawing.Point(156, 64)
        Me.textMasterIp1.MaxLength = 32
        Me.textMasterIp1.Name = "textMasterIp1"
        Me.textMasterIp1.Size = New System.Drawing.Size(95, 20)
        Me.textMasterIp1.TabIndex = 1
        Me.textMasterIp1.Text = "192.168.200.120"
        Me.textMasterIp1.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(68, 67)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(81, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Main Master IP:"
        '
        'checkBackupEnable
        '
        Me.checkBackupEnable.AutoSize = True
        Me.checkBackupEnable.Location = New System.Drawing.Point(156, 45)
        Me.checkBackupEnable.Name = "checkBackupEnable"
        Me.checkBackupEnable.Size = New System.Drawing.Size(15, 14)
        Me.checkBackupEnable.TabIndex = 0
        Me.checkBackupEnable.UseVisualStyleBackColor = True
        Me.checkBackupEnable.Visible = False
        '
        'groupBackupConfig
        '
        Me.groupBackupConfig.Controls.Add(Me.labelStatus)
        Me.groupBackupConfig.Controls.Add(Me.label7)
        Me.groupBackupConfig.Controls.Add(Me.Label4)
        Me.groupBackupConfig.Controls.Add(Me.labelEditBackup)
        Me.groupBackupConfig.Controls.Add(Me.Label6)
        Me.groupBackupConfig.Controls.Add(Me.Label5)
        Me.groupBackupConfig.Controls.Add(Me.btnEdit)
        Me.groupBackupConfig.Controls.Add(Me.btnConfirmChanges)
        Me.groupBackupConfig.Controls.Add(Me.btnDiscardChanges)
        Me.groupBackupConfig.Controls.Add(Me.labelMasterIp2)
        Me.groupBackupConfig.Controls.Add(Me.labelMasterIp1)
        Me.groupBackupConfig.Controls.Add(Me.textMasterIp2)
        Me.groupBackupConfig.Controls.Add(Me.textMasterIp1)
        Me.groupBackupConfig.Controls.Add(Me.labelBackupEnabled)
        Me.groupBackupConfig.Controls.Add(Me.checkBackupEnable)
        Me.groupBackupConfig.Location = New System.Drawing.Point(8, 245)
        Me.groupBackupConfig.Name = "groupBackupConfig"
        Me.groupBackupConfig.Size = New System.Drawing.Size(314, 162)
        Me.groupBackupConfig.TabIndex = 7
        Me.groupBackupConfig.TabStop = False
        Me.groupBackupConfig.Text = "Master Backup Configuration"
        '
        'labelStatus
        '
        Me.labelStatus.AutoSize = True
        Me.labelStatus.Location = New System.Drawing.Point(153, 26)
        Me.labelStatus.Name = "labelStatus"
        Me.labelStatus.Size = New System.Drawing.Size(48, 13)
        Me.labelStatus.TabIndex = 13
        Me.labelStatus.Text = "Disabled"
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(109, 26)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(40, 13)
        Me.label7.TabIndex = 11
        Me.label7.Text = "Status:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(54, 90)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(95, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Backup Master IP:"
        '
        'labelEditBackup
        '
        Me.labelEditBackup.AutoSize = True
        Me.labelEditBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelEditBackup.ForeColor = System.Drawing.Color.Navy
        Me.labelEditBackup.Location = New System.Drawing.Point(116, 138)
        Me.labelEditBackup.Name = "labelEditBackup"
        Me.labelEditBackup.Size = New System.Drawing.Size(87, 13)
        Me.labelEditBackup.TabIndex = 0
        Me.labelEditBackup.Text = "Edit Mode Active"
        Me.labelEditBackup.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(25, 46)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(124, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Master Backup Enabled:"
        '
        'btnEdit
        '
        Me.btnEdit.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnEdit.Location = New System.Drawing.Point(143, 113)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(52, 22)
        Me.btnEdit.TabIndex = 9
        Me.btnEdit.Text = "Edit"
        Me.btnEdit.UseVisualStyleBackColor = True
        '
        'btnConfirmChanges
        '
        Me.btnConfirmChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfirmChanges.ForeColor = System.Drawing.Color.DarkGreen
        Me.btnConfirmChanges.Location = New System.Drawing.Point(86, 113)
        Me.btnConfirmChanges.Name = "btnConfirmChanges"
        Me.btnConfirmChanges.Size = New System.Drawing.Size(83, 22)
        Me.btnConfirmChanges.TabIndex = 7
        Me.btnConfirmChanges.Text = "Confirm"
        Me.btnConfirmChanges.UseVisualStyleBackColor = True
        Me.btnConfirmChanges.Visible = False
        '
        'btnDiscardChanges
        '
        Me.btnDiscardChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDiscardChanges.ForeColor = System.Drawing.Color.DarkRed
        Me.btnDiscardChanges.Location = New System.Drawing.Point(169, 113)
        Me.btnDiscardChanges.Name = "btnDiscardChanges"
        Me.btnDiscardChanges.Size = New System.Drawing.Size(83, 22)
        Me.btnDiscardChanges.TabIndex = 8
        Me.btnDiscardChanges.Text = "Discard"
        Me.btnDiscardChanges.UseVisualStyleBackColor = True
        Me.btnDiscardChanges.Visible = False
        '
        'labelMasterIp2
        '
        Me.labelMasterIp2.Location = New System.Drawing.Point(155, 90)
        Me.labelMasterIp2.Name = "labelMasterIp2"
        Me.labelMasterIp2.Size = New System.Drawing.Size(95, 14)
        Me.labelMasterIp2.TabIndex = 10
        Me.labelMasterIp2.Text = "192.168.0.4"
        '
        'labelMasterIp1
        '
        Me.labelMasterIp1.Location = New System.Drawing.Point(155, 67)
        Me.labelMasterIp1.Name = "labelMasterIp1"
        Me.labelMasterIp1.Size = New System.Drawing.Size(95, 14)
        Me.labelMasterIp1.TabIndex = 10
        Me.labelMasterIp1.Text = "192.168.0.3"
        '
        'textMasterIp2
        '
        Me.textMasterIp2.Location = New System.Drawing.Point(156, 87)
        Me.textMasterIp2.MaxLength = 32
        Me.textMasterIp2.Name = "textMasterIp2"
        Me.textMasterIp2.Size = New System.Drawing.Size(95, 20)
        Me.textMasterIp2.TabIndex = 2
        Me.textMasterIp2.Text = "192.168.200.121"
        Me.textMasterIp2.Visible = False
        '
        'labelBackupEnabled
        '
        Me.labelBackupEnabled.AutoSize = True
        Me.labelBackupEnabled.Location = New System.Drawing.Point(155, 45)
        Me.labelBackupEnabled.Name = "labelBackupEnabled"
        Me.labelBackupEnabled.Size = New System.Drawing.Size(21, 13)
        Me.labelBackupEnabled.TabIndex = 10
        Me.labelBackupEnabled.Text = "No"
        '
        'TabControlMain
        '
        Me.TabControlMain.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControlMain.Controls.Add(Me.tabLinkedDevices)
        Me.TabControlMain.Controls.Add(Me.TabPage1)
        Me.TabControlMain.Controls.Add(Me.TabPageLinkMonitor)
        Me.TabControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlMain.ItemSize = New System.Drawing.Size(145, 27)
        Me.TabControlMain.Location = New System.Drawing.Point(0, 0)
        Me.TabControlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControlMain.Name = "TabControlMain"
        Me.TabControlMain.Padding = New System.Drawing.Point(0, 0)
        Me.TabControlMain.SelectedIndex = 0
        Me.TabControlMain.Size = New System.Drawing.Size(999, 816)
        Me.TabControlMain.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControlMain.TabIndex = 43
        '
        'tabLinkedDevices
        '
        Me.tabLinkedDevices.BackColor = System.Drawing.Color.Silver
        Me.tabLinkedDevices.Controls.Add(Me.GroupBoxLinkedDevs)
        Me.tabLinkedDevices.Controls.Add(Me.GroupBox5)
        Me.tabLinkedDevices.Controls.Add(Me.GroupBoxActions)
        Me.tabLinkedDevices.Controls.Add(Me.GroupBoxExtraInfo)
        Me.tabLinkedDevices.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabLinkedDevices.Location = New System.Drawing.Point(4, 31)
        Me.tabLinkedDevices.Name = "tabLinkedDevices"
        Me.tabLinkedDevices.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.tabLinkedDevices.Size = New System.Drawing.Size(991, 781)
        Me.tabLinkedDevices.TabIndex = 8
        Me.tabLinkedDevices.Text = "Linked Devices"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBoxIpRank)
        Me.GroupBox5.Controls.Add(Me.PanelIpRank)
        Me.GroupBox5.Controls.Add(Me.btnDiscover)
        Me.GroupBox5.Location = New System.Drawing.Point(8, 643)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(222, 100)
        Me.GroupBox5.TabIndex = 3
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Discover"
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Silver
        Me.TabPage1.Controls.Add(Me.GroupBox3)
        Me.TabPage1.Controls.Add(Me.btnBack)
        Me.TabPage1.Controls.Add(Me.groupBackupConfig)
        Me.TabPage1.Controls.Add(Me.groupImportExport)
        Me.TabPage1.Controls.Add(Me.GroupBoxSubnetBroadcast)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 31)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage1.Size = New System.Drawing.Size(991, 781)
        Me.TabPage1.TabIndex = 7
        Me.TabPage1.Text = "General Config"
        '
        'TabPageLinkMonitor
        '
        Me.TabPageLinkMonitor.BackColor = System.Drawing.Color.Silver
        Me.TabPageLinkMonitor.Controls.Add(Me.GroupLoopSupervisionMonitor)
        Me.TabPageLinkMonitor.Controls.Add(Me.GroupLinkMonitor)
        Me.TabPageLinkMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPageLinkMonitor.Location = New System.Drawing.Point(4, 31)
        Me.TabPageLinkMonitor.Name = "TabPageLinkMonitor"
        Me.TabPageLinkMonitor.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPageLinkMonitor.Size = New System.Drawing.Size(991, 781)
        Me.TabPageLinkMonitor.TabIndex = 9
        Me.TabPageLinkMonitor.Text = "Link Monitor"
        '
        'formFlexnetMaster
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(999, 816)
        Me.Controls.Add(Me.TabControlMain)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(981, 800)
        Me.Name = "formFlexnetMaster"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Flexnet System"
        CType(Me.dgFlexDevices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxLinkedDevs.ResumeLayout(False)
        Me.GroupBoxActions.ResumeLayout(False)
        Me.PanelIpRank.ResumeLayout(False)
        Me.PanelIpRank.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.groupImportExport.ResumeLayout(False)
        Me.PanelDebugFlex.ResumeLayout(False)
        Me.PanelDebugFlex.PerformLayout()
        CType(Me.numTestSlavesCount, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupLinkMonitor.ResumeLayout(False)
        CType(Me.dgFlexLinkMonitor, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupLoopSupervisionMonitor.ResumeLayout(False)
        Me.GroupBoxSubnetBroadcast.ResumeLayout(False)
        Me.GroupBoxSubnetBroadcast.PerformLayout()
        Me.groupBackupConfig.ResumeLayout(False)
        Me.groupBackupConfig.PerformLayout()
        Me.TabControlMain.ResumeLayout(False)
        Me.tabLinkedDevices.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.TabPage1.ResumeLayout(False)
        Me.TabPageLinkMonitor.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents dgFlexDevices As System.Windows.Forms.DataGridView
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnDiscover As System.Windows.Forms.Button
    Friend WithEvents btnUnlink As System.Windows.Forms.Button
    Friend WithEvents GroupBoxLinkedDevs As System.Windows.Forms.GroupBox
    Friend WithEvents btnViewDevConfig As System.Windows.Forms.Button
    Friend WithEvents GroupBoxExtraInfo As System.Windows.Forms.GroupBox
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents GroupBoxActions As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents comboECIEntry As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnImportConfig As System.Windows.Forms.Button
    Friend WithEvents btnExportConfig As System.Windows.Forms.Button
    Friend WithEvents groupImportExport As System.Windows.Forms.GroupBox
    Friend WithEvents numTestSlavesCount As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnCreateFlexnet As System.Windows.Forms.Button
    Friend WithEvents GroupLinkMonitor As System.Windows.Forms.GroupBox
    Friend WithEvents GroupLoopSupervisionMonitor As System.Windows.Forms.GroupBox
    Friend WithEvents labelLoopStatus As System.Windows.Forms.Label
    Friend WithEvents labelLoopStatusValue As System.Windows.Forms.Label
    Friend WithEvents labelLoopSentTokens As System.Windows.Forms.Label
    Friend WithEvents labelLoopSentTokensValue As System.Windows.Forms.Label
    Friend WithEvents labelLoopRecvTokens As System.Windows.Forms.Label
    Friend WithEvents labelLoopRecvTokensValue As System.Windows.Forms.Label
    Friend WithEvents labelLoopCurrentToken As System.Windows.Forms.Label
    Friend WithEvents labelLoopCurrentTokenValue As System.Windows.Forms.Label
    Friend WithEvents labelLoopTokenMax As System.Windows.Forms.Label
    Friend WithEvents labelLoopTokenMaxValue As System.Windows.Forms.Label
    Friend WithEvents labelLoopOpenBackup As System.Windows.Forms.Label
    Friend WithEvents labelLoopOpenBackupValue As System.Windows.Forms.Label
    Friend WithEvents labelLoopStormDetected As System.Windows.Forms.Label
    Friend WithEvents labelLoopStormDetectedValue As System.Windows.Forms.Label
    Friend WithEvents labelLoopSendFail As System.Windows.Forms.Label
    Friend WithEvents labelLoopSendFailValue As System.Windows.Forms.Label
    Friend WithEvents dgFlexLinkMonitor As System.Windows.Forms.DataGridView
    Friend WithEvents TimerLinkMonitor As System.Windows.Forms.Timer
    Friend WithEvents btnResetStats As System.Windows.Forms.Button
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CheckBoxIpRank As System.Windows.Forms.CheckBox
    Friend WithEvents PanelIpRank As System.Windows.Forms.Panel
    Friend WithEvents textIPTo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textIPFrom As System.Windows.Forms.TextBox
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    Friend WithEvents btnUnlinkAll As System.Windows.Forms.Button
    Friend WithEvents GroupBoxSubnetBroadcast As System.Windows.Forms.GroupBox
    Friend WithEvents checkEnableSubnetBroadcastMode As System.Windows.Forms.CheckBox
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Duration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SO_Ver As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AP_Ver As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PanelDebugFlex As System.Windows.Forms.Panel
    Friend WithEvents rbMix As System.Windows.Forms.RadioButton
    Friend WithEvents rb8Ch As System.Windows.Forms.RadioButton
    Friend WithEvents rb4Ch As System.Windows.Forms.RadioButton
    Friend WithEvents textMasterIp1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents checkBackupEnable As System.Windows.Forms.CheckBox
    Friend WithEvents groupBackupConfig As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents textMasterIp2 As System.Windows.Forms.TextBox
    Friend WithEvents btnDiscardChanges As System.Windows.Forms.Button
    Friend WithEvents btnConfirmChanges As System.Windows.Forms.Button
    Friend WithEvents btnEdit As System.Windows.Forms.Button
    Friend WithEvents labelEditBackup As System.Windows.Forms.Label
    Friend WithEvents TabControlMain As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents tabLinkedDevices As System.Windows.Forms.TabPage
    Friend WithEvents TabPageLinkMonitor As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents labelMasterIp2 As System.Windows.Forms.Label
    Friend WithEvents labelMasterIp1 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents labelBackupEnabled As System.Windows.Forms.Label
    Friend WithEvents label7 As System.Windows.Forms.Label
    Friend WithEvents labelStatus As System.Windows.Forms.Label
End Class

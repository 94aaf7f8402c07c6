Partial Class formZoneManager
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle25 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle26 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle27 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle28 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle29 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle30 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formZoneManager))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.TabControlMain = New System.Windows.Forms.TabControl()
        Me.TabPageSources = New System.Windows.Forms.TabPage()
        Me.SplitContainerSources = New System.Windows.Forms.SplitContainer()
        Me.PanelHiddenStats = New System.Windows.Forms.Panel()
        Me.LabelHiddenSrcActive = New System.Windows.Forms.Label()
        Me.LabelHiddenSrcTotal = New System.Windows.Forms.Label()
        Me.rbHiddenSources = New System.Windows.Forms.RadioButton()
        Me.rbNormalSources = New System.Windows.Forms.RadioButton()
        Me.dgSources = New System.Windows.Forms.DataGridView()
        Me.colSourceID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSourceGain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSourceGainVaEn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSourceGainVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSourceMute = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSourceEnhancer = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSourceEqualizer = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSourceEventId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSourceName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSourceDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgHiddenSources = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSourceBundle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPageOutputs = New System.Windows.Forms.TabPage()
        Me.SplitContainerOutputs = New System.Windows.Forms.SplitContainer()
        Me.labelCountPanelOutputs = New System.Windows.Forms.Label()
        Me.PanelCommonControls = New System.Windows.Forms.Panel()
        Me.btnEnableAllVaVolumes = New System.Windows.Forms.Button()
        Me.btnDisableAllVaVolumes = New System.Windows.Forms.Button()
        Me.btnClonePa2Va = New System.Windows.Forms.Button()
        Me.dgOutputs = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOutputZoneId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOutputGain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOutputZoneGain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOutputZoneMute = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colOutputTotalGain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOutputMute = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colOutputLoudness = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colOutputEq = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colOutputIsBkp = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colOutputBkpCh = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colOutputName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOutputDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPageZones = New System.Windows.Forms.TabPage()
        Me.SplitContainerZones = New System.Windows.Forms.SplitContainer()
        Me.labelCountPanelZones = New System.Windows.Forms.Label()
        Me.dgZones = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZoneSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZoneSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZoneGain = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZoneMute = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colZoneGainVaEn = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colZoneGainVA = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZoneDisarm = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colZoneMicPtt = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colZoneEMG = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colZoneFLT = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colZoneAcsiSource = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZoneEventId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZoneName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colZoneDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPageGroups = New System.Windows.Forms.TabPage()
        Me.SplitContainerGroupsTop = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labelGroupsCount = New System.Windows.Forms.Label()
        Me.labelGroupsWarning = New System.Windows.Forms.Label()
        Me.SplitContainerGroupsDown = New System.Windows.Forms.SplitContainer()
        Me.dgGroups = New System.Windows.Forms.DataGridView()
        Me.colGroupsId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGroupsType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colGroupsSelection = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGroupsLabel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGroupRecLevel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.PanelEditGroupMode = New System.Windows.Forms.Panel()
        Me.btnClearGroups = New System.Windows.Forms.Button()
        Me.btnGroupFactoryReset = New System.Windows.Forms.Button()
        Me.btnDiscardChanges = New System.Windows.Forms.Button()
        Me.btnImportGroupsConf = New System.Windows.Forms.Button()
        Me.btnExportGroupsConf = New System.Windows.Forms.Button()
        Me.btnConfirmChanges = New System.Windows.Forms.Button()
        Me.btnRemoveGroup = New System.Windows.Forms.Button()
        Me.btnAddGroups = New System.Windows.Forms.Button()
        Me.labelEditMode = New System.Windows.Forms.Label()
        Me.btnEditMode = New System.Windows.Forms.Button()
        Me.TabPageZoneBuilder = New System.Windows.Forms.TabPage()
        Me.groupBoxZmTools = New System.Windows.Forms.GroupBox()
        Me.btnExportExtraInfo = New System.Windows.Forms.Button()
        Me.btnImportExtraInfo = New System.Windows.Forms.Button()
        Me.btnSaveZoneManager = New System.Windows.Forms.Button()
        Me.btnFactoryReset = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgZonesBuilder = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnRemoveZones = New System.Windows.Forms.Button()
        Me.btnAddZone = New System.Windows.Forms.Button()
        Me.labelZonesCount = New System.Windows.Forms.Label()
        Me.GroupOutputAssignation = New System.Windows.Forms.GroupBox()
        Me.btnUndoChanges = New System.Windows.Forms.Button()
        Me.btnConfirmAssignation = New System.Windows.Forms.Button()
        Me.ListAssignedOutputs = New System.Windows.Forms.ListBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.labelOutputsCount = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.dgOutputsBuilder = New System.Windows.Forms.DataGridView()
        Me.Column20 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.SelectAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SelectNoneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.SelectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeselectToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TabPageCobranet = New System.Windows.Forms.TabPage()
        Me.GroupBoxRx = New System.Windows.Forms.GroupBox()
        Me.labelCnSourcesCount = New System.Windows.Forms.Label()
        Me.dgCobranetSources = New System.Windows.Forms.DataGridView()
        Me.colLocalId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBundle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colChannel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPreLink = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDetails = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnClearCobranetSource = New System.Windows.Forms.Button()
        Me.btnAddCobranetSource = New System.Windows.Forms.Button()
        Me.GroupBoxTx = New System.Windows.Forms.GroupBox()
        Me.comboBroadcastEnable = New System.Windows.Forms.ComboBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.checkBroadcastSrc8 = New System.Windows.Forms.CheckBox()
        Me.checkBroadcastSrc7 = New System.Windows.Forms.CheckBox()
        Me.checkBroadcastSrc6 = New System.Windows.Forms.CheckBox()
        Me.checkBroadcastSrc5 = New System.Windows.Forms.CheckBox()
        Me.checkBroadcastSrc4 = New System.Windows.Forms.CheckBox()
        Me.checkBroadcastSrc3 = New System.Windows.Forms.CheckBox()
        Me.checkBroadcastSrc2 = New System.Windows.Forms.CheckBox()
        Me.checkSapAnnounce = New System.Windows.Forms.CheckBox()
        Me.checkAudioEncrypt = New System.Windows.Forms.CheckBox()
        Me.checkPrivateMode = New System.Windows.Forms.CheckBox()
        Me.checkBroadcastSrc1 = New System.Windows.Forms.CheckBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.labelTxIpAddrTitle = New System.Windows.Forms.Label()
        Me.LabelTxStream = New System.Windows.Forms.Label()
        Me.numTxCobranetBundle = New System.Windows.Forms.NumericUpDown()
        Me.labelTxIpAddr = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControlMain.SuspendLayout()
        Me.TabPageSources.SuspendLayout()
        CType(Me.SplitContainerSources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerSources.Panel1.SuspendLayout()
        Me.SplitContainerSources.Panel2.SuspendLayout()
        Me.SplitContainerSources.SuspendLayout()
        Me.PanelHiddenStats.SuspendLayout()
        CType(Me.dgSources, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgHiddenSources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOutputs.SuspendLayout()
        CType(Me.SplitContainerOutputs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerOutputs.Panel1.SuspendLayout()
        Me.SplitContainerOutputs.Panel2.SuspendLayout()
        Me.SplitContainerOutputs.SuspendLayout()
        Me.PanelCommonControls.SuspendLayout()
        CType(Me.dgOutputs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageZones.SuspendLayout()
        CType(Me.SplitContainerZones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerZones.Panel1.SuspendLayout()
        Me.SplitContainerZones.Panel2.SuspendLayout()
        Me.SplitContainerZones.SuspendLayout()
        CType(Me.dgZones, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageGroups.SuspendLayout()
        CType(Me.SplitContainerGroupsTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerGroupsTop.Panel1.SuspendLayout()
        Me.SplitContainerGroupsTop.Panel2.SuspendLayout()
        Me.SplitContainerGroupsTop.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.SplitContainerGroupsDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerGroupsDown.Panel1.SuspendLayout()
        Me.SplitContainerGroupsDown.Panel2.SuspendLayout()
        Me.SplitContainerGroupsDown.SuspendLayout()
        CType(Me.dgGroups, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelEditGroupMode.SuspendLayout()
        Me.TabPageZoneBuilder.SuspendLayout()
        Me.groupBoxZmTools.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgZonesBuilder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupOutputAssignation.SuspendLayout()
        CType(Me.dgOutputsBuilder, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPageCobranet.SuspendLayout()
        Me.GroupBoxRx.SuspendLayout()
        CType(Me.dgCobranetSources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxTx.SuspendLayout()
        CType(Me.numTxCobranetBundle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(1210, 3)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 3
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'TabControlMain
        '
        Me.TabControlMain.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControlMain.Controls.Add(Me.TabPageSources)
        Me.TabControlMain.Controls.Add(Me.TabPageOutputs)
        Me.TabControlMain.Controls.Add(Me.TabPageZones)
        Me.TabControlMain.Controls.Add(Me.TabPageGroups)
        Me.TabControlMain.Controls.Add(Me.TabPageZoneBuilder)
        Me.TabControlMain.Controls.Add(Me.TabPageCobranet)
        Me.TabControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlMain.ItemSize = New System.Drawing.Size(145, 27)
        Me.TabControlMain.Location = New System.Drawing.Point(0, 0)
        Me.TabControlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControlMain.Name = "TabControlMain"
        Me.TabControlMain.Padding = New System.Drawing.Point(0, 0)
        Me.TabControlMain.SelectedIndex = 0
        Me.TabControlMain.Size = New System.Drawing.Size(1008, 737)
        Me.TabControlMain.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControlMain.TabIndex = 31
        '
        'TabPageSources
        '
        Me.TabPageSources.BackColor = System.Drawing.Color.Silver
        Me.TabPageSources.Controls.Add(Me.SplitContainerSources)
        Me.TabPageSources.Location = New System.Drawing.Point(4, 31)
        Me.TabPageSources.Name = "TabPageSources"
        Me.TabPageSources.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSources.Size = New System.Drawing.Size(1000, 702)
        Me.TabPageSources.TabIndex = 0
        Me.TabPageSources.Text = "Sources"
        '
        'SplitContainerSources
        '
        Me.SplitContainerSources.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerSources.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerSources.IsSplitterFixed = True
        Me.SplitContainerSources.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerSources.Name = "SplitContainerSources"
        Me.SplitContainerSources.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerSources.Panel1
        '
        Me.SplitContainerSources.Panel1.Controls.Add(Me.PanelHiddenStats)
        Me.SplitContainerSources.Panel1.Controls.Add(Me.rbHiddenSources)
        Me.SplitContainerSources.Panel1.Controls.Add(Me.rbNormalSources)
        '
        'SplitContainerSources.Panel2
        '
        Me.SplitContainerSources.Panel2.Controls.Add(Me.dgSources)
        Me.SplitContainerSources.Panel2.Controls.Add(Me.dgHiddenSources)
        Me.SplitContainerSources.Size = New System.Drawing.Size(994, 696)
        Me.SplitContainerSources.SplitterDistance = 60
        Me.SplitContainerSources.TabIndex = 0
        '
        'PanelHiddenStats
        '
        Me.PanelHiddenStats.Controls.Add(Me.LabelHiddenSrcActive)
        Me.PanelHiddenStats.Controls.Add(Me.LabelHiddenSrcTotal)
        Me.PanelHiddenStats.Location = New System.Drawing.Point(619, 7)
        Me.PanelHiddenStats.Name = "PanelHiddenStats"
        Me.PanelHiddenStats.Size = New System.Drawing.Size(185, 44)
        Me.PanelHiddenStats.TabIndex = 1
        Me.PanelHiddenStats.Visible = False
        '
        'LabelHiddenSrcActive
        '
        Me.LabelHiddenSrcActive.AutoSize = True
        Me.LabelHiddenSrcActive.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelHiddenSrcActive.Location = New System.Drawing.Point(13, 25)
        Me.LabelHiddenSrcActive.Name = "LabelHiddenSrcActive"
        Me.LabelHiddenSrcActive.Size = New System.Drawing.Size(58, 15)
        Me.LabelHiddenSrcActive.TabIndex = 5
        Me.LabelHiddenSrcActive.Text = "Active = 0"
        '
        'LabelHiddenSrcTotal
        '
        Me.LabelHiddenSrcTotal.AutoSize = True
        Me.LabelHiddenSrcTotal.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelHiddenSrcTotal.Location = New System.Drawing.Point(12, 5)
        Me.LabelHiddenSrcTotal.Name = "LabelHiddenSrcTotal"
        Me.LabelHiddenSrcTotal.Size = New System.Drawing.Size(146, 15)
        Me.LabelHiddenSrcTotal.TabIndex = 4
        Me.LabelHiddenSrcTotal.Text = "Hidden sources count = 0"
        '
        'rbHiddenSources
        '
        Me.rbHiddenSources.AutoSize = True
        Me.rbHiddenSources.Location = New System.Drawing.Point(837, 32)
        Me.rbHiddenSources.Name = "rbHiddenSources"
        Me.rbHiddenSources.Size = New System.Drawing.Size(138, 19)
        Me.rbHiddenSources.TabIndex = 0
        Me.rbHiddenSources.Text = "View hidden sources"
        Me.rbHiddenSources.UseVisualStyleBackColor = True
        '
        'rbNormalSources
        '
        Me.rbNormalSources.AutoSize = True
        Me.rbNormalSources.Checked = True
        Me.rbNormalSources.Location = New System.Drawing.Point(837, 7)
        Me.rbNormalSources.Name = "rbNormalSources"
        Me.rbNormalSources.Size = New System.Drawing.Size(133, 19)
        Me.rbNormalSources.TabIndex = 0
        Me.rbNormalSources.TabStop = True
        Me.rbNormalSources.Text = "View public sources"
        Me.rbNormalSources.UseVisualStyleBackColor = True
        '
        'dgSources
        '
        Me.dgSources.AllowUserToAddRows = False
        Me.dgSources.AllowUserToDeleteRows = False
        Me.dgSources.AllowUserToResizeRows = False
        Me.dgSources.BackgroundColor = System.Drawing.Color.Silver
        Me.dgSources.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgSources.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgSources.ColumnHeadersHeight = 26
        Me.dgSources.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgSources.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSourceID, Me.colSourceGain, Me.colSourceGainVaEn, Me.colSourceGainVA, Me.colSourceMute, Me.colSourceEnhancer, Me.colSourceEqualizer, Me.colSourceEventId, Me.colSourceName, Me.colSourceDesc})
        Me.dgSources.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgSources.Location = New System.Drawing.Point(0, 0)
        Me.dgSources.MultiSelect = False
        Me.dgSources.Name = "dgSources"
        Me.dgSources.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgSources.RowHeadersVisible = False
        Me.dgSources.RowHeadersWidth = 47
        Me.dgSources.Size = New System.Drawing.Size(994, 632)
        Me.dgSources.TabIndex = 31
        '
        'colSourceID
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSourceID.DefaultCellStyle = DataGridViewCellStyle1
        Me.colSourceID.HeaderText = "ID"
        Me.colSourceID.MaxInputLength = 10
        Me.colSourceID.MinimumWidth = 6
        Me.colSourceID.Name = "colSourceID"
        Me.colSourceID.ReadOnly = True
        Me.colSourceID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSourceID.Width = 50
        '
        'colSourceGain
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSourceGain.DefaultCellStyle = DataGridViewCellStyle2
        Me.colSourceGain.HeaderText = "Gain"
        Me.colSourceGain.MaxInputLength = 4
        Me.colSourceGain.MinimumWidth = 6
        Me.colSourceGain.Name = "colSourceGain"
        Me.colSourceGain.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSourceGain.Width = 70
        '
        'colSourceGainVaEn
        '
        Me.colSourceGainVaEn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colSourceGainVaEn.HeaderText = "Use GainVA"
        Me.colSourceGainVaEn.MinimumWidth = 6
        Me.colSourceGainVaEn.Name = "colSourceGainVaEn"
        Me.colSourceGainVaEn.Width = 80
        '
        'colSourceGainVA
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSourceGainVA.DefaultCellStyle = DataGridViewCellStyle3
        Me.colSourceGainVA.HeaderText = "GainVA"
        Me.colSourceGainVA.MinimumWidth = 6
        Me.colSourceGainVA.Name = "colSourceGainVA"
        Me.colSourceGainVA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSourceGainVA.Width = 70
        '
        'colSourceMute
        '
        Me.colSourceMute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colSourceMute.HeaderText = "Mute"
        Me.colSourceMute.MinimumWidth = 6
        Me.colSourceMute.Name = "colSourceMute"
        Me.colSourceMute.Width = 80
        '
        'colSourceEnhancer
        '
        Me.colSourceEnhancer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colSourceEnhancer.HeaderText = "Enhancer"
        Me.colSourceEnhancer.MinimumWidth = 6
        Me.colSourceEnhancer.Name = "colSourceEnhancer"
        Me.colSourceEnhancer.Width = 80
        '
        'colSourceEqualizer
        '
        Me.colSourceEqualizer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colSourceEqualizer.HeaderText = "Equalizer"
        Me.colSourceEqualizer.MinimumWidth = 6
        Me.colSourceEqualizer.Name = "colSourceEqualizer"
        Me.colSourceEqualizer.Width = 80
        '
        'colSourceEventId
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSourceEventId.DefaultCellStyle = DataGridViewCellStyle4
        Me.colSourceEventId.HeaderText = "EventId"
        Me.colSourceEventId.MaxInputLength = 10
        Me.colSourceEventId.MinimumWidth = 6
        Me.colSourceEventId.Name = "colSourceEventId"
        Me.colSourceEventId.ReadOnly = True
        Me.colSourceEventId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSourceEventId.Width = 80
        '
        'colSourceName
        '
        Me.colSourceName.HeaderText = "Name"
        Me.colSourceName.MaxInputLength = 32
        Me.colSourceName.MinimumWidth = 6
        Me.colSourceName.Name = "colSourceName"
        Me.colSourceName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colSourceName.Width = 150
        '
        'colSourceDesc
        '
        Me.colSourceDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSourceDesc.HeaderText = "Description"
        Me.colSourceDesc.MaxInputLength = 64
        Me.colSourceDesc.MinimumWidth = 6
        Me.colSourceDesc.Name = "colSourceDesc"
        Me.colSourceDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'dgHiddenSources
        '
        Me.dgHiddenSources.AllowUserToAddRows = False
        Me.dgHiddenSources.AllowUserToDeleteRows = False
        Me.dgHiddenSources.AllowUserToResizeRows = False
        Me.dgHiddenSources.BackgroundColor = System.Drawing.Color.Silver
        Me.dgHiddenSources.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgHiddenSources.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgHiddenSources.ColumnHeadersHeight = 26
        Me.dgHiddenSources.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgHiddenSources.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn7, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn10, Me.DataGridViewCheckBoxColumn4, Me.Column22, Me.Column21, Me.colSourceBundle, Me.Column19})
        Me.dgHiddenSources.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgHiddenSources.Location = New System.Drawing.Point(0, 0)
        Me.dgHiddenSources.MultiSelect = False
        Me.dgHiddenSources.Name = "dgHiddenSources"
        Me.dgHiddenSources.ReadOnly = True
        Me.dgHiddenSources.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgHiddenSources.RowHeadersVisible = False
        Me.dgHiddenSources.RowHeadersWidth = 47
        Me.dgHiddenSources.Size = New System.Drawing.Size(994, 632)
        Me.dgHiddenSources.TabIndex = 32
        '
        'DataGridViewTextBoxColumn7
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn7.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn7.HeaderText = "Local ID"
        Me.DataGridViewTextBoxColumn7.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn7.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        Me.DataGridViewTextBoxColumn7.ReadOnly = True
        Me.DataGridViewTextBoxColumn7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn7.Width = 70
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridViewTextBoxColumn12.HeaderText = "Sime Id"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn12.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn12.Width = 80
        '
        'DataGridViewTextBoxColumn10
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn10.DefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridViewTextBoxColumn10.HeaderText = "Gain"
        Me.DataGridViewTextBoxColumn10.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn10.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        Me.DataGridViewTextBoxColumn10.ReadOnly = True
        Me.DataGridViewTextBoxColumn10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn10.Width = 80
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn4.HeaderText = "Mute"
        Me.DataGridViewCheckBoxColumn4.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.ReadOnly = True
        Me.DataGridViewCheckBoxColumn4.Width = 70
        '
        'Column22
        '
        Me.Column22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column22.HeaderText = "Permanent"
        Me.Column22.MinimumWidth = 6
        Me.Column22.Name = "Column22"
        Me.Column22.ReadOnly = True
        Me.Column22.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.Column22.Width = 90
        '
        'Column21
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column21.DefaultCellStyle = DataGridViewCellStyle8
        Me.Column21.HeaderText = "Prio Level"
        Me.Column21.MinimumWidth = 6
        Me.Column21.Name = "Column21"
        Me.Column21.ReadOnly = True
        Me.Column21.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column21.Width = 115
        '
        'colSourceBundle
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSourceBundle.DefaultCellStyle = DataGridViewCellStyle9
        Me.colSourceBundle.HeaderText = "Bundle"
        Me.colSourceBundle.MinimumWidth = 6
        Me.colSourceBundle.Name = "colSourceBundle"
        Me.colSourceBundle.ReadOnly = True
        Me.colSourceBundle.Width = 115
        '
        'Column19
        '
        Me.Column19.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column19.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column19.HeaderText = "Channel"
        Me.Column19.MinimumWidth = 6
        Me.Column19.Name = "Column19"
        Me.Column19.ReadOnly = True
        '
        'TabPageOutputs
        '
        Me.TabPageOutputs.BackColor = System.Drawing.Color.Silver
        Me.TabPageOutputs.Controls.Add(Me.SplitContainerOutputs)
        Me.TabPageOutputs.Location = New System.Drawing.Point(4, 31)
        Me.TabPageOutputs.Name = "TabPageOutputs"
        Me.TabPageOutputs.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOutputs.Size = New System.Drawing.Size(1000, 702)
        Me.TabPageOutputs.TabIndex = 1
        Me.TabPageOutputs.Text = "Outputs"
        '
        'SplitContainerOutputs
        '
        Me.SplitContainerOutputs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerOutputs.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerOutputs.IsSplitterFixed = True
        Me.SplitContainerOutputs.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerOutputs.Name = "SplitContainerOutputs"
        Me.SplitContainerOutputs.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerOutputs.Panel1
        '
        Me.SplitContainerOutputs.Panel1.Controls.Add(Me.labelCountPanelOutputs)
        '
        'SplitContainerOutputs.Panel2
        '
        Me.SplitContainerOutputs.Panel2.Controls.Add(Me.PanelCommonControls)
        Me.SplitContainerOutputs.Panel2.Controls.Add(Me.dgOutputs)
        Me.SplitContainerOutputs.Size = New System.Drawing.Size(994, 696)
        Me.SplitContainerOutputs.SplitterDistance = 60
        Me.SplitContainerOutputs.TabIndex = 1
        '
        'labelCountPanelOutputs
        '
        Me.labelCountPanelOutputs.ForeColor = System.Drawing.Color.DarkBlue
        Me.labelCountPanelOutputs.Location = New System.Drawing.Point(892, 40)
        Me.labelCountPanelOutputs.Name = "labelCountPanelOutputs"
        Me.labelCountPanelOutputs.Size = New System.Drawing.Size(94, 15)
        Me.labelCountPanelOutputs.TabIndex = 39
        Me.labelCountPanelOutputs.Text = "Count = 0"
        Me.labelCountPanelOutputs.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelCommonControls
        '
        Me.PanelCommonControls.BackColor = System.Drawing.Color.Silver
        Me.PanelCommonControls.Controls.Add(Me.btnBack)
        Me.PanelCommonControls.Controls.Add(Me.btnEnableAllVaVolumes)
        Me.PanelCommonControls.Controls.Add(Me.btnDisableAllVaVolumes)
        Me.PanelCommonControls.Controls.Add(Me.btnClonePa2Va)
        Me.PanelCommonControls.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelCommonControls.Location = New System.Drawing.Point(0, 599)
        Me.PanelCommonControls.Name = "PanelCommonControls"
        Me.PanelCommonControls.Size = New System.Drawing.Size(994, 33)
        Me.PanelCommonControls.TabIndex = 34
        '
        'btnEnableAllVaVolumes
        '
        Me.btnEnableAllVaVolumes.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.btnEnableAllVaVolumes.Location = New System.Drawing.Point(3, 11)
        Me.btnEnableAllVaVolumes.Name = "btnEnableAllVaVolumes"
        Me.btnEnableAllVaVolumes.Size = New System.Drawing.Size(117, 21)
        Me.btnEnableAllVaVolumes.TabIndex = 0
        Me.btnEnableAllVaVolumes.Text = "Enable All gains VA"
        Me.btnEnableAllVaVolumes.UseVisualStyleBackColor = True
        Me.btnEnableAllVaVolumes.Visible = False
        '
        'btnDisableAllVaVolumes
        '
        Me.btnDisableAllVaVolumes.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.btnDisableAllVaVolumes.Location = New System.Drawing.Point(128, 11)
        Me.btnDisableAllVaVolumes.Name = "btnDisableAllVaVolumes"
        Me.btnDisableAllVaVolumes.Size = New System.Drawing.Size(117, 21)
        Me.btnDisableAllVaVolumes.TabIndex = 1
        Me.btnDisableAllVaVolumes.Text = "Disable All gains VA"
        Me.btnDisableAllVaVolumes.UseVisualStyleBackColor = True
        Me.btnDisableAllVaVolumes.Visible = False
        '
        'btnClonePa2Va
        '
        Me.btnClonePa2Va.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.btnClonePa2Va.Location = New System.Drawing.Point(253, 11)
        Me.btnClonePa2Va.Name = "btnClonePa2Va"
        Me.btnClonePa2Va.Size = New System.Drawing.Size(199, 21)
        Me.btnClonePa2Va.TabIndex = 2
        Me.btnClonePa2Va.Text = "Clone PA gains to VA (where enabled)"
        Me.btnClonePa2Va.UseVisualStyleBackColor = True
        Me.btnClonePa2Va.Visible = False
        '
        'dgOutputs
        '
        Me.dgOutputs.AllowUserToAddRows = False
        Me.dgOutputs.AllowUserToDeleteRows = False
        Me.dgOutputs.AllowUserToResizeRows = False
        Me.dgOutputs.BackgroundColor = System.Drawing.Color.Silver
        Me.dgOutputs.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgOutputs.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgOutputs.ColumnHeadersHeight = 26
        Me.dgOutputs.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgOutputs.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.colOutputZoneId, Me.Column3, Me.colOutputGain, Me.colOutputZoneGain, Me.colOutputZoneMute, Me.colOutputTotalGain, Me.colOutputMute, Me.colOutputLoudness, Me.colOutputEq, Me.Column2, Me.Column4, Me.colOutputIsBkp, Me.colOutputBkpCh, Me.Column15, Me.Column6, Me.colOutputName, Me.colOutputDesc})
        Me.dgOutputs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgOutputs.Location = New System.Drawing.Point(0, 0)
        Me.dgOutputs.MultiSelect = False
        Me.dgOutputs.Name = "dgOutputs"
        Me.dgOutputs.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgOutputs.RowHeadersVisible = False
        Me.dgOutputs.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgOutputs.Size = New System.Drawing.Size(994, 632)
        Me.dgOutputs.TabIndex = 32
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn13.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn13.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 30
        '
        'colOutputZoneId
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colOutputZoneId.DefaultCellStyle = DataGridViewCellStyle12
        Me.colOutputZoneId.HeaderText = "Zone"
        Me.colOutputZoneId.MaxInputLength = 32
        Me.colOutputZoneId.MinimumWidth = 6
        Me.colOutputZoneId.Name = "colOutputZoneId"
        Me.colOutputZoneId.ReadOnly = True
        Me.colOutputZoneId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOutputZoneId.Width = 45
        '
        'Column3
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column3.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column3.HeaderText = "Source"
        Me.Column3.MinimumWidth = 6
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 50
        '
        'colOutputGain
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colOutputGain.DefaultCellStyle = DataGridViewCellStyle14
        Me.colOutputGain.HeaderText = "Outp Gain"
        Me.colOutputGain.MaxInputLength = 4
        Me.colOutputGain.MinimumWidth = 6
        Me.colOutputGain.Name = "colOutputGain"
        Me.colOutputGain.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOutputGain.Width = 70
        '
        'colOutputZoneGain
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colOutputZoneGain.DefaultCellStyle = DataGridViewCellStyle15
        Me.colOutputZoneGain.HeaderText = "Zone Gain"
        Me.colOutputZoneGain.MaxInputLength = 4
        Me.colOutputZoneGain.MinimumWidth = 6
        Me.colOutputZoneGain.Name = "colOutputZoneGain"
        Me.colOutputZoneGain.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOutputZoneGain.Width = 70
        '
        'colOutputZoneMute
        '
        Me.colOutputZoneMute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colOutputZoneMute.HeaderText = "Zone Mute"
        Me.colOutputZoneMute.MinimumWidth = 6
        Me.colOutputZoneMute.Name = "colOutputZoneMute"
        Me.colOutputZoneMute.ReadOnly = True
        Me.colOutputZoneMute.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colOutputZoneMute.Width = 72
        '
        'colOutputTotalGain
        '
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colOutputTotalGain.DefaultCellStyle = DataGridViewCellStyle16
        Me.colOutputTotalGain.HeaderText = "Total Gain"
        Me.colOutputTotalGain.MaxInputLength = 4
        Me.colOutputTotalGain.MinimumWidth = 6
        Me.colOutputTotalGain.Name = "colOutputTotalGain"
        Me.colOutputTotalGain.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOutputTotalGain.Width = 70
        '
        'colOutputMute
        '
        Me.colOutputMute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colOutputMute.HeaderText = "Outp Mute"
        Me.colOutputMute.MinimumWidth = 6
        Me.colOutputMute.Name = "colOutputMute"
        Me.colOutputMute.Width = 70
        '
        'colOutputLoudness
        '
        Me.colOutputLoudness.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colOutputLoudness.HeaderText = "Loud"
        Me.colOutputLoudness.MinimumWidth = 6
        Me.colOutputLoudness.Name = "colOutputLoudness"
        Me.colOutputLoudness.Width = 40
        '
        'colOutputEq
        '
        Me.colOutputEq.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colOutputEq.HeaderText = "Eq"
        Me.colOutputEq.MinimumWidth = 6
        Me.colOutputEq.Name = "colOutputEq"
        Me.colOutputEq.Width = 30
        '
        'Column2
        '
        Me.Column2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column2.HeaderText = "EMG"
        Me.Column2.MinimumWidth = 6
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 40
        '
        'Column4
        '
        Me.Column4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column4.HeaderText = "FLT"
        Me.Column4.MinimumWidth = 6
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 35
        '
        'colOutputIsBkp
        '
        Me.colOutputIsBkp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colOutputIsBkp.HeaderText = "Is Bkp"
        Me.colOutputIsBkp.MinimumWidth = 6
        Me.colOutputIsBkp.Name = "colOutputIsBkp"
        Me.colOutputIsBkp.Width = 48
        '
        'colOutputBkpCh
        '
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colOutputBkpCh.DefaultCellStyle = DataGridViewCellStyle17
        Me.colOutputBkpCh.HeaderText = "Bkp Ch"
        Me.colOutputBkpCh.MaxInputLength = 10
        Me.colOutputBkpCh.MinimumWidth = 6
        Me.colOutputBkpCh.Name = "colOutputBkpCh"
        Me.colOutputBkpCh.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOutputBkpCh.Width = 53
        '
        'Column15
        '
        Me.Column15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column15.HeaderText = "Bkp On"
        Me.Column15.MinimumWidth = 6
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.Width = 53
        '
        'Column6
        '
        Me.Column6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column6.HeaderText = "Bkp Err"
        Me.Column6.MinimumWidth = 6
        Me.Column6.Name = "Column6"
        Me.Column6.ReadOnly = True
        Me.Column6.Width = 55
        '
        'colOutputName
        '
        Me.colOutputName.HeaderText = "Name"
        Me.colOutputName.MaxInputLength = 32
        Me.colOutputName.MinimumWidth = 6
        Me.colOutputName.Name = "colOutputName"
        Me.colOutputName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colOutputName.Width = 81
        '
        'colOutputDesc
        '
        Me.colOutputDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colOutputDesc.HeaderText = "Description"
        Me.colOutputDesc.MaxInputLength = 64
        Me.colOutputDesc.MinimumWidth = 6
        Me.colOutputDesc.Name = "colOutputDesc"
        Me.colOutputDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabPageZones
        '
        Me.TabPageZones.BackColor = System.Drawing.Color.Silver
        Me.TabPageZones.Controls.Add(Me.SplitContainerZones)
        Me.TabPageZones.Location = New System.Drawing.Point(4, 31)
        Me.TabPageZones.Name = "TabPageZones"
        Me.TabPageZones.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageZones.Size = New System.Drawing.Size(1000, 702)
        Me.TabPageZones.TabIndex = 2
        Me.TabPageZones.Text = "Zones"
        '
        'SplitContainerZones
        '
        Me.SplitContainerZones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerZones.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerZones.IsSplitterFixed = True
        Me.SplitContainerZones.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerZones.Name = "SplitContainerZones"
        Me.SplitContainerZones.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerZones.Panel1
        '
        Me.SplitContainerZones.Panel1.Controls.Add(Me.labelCountPanelZones)
        '
        'SplitContainerZones.Panel2
        '
        Me.SplitContainerZones.Panel2.Controls.Add(Me.dgZones)
        Me.SplitContainerZones.Size = New System.Drawing.Size(994, 696)
        Me.SplitContainerZones.SplitterDistance = 60
        Me.SplitContainerZones.TabIndex = 1
        '
        'labelCountPanelZones
        '
        Me.labelCountPanelZones.ForeColor = System.Drawing.Color.DarkBlue
        Me.labelCountPanelZones.Location = New System.Drawing.Point(892, 40)
        Me.labelCountPanelZones.Name = "labelCountPanelZones"
        Me.labelCountPanelZones.Size = New System.Drawing.Size(94, 15)
        Me.labelCountPanelZones.TabIndex = 38
        Me.labelCountPanelZones.Text = "Count = 0"
        Me.labelCountPanelZones.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'dgZones
        '
        Me.dgZones.AllowUserToAddRows = False
        Me.dgZones.AllowUserToDeleteRows = False
        Me.dgZones.AllowUserToResizeRows = False
        Me.dgZones.BackgroundColor = System.Drawing.Color.Silver
        Me.dgZones.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgZones.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgZones.ColumnHeadersHeight = 26
        Me.dgZones.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgZones.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.colZoneSize, Me.colZoneSource, Me.colZoneGain, Me.colZoneMute, Me.colZoneGainVaEn, Me.colZoneGainVA, Me.colZoneDisarm, Me.colZoneMicPtt, Me.colZoneEMG, Me.colZoneFLT, Me.colZoneAcsiSource, Me.colZoneEventId, Me.colZoneName, Me.colZoneDesc})
        Me.dgZones.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgZones.Location = New System.Drawing.Point(0, 0)
        Me.dgZones.MultiSelect = False
        Me.dgZones.Name = "dgZones"
        Me.dgZones.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgZones.RowHeadersVisible = False
        Me.dgZones.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgZones.Size = New System.Drawing.Size(994, 632)
        Me.dgZones.TabIndex = 33
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle18
        Me.DataGridViewTextBoxColumn1.Frozen = True
        Me.DataGridViewTextBoxColumn1.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 40
        '
        'colZoneSize
        '
        DataGridViewCellStyle19.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colZoneSize.DefaultCellStyle = DataGridViewCellStyle19
        Me.colZoneSize.Frozen = True
        Me.colZoneSize.HeaderText = "Size"
        Me.colZoneSize.MaxInputLength = 8
        Me.colZoneSize.MinimumWidth = 6
        Me.colZoneSize.Name = "colZoneSize"
        Me.colZoneSize.ReadOnly = True
        Me.colZoneSize.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZoneSize.Width = 50
        '
        'colZoneSource
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colZoneSource.DefaultCellStyle = DataGridViewCellStyle20
        Me.colZoneSource.Frozen = True
        Me.colZoneSource.HeaderText = "Source"
        Me.colZoneSource.MaxInputLength = 10
        Me.colZoneSource.MinimumWidth = 6
        Me.colZoneSource.Name = "colZoneSource"
        Me.colZoneSource.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZoneSource.Width = 70
        '
        'colZoneGain
        '
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colZoneGain.DefaultCellStyle = DataGridViewCellStyle21
        Me.colZoneGain.Frozen = True
        Me.colZoneGain.HeaderText = "Gain"
        Me.colZoneGain.MaxInputLength = 4
        Me.colZoneGain.MinimumWidth = 6
        Me.colZoneGain.Name = "colZoneGain"
        Me.colZoneGain.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZoneGain.Width = 50
        '
        'colZoneMute
        '
        Me.colZoneMute.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colZoneMute.HeaderText = "Mute"
        Me.colZoneMute.MinimumWidth = 6
        Me.colZoneMute.Name = "colZoneMute"
        Me.colZoneMute.Width = 50
        '
        'colZoneGainVaEn
        '
        Me.colZoneGainVaEn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colZoneGainVaEn.HeaderText = "Use GainVA"
        Me.colZoneGainVaEn.MinimumWidth = 6
        Me.colZoneGainVaEn.Name = "colZoneGainVaEn"
        Me.colZoneGainVaEn.Width = 80
        '
        'colZoneGainVA
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colZoneGainVA.DefaultCellStyle = DataGridViewCellStyle22
        Me.colZoneGainVA.HeaderText = "GainVA"
        Me.colZoneGainVA.MaxInputLength = 4
        Me.colZoneGainVA.MinimumWidth = 6
        Me.colZoneGainVA.Name = "colZoneGainVA"
        Me.colZoneGainVA.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZoneGainVA.Width = 55
        '
        'colZoneDisarm
        '
        Me.colZoneDisarm.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colZoneDisarm.HeaderText = "Disarm"
        Me.colZoneDisarm.MinimumWidth = 6
        Me.colZoneDisarm.Name = "colZoneDisarm"
        Me.colZoneDisarm.Width = 50
        '
        'colZoneMicPtt
        '
        Me.colZoneMicPtt.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colZoneMicPtt.HeaderText = "Mic Ptt"
        Me.colZoneMicPtt.MinimumWidth = 6
        Me.colZoneMicPtt.Name = "colZoneMicPtt"
        Me.colZoneMicPtt.ReadOnly = True
        Me.colZoneMicPtt.Width = 50
        '
        'colZoneEMG
        '
        Me.colZoneEMG.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colZoneEMG.HeaderText = "EMG"
        Me.colZoneEMG.MinimumWidth = 6
        Me.colZoneEMG.Name = "colZoneEMG"
        Me.colZoneEMG.ReadOnly = True
        Me.colZoneEMG.Width = 40
        '
        'colZoneFLT
        '
        Me.colZoneFLT.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colZoneFLT.HeaderText = "FLT"
        Me.colZoneFLT.MinimumWidth = 6
        Me.colZoneFLT.Name = "colZoneFLT"
        Me.colZoneFLT.ReadOnly = True
        Me.colZoneFLT.Width = 40
        '
        'colZoneAcsiSource
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colZoneAcsiSource.DefaultCellStyle = DataGridViewCellStyle23
        Me.colZoneAcsiSource.HeaderText = "Acsi Src"
        Me.colZoneAcsiSource.MaxInputLength = 10
        Me.colZoneAcsiSource.MinimumWidth = 6
        Me.colZoneAcsiSource.Name = "colZoneAcsiSource"
        Me.colZoneAcsiSource.ReadOnly = True
        Me.colZoneAcsiSource.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZoneAcsiSource.Width = 70
        '
        'colZoneEventId
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colZoneEventId.DefaultCellStyle = DataGridViewCellStyle24
        Me.colZoneEventId.HeaderText = "EventId"
        Me.colZoneEventId.MinimumWidth = 6
        Me.colZoneEventId.Name = "colZoneEventId"
        Me.colZoneEventId.ReadOnly = True
        Me.colZoneEventId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZoneEventId.Width = 60
        '
        'colZoneName
        '
        Me.colZoneName.HeaderText = "Name"
        Me.colZoneName.MaxInputLength = 32
        Me.colZoneName.MinimumWidth = 6
        Me.colZoneName.Name = "colZoneName"
        Me.colZoneName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colZoneName.Width = 150
        '
        'colZoneDesc
        '
        Me.colZoneDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colZoneDesc.HeaderText = "Description"
        Me.colZoneDesc.MaxInputLength = 64
        Me.colZoneDesc.MinimumWidth = 6
        Me.colZoneDesc.Name = "colZoneDesc"
        Me.colZoneDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabPageGroups
        '
        Me.TabPageGroups.BackColor = System.Drawing.Color.Silver
        Me.TabPageGroups.Controls.Add(Me.SplitContainerGroupsTop)
        Me.TabPageGroups.Location = New System.Drawing.Point(4, 31)
        Me.TabPageGroups.Name = "TabPageGroups"
        Me.TabPageGroups.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageGroups.Size = New System.Drawing.Size(1000, 702)
        Me.TabPageGroups.TabIndex = 6
        Me.TabPageGroups.Text = "Groups"
        '
        'SplitContainerGroupsTop
        '
        Me.SplitContainerGroupsTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerGroupsTop.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerGroupsTop.IsSplitterFixed = True
        Me.SplitContainerGroupsTop.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerGroupsTop.Name = "SplitContainerGroupsTop"
        Me.SplitContainerGroupsTop.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerGroupsTop.Panel1
        '
        Me.SplitContainerGroupsTop.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainerGroupsTop.Panel2
        '
        Me.SplitContainerGroupsTop.Panel2.Controls.Add(Me.SplitContainerGroupsDown)
        Me.SplitContainerGroupsTop.Size = New System.Drawing.Size(994, 696)
        Me.SplitContainerGroupsTop.SplitterDistance = 60
        Me.SplitContainerGroupsTop.TabIndex = 51
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.labelGroupsCount)
        Me.Panel1.Controls.Add(Me.labelGroupsWarning)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(994, 60)
        Me.Panel1.TabIndex = 0
        '
        'labelGroupsCount
        '
        Me.labelGroupsCount.ForeColor = System.Drawing.Color.DarkBlue
        Me.labelGroupsCount.Location = New System.Drawing.Point(892, 40)
        Me.labelGroupsCount.Name = "labelGroupsCount"
        Me.labelGroupsCount.Size = New System.Drawing.Size(94, 15)
        Me.labelGroupsCount.TabIndex = 39
        Me.labelGroupsCount.Text = "Count = 0"
        Me.labelGroupsCount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelGroupsWarning
        '
        Me.labelGroupsWarning.ForeColor = System.Drawing.Color.OrangeRed
        Me.labelGroupsWarning.Location = New System.Drawing.Point(238, 40)
        Me.labelGroupsWarning.Name = "labelGroupsWarning"
        Me.labelGroupsWarning.Size = New System.Drawing.Size(497, 15)
        Me.labelGroupsWarning.TabIndex = 47
        Me.labelGroupsWarning.Text = "Warning: bad groups configuration!"
        Me.labelGroupsWarning.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelGroupsWarning.Visible = False
        '
        'SplitContainerGroupsDown
        '
        Me.SplitContainerGroupsDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerGroupsDown.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerGroupsDown.IsSplitterFixed = True
        Me.SplitContainerGroupsDown.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerGroupsDown.Name = "SplitContainerGroupsDown"
        Me.SplitContainerGroupsDown.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerGroupsDown.Panel1
        '
        Me.SplitContainerGroupsDown.Panel1.Controls.Add(Me.dgGroups)
        '
        'SplitContainerGroupsDown.Panel2
        '
        Me.SplitContainerGroupsDown.Panel2.Controls.Add(Me.PanelEditGroupMode)
        Me.SplitContainerGroupsDown.Size = New System.Drawing.Size(994, 632)
        Me.SplitContainerGroupsDown.SplitterDistance = 570
        Me.SplitContainerGroupsDown.TabIndex = 0
        '
        'dgGroups
        '
        Me.dgGroups.AllowUserToAddRows = False
        Me.dgGroups.AllowUserToDeleteRows = False
        Me.dgGroups.AllowUserToResizeRows = False
        Me.dgGroups.BackgroundColor = System.Drawing.Color.Silver
        Me.dgGroups.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgGroups.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgGroups.ColumnHeadersHeight = 26
        Me.dgGroups.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgGroups.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colGroupsId, Me.colGroupsType, Me.colGroupsSelection, Me.colGroupsLabel, Me.colGroupRecLevel})
        Me.dgGroups.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgGroups.Location = New System.Drawing.Point(0, 0)
        Me.dgGroups.Name = "dgGroups"
        Me.dgGroups.ReadOnly = True
        Me.dgGroups.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgGroups.RowHeadersVisible = False
        Me.dgGroups.RowHeadersWidth = 47
        Me.dgGroups.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgGroups.Size = New System.Drawing.Size(994, 570)
        Me.dgGroups.TabIndex = 0
        '
        'colGroupsId
        '
        Me.colGroupsId.HeaderText = "ID"
        Me.colGroupsId.MaxInputLength = 10
        Me.colGroupsId.MinimumWidth = 6
        Me.colGroupsId.Name = "colGroupsId"
        Me.colGroupsId.ReadOnly = True
        Me.colGroupsId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colGroupsId.Width = 50
        '
        'colGroupsType
        '
        Me.colGroupsType.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colGroupsType.HeaderText = "Type"
        Me.colGroupsType.Items.AddRange(New Object() {"ALL_ZONES", "ALL_GROUPS", "SEL_ZONES", "SEL_GROUPS"})
        Me.colGroupsType.MinimumWidth = 6
        Me.colGroupsType.Name = "colGroupsType"
        Me.colGroupsType.ReadOnly = True
        Me.colGroupsType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colGroupsType.Width = 150
        '
        'colGroupsSelection
        '
        Me.colGroupsSelection.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colGroupsSelection.HeaderText = "Selection"
        Me.colGroupsSelection.MaxInputLength = 256
        Me.colGroupsSelection.MinimumWidth = 6
        Me.colGroupsSelection.Name = "colGroupsSelection"
        Me.colGroupsSelection.ReadOnly = True
        Me.colGroupsSelection.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colGroupsLabel
        '
        Me.colGroupsLabel.HeaderText = "Label"
        Me.colGroupsLabel.MaxInputLength = 64
        Me.colGroupsLabel.MinimumWidth = 6
        Me.colGroupsLabel.Name = "colGroupsLabel"
        Me.colGroupsLabel.ReadOnly = True
        Me.colGroupsLabel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colGroupsLabel.Width = 300
        '
        'colGroupRecLevel
        '
        Me.colGroupRecLevel.HeaderText = "Level"
        Me.colGroupRecLevel.MaxInputLength = 32
        Me.colGroupRecLevel.MinimumWidth = 6
        Me.colGroupRecLevel.Name = "colGroupRecLevel"
        Me.colGroupRecLevel.ReadOnly = True
        Me.colGroupRecLevel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colGroupRecLevel.Width = 60
        '
        'PanelEditGroupMode
        '
        Me.PanelEditGroupMode.Controls.Add(Me.btnClearGroups)
        Me.PanelEditGroupMode.Controls.Add(Me.btnGroupFactoryReset)
        Me.PanelEditGroupMode.Controls.Add(Me.btnDiscardChanges)
        Me.PanelEditGroupMode.Controls.Add(Me.btnImportGroupsConf)
        Me.PanelEditGroupMode.Controls.Add(Me.btnExportGroupsConf)
        Me.PanelEditGroupMode.Controls.Add(Me.btnConfirmChanges)
        Me.PanelEditGroupMode.Controls.Add(Me.btnRemoveGroup)
        Me.PanelEditGroupMode.Controls.Add(Me.btnAddGroups)
        Me.PanelEditGroupMode.Controls.Add(Me.labelEditMode)
        Me.PanelEditGroupMode.Controls.Add(Me.btnEditMode)
        Me.PanelEditGroupMode.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelEditGroupMode.Location = New System.Drawing.Point(0, 0)
        Me.PanelEditGroupMode.MaximumSize = New System.Drawing.Size(994, 64)
        Me.PanelEditGroupMode.MinimumSize = New System.Drawing.Size(994, 64)
        Me.PanelEditGroupMode.Name = "PanelEditGroupMode"
        Me.PanelEditGroupMode.Size = New System.Drawing.Size(994, 64)
        Me.PanelEditGroupMode.TabIndex = 50
        '
        'btnClearGroups
        '
        Me.btnClearGroups.Enabled = False
        Me.btnClearGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.btnClearGroups.ForeColor = System.Drawing.Color.Red
        Me.btnClearGroups.Location = New System.Drawing.Point(103, 0)
        Me.btnClearGroups.Name = "btnClearGroups"
        Me.btnClearGroups.Size = New System.Drawing.Size(102, 29)
        Me.btnClearGroups.TabIndex = 38
        Me.btnClearGroups.Text = "Clear All"
        Me.btnClearGroups.UseVisualStyleBackColor = True
        '
        'btnGroupFactoryReset
        '
        Me.btnGroupFactoryReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnGroupFactoryReset.ForeColor = System.Drawing.Color.DarkRed
        Me.btnGroupFactoryReset.Location = New System.Drawing.Point(867, 6)
        Me.btnGroupFactoryReset.Name = "btnGroupFactoryReset"
        Me.btnGroupFactoryReset.Size = New System.Drawing.Size(122, 23)
        Me.btnGroupFactoryReset.TabIndex = 38
        Me.btnGroupFactoryReset.Text = "Groups Factory Reset"
        Me.btnGroupFactoryReset.UseVisualStyleBackColor = True
        '
        'btnDiscardChanges
        '
        Me.btnDiscardChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnDiscardChanges.Location = New System.Drawing.Point(867, 34)
        Me.btnDiscardChanges.Name = "btnDiscardChanges"
        Me.btnDiscardChanges.Size = New System.Drawing.Size(122, 23)
        Me.btnDiscardChanges.TabIndex = 48
        Me.btnDiscardChanges.Text = "Discard Changes"
        Me.btnDiscardChanges.UseVisualStyleBackColor = True
        '
        'btnImportGroupsConf
        '
        Me.btnImportGroupsConf.Enabled = False
        Me.btnImportGroupsConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnImportGroupsConf.Location = New System.Drawing.Point(497, 34)
        Me.btnImportGroupsConf.Name = "btnImportGroupsConf"
        Me.btnImportGroupsConf.Size = New System.Drawing.Size(122, 23)
        Me.btnImportGroupsConf.TabIndex = 48
        Me.btnImportGroupsConf.Text = "Import Config From File"
        Me.btnImportGroupsConf.UseVisualStyleBackColor = True
        '
        'btnExportGroupsConf
        '
        Me.btnExportGroupsConf.Enabled = False
        Me.btnExportGroupsConf.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnExportGroupsConf.Location = New System.Drawing.Point(375, 34)
        Me.btnExportGroupsConf.Name = "btnExportGroupsConf"
        Me.btnExportGroupsConf.Size = New System.Drawing.Size(122, 23)
        Me.btnExportGroupsConf.TabIndex = 48
        Me.btnExportGroupsConf.Text = "Export Config To File"
        Me.btnExportGroupsConf.UseVisualStyleBackColor = True
        '
        'btnConfirmChanges
        '
        Me.btnConfirmChanges.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnConfirmChanges.Location = New System.Drawing.Point(744, 34)
        Me.btnConfirmChanges.Name = "btnConfirmChanges"
        Me.btnConfirmChanges.Size = New System.Drawing.Size(122, 23)
        Me.btnConfirmChanges.TabIndex = 48
        Me.btnConfirmChanges.Text = "Confirm Changes"
        Me.btnConfirmChanges.UseVisualStyleBackColor = True
        '
        'btnRemoveGroup
        '
        Me.btnRemoveGroup.Enabled = False
        Me.btnRemoveGroup.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveGroup.ForeColor = System.Drawing.Color.Red
        Me.btnRemoveGroup.Location = New System.Drawing.Point(55, 0)
        Me.btnRemoveGroup.Name = "btnRemoveGroup"
        Me.btnRemoveGroup.Size = New System.Drawing.Size(48, 29)
        Me.btnRemoveGroup.TabIndex = 38
        Me.btnRemoveGroup.Text = "-"
        Me.btnRemoveGroup.UseVisualStyleBackColor = True
        '
        'btnAddGroups
        '
        Me.btnAddGroups.Enabled = False
        Me.btnAddGroups.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddGroups.ForeColor = System.Drawing.Color.Blue
        Me.btnAddGroups.Location = New System.Drawing.Point(7, 0)
        Me.btnAddGroups.Name = "btnAddGroups"
        Me.btnAddGroups.Size = New System.Drawing.Size(48, 29)
        Me.btnAddGroups.TabIndex = 37
        Me.btnAddGroups.Text = "+"
        Me.btnAddGroups.UseVisualStyleBackColor = True
        '
        'labelEditMode
        '
        Me.labelEditMode.AutoSize = True
        Me.labelEditMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.labelEditMode.ForeColor = System.Drawing.Color.Blue
        Me.labelEditMode.Location = New System.Drawing.Point(118, 39)
        Me.labelEditMode.Name = "labelEditMode"
        Me.labelEditMode.Size = New System.Drawing.Size(88, 13)
        Me.labelEditMode.TabIndex = 47
        Me.labelEditMode.Text = "Edit Mode Active"
        Me.labelEditMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelEditMode.Visible = False
        '
        'btnEditMode
        '
        Me.btnEditMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnEditMode.Location = New System.Drawing.Point(7, 34)
        Me.btnEditMode.Name = "btnEditMode"
        Me.btnEditMode.Size = New System.Drawing.Size(97, 23)
        Me.btnEditMode.TabIndex = 48
        Me.btnEditMode.Text = "Enter Edit Mode"
        Me.btnEditMode.UseVisualStyleBackColor = True
        '
        'TabPageZoneBuilder
        '
        Me.TabPageZoneBuilder.BackColor = System.Drawing.Color.Silver
        Me.TabPageZoneBuilder.Controls.Add(Me.groupBoxZmTools)
        Me.TabPageZoneBuilder.Controls.Add(Me.GroupBox1)
        Me.TabPageZoneBuilder.Controls.Add(Me.GroupOutputAssignation)
        Me.TabPageZoneBuilder.Location = New System.Drawing.Point(4, 31)
        Me.TabPageZoneBuilder.Name = "TabPageZoneBuilder"
        Me.TabPageZoneBuilder.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageZoneBuilder.Size = New System.Drawing.Size(1000, 702)
        Me.TabPageZoneBuilder.TabIndex = 5
        Me.TabPageZoneBuilder.Text = "Zone Builder"
        '
        'groupBoxZmTools
        '
        Me.groupBoxZmTools.Controls.Add(Me.btnExportExtraInfo)
        Me.groupBoxZmTools.Controls.Add(Me.btnImportExtraInfo)
        Me.groupBoxZmTools.Controls.Add(Me.btnSaveZoneManager)
        Me.groupBoxZmTools.Controls.Add(Me.btnFactoryReset)
        Me.groupBoxZmTools.Location = New System.Drawing.Point(30, 425)
        Me.groupBoxZmTools.Name = "groupBoxZmTools"
        Me.groupBoxZmTools.Size = New System.Drawing.Size(384, 67)
        Me.groupBoxZmTools.TabIndex = 41
        Me.groupBoxZmTools.TabStop = False
        Me.groupBoxZmTools.Text = "Tools"
        '
        'btnExportExtraInfo
        '
        Me.btnExportExtraInfo.Location = New System.Drawing.Point(256, 20)
        Me.btnExportExtraInfo.Name = "btnExportExtraInfo"
        Me.btnExportExtraInfo.Size = New System.Drawing.Size(99, 40)
        Me.btnExportExtraInfo.TabIndex = 40
        Me.btnExportExtraInfo.Text = "Export Extra Info"
        Me.btnExportExtraInfo.UseVisualStyleBackColor = True
        '
        'btnImportExtraInfo
        '
        Me.btnImportExtraInfo.Location = New System.Drawing.Point(138, 20)
        Me.btnImportExtraInfo.Name = "btnImportExtraInfo"
        Me.btnImportExtraInfo.Size = New System.Drawing.Size(99, 40)
        Me.btnImportExtraInfo.TabIndex = 40
        Me.btnImportExtraInfo.Text = "Import Extra Info"
        Me.btnImportExtraInfo.UseVisualStyleBackColor = True
        '
        'btnSaveZoneManager
        '
        Me.btnSaveZoneManager.ForeColor = System.Drawing.Color.DarkRed
        Me.btnSaveZoneManager.Location = New System.Drawing.Point(20, 69)
        Me.btnSaveZoneManager.Name = "btnSaveZoneManager"
        Me.btnSaveZoneManager.Size = New System.Drawing.Size(99, 40)
        Me.btnSaveZoneManager.TabIndex = 39
        Me.btnSaveZoneManager.Text = "Save Current Parameters"
        Me.btnSaveZoneManager.UseVisualStyleBackColor = True
        Me.btnSaveZoneManager.Visible = False
        '
        'btnFactoryReset
        '
        Me.btnFactoryReset.ForeColor = System.Drawing.Color.DarkRed
        Me.btnFactoryReset.Location = New System.Drawing.Point(20, 20)
        Me.btnFactoryReset.Name = "btnFactoryReset"
        Me.btnFactoryReset.Size = New System.Drawing.Size(99, 40)
        Me.btnFactoryReset.TabIndex = 39
        Me.btnFactoryReset.Text = "Zone Manager Factory Reset"
        Me.btnFactoryReset.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgZonesBuilder)
        Me.GroupBox1.Controls.Add(Me.btnRemoveZones)
        Me.GroupBox1.Controls.Add(Me.btnAddZone)
        Me.GroupBox1.Controls.Add(Me.labelZonesCount)
        Me.GroupBox1.Location = New System.Drawing.Point(30, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 379)
        Me.GroupBox1.TabIndex = 40
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "System Zones"
        '
        'dgZonesBuilder
        '
        Me.dgZonesBuilder.AllowUserToAddRows = False
        Me.dgZonesBuilder.AllowUserToDeleteRows = False
        Me.dgZonesBuilder.AllowUserToResizeRows = False
        Me.dgZonesBuilder.BackgroundColor = System.Drawing.Color.Silver
        Me.dgZonesBuilder.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgZonesBuilder.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgZonesBuilder.ColumnHeadersHeight = 20
        Me.dgZonesBuilder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgZonesBuilder.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn14, Me.Column23, Me.DataGridViewTextBoxColumn27})
        Me.dgZonesBuilder.Location = New System.Drawing.Point(32, 34)
        Me.dgZonesBuilder.Name = "dgZonesBuilder"
        Me.dgZonesBuilder.ReadOnly = True
        Me.dgZonesBuilder.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgZonesBuilder.RowHeadersVisible = False
        Me.dgZonesBuilder.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgZonesBuilder.RowTemplate.Height = 20
        Me.dgZonesBuilder.RowTemplate.ReadOnly = True
        Me.dgZonesBuilder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgZonesBuilder.Size = New System.Drawing.Size(321, 300)
        Me.dgZonesBuilder.StandardTab = True
        Me.dgZonesBuilder.TabIndex = 34
        '
        'DataGridViewTextBoxColumn14
        '
        DataGridViewCellStyle25.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn14.DefaultCellStyle = DataGridViewCellStyle25
        Me.DataGridViewTextBoxColumn14.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn14.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn14.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn14.Width = 40
        '
        'Column23
        '
        DataGridViewCellStyle26.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column23.DefaultCellStyle = DataGridViewCellStyle26
        Me.Column23.HeaderText = "Size"
        Me.Column23.MinimumWidth = 6
        Me.Column23.Name = "Column23"
        Me.Column23.ReadOnly = True
        Me.Column23.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column23.Width = 60
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn27.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn27.MaxInputLength = 64
        Me.DataGridViewTextBoxColumn27.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        Me.DataGridViewTextBoxColumn27.ReadOnly = True
        Me.DataGridViewTextBoxColumn27.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'btnRemoveZones
        '
        Me.btnRemoveZones.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveZones.ForeColor = System.Drawing.Color.Red
        Me.btnRemoveZones.Location = New System.Drawing.Point(305, 340)
        Me.btnRemoveZones.Name = "btnRemoveZones"
        Me.btnRemoveZones.Size = New System.Drawing.Size(48, 29)
        Me.btnRemoveZones.TabIndex = 36
        Me.btnRemoveZones.Text = "-"
        Me.btnRemoveZones.UseVisualStyleBackColor = True
        '
        'btnAddZone
        '
        Me.btnAddZone.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddZone.ForeColor = System.Drawing.Color.Blue
        Me.btnAddZone.Location = New System.Drawing.Point(251, 340)
        Me.btnAddZone.Name = "btnAddZone"
        Me.btnAddZone.Size = New System.Drawing.Size(48, 29)
        Me.btnAddZone.TabIndex = 35
        Me.btnAddZone.Text = "+"
        Me.btnAddZone.UseVisualStyleBackColor = True
        '
        'labelZonesCount
        '
        Me.labelZonesCount.AutoSize = True
        Me.labelZonesCount.ForeColor = System.Drawing.Color.DarkBlue
        Me.labelZonesCount.Location = New System.Drawing.Point(254, 16)
        Me.labelZonesCount.Name = "labelZonesCount"
        Me.labelZonesCount.Size = New System.Drawing.Size(94, 15)
        Me.labelZonesCount.TabIndex = 37
        Me.labelZonesCount.Text = "Zones count = 0"
        '
        'GroupOutputAssignation
        '
        Me.GroupOutputAssignation.Controls.Add(Me.btnUndoChanges)
        Me.GroupOutputAssignation.Controls.Add(Me.btnConfirmAssignation)
        Me.GroupOutputAssignation.Controls.Add(Me.ListAssignedOutputs)
        Me.GroupOutputAssignation.Controls.Add(Me.Label18)
        Me.GroupOutputAssignation.Controls.Add(Me.labelOutputsCount)
        Me.GroupOutputAssignation.Controls.Add(Me.Label17)
        Me.GroupOutputAssignation.Controls.Add(Me.dgOutputsBuilder)
        Me.GroupOutputAssignation.Location = New System.Drawing.Point(436, 40)
        Me.GroupOutputAssignation.Name = "GroupOutputAssignation"
        Me.GroupOutputAssignation.Size = New System.Drawing.Size(524, 452)
        Me.GroupOutputAssignation.TabIndex = 38
        Me.GroupOutputAssignation.TabStop = False
        Me.GroupOutputAssignation.Text = "Output Channels Assignation"
        '
        'btnUndoChanges
        '
        Me.btnUndoChanges.ForeColor = System.Drawing.Color.Black
        Me.btnUndoChanges.Location = New System.Drawing.Point(210, 364)
        Me.btnUndoChanges.Name = "btnUndoChanges"
        Me.btnUndoChanges.Size = New System.Drawing.Size(132, 24)
        Me.btnUndoChanges.TabIndex = 39
        Me.btnUndoChanges.Text = "Undo Changes"
        Me.btnUndoChanges.UseVisualStyleBackColor = True
        '
        'btnConfirmAssignation
        '
        Me.btnConfirmAssignation.ForeColor = System.Drawing.Color.Black
        Me.btnConfirmAssignation.Location = New System.Drawing.Point(357, 364)
        Me.btnConfirmAssignation.Name = "btnConfirmAssignation"
        Me.btnConfirmAssignation.Size = New System.Drawing.Size(132, 24)
        Me.btnConfirmAssignation.TabIndex = 39
        Me.btnConfirmAssignation.Text = "Confirm Changes"
        Me.btnConfirmAssignation.UseVisualStyleBackColor = True
        '
        'ListAssignedOutputs
        '
        Me.ListAssignedOutputs.BackColor = System.Drawing.Color.White
        Me.ListAssignedOutputs.Enabled = False
        Me.ListAssignedOutputs.ForeColor = System.Drawing.Color.Black
        Me.ListAssignedOutputs.FormattingEnabled = True
        Me.ListAssignedOutputs.ItemHeight = 15
        Me.ListAssignedOutputs.Items.AddRange(New Object() {""})
        Me.ListAssignedOutputs.Location = New System.Drawing.Point(39, 69)
        Me.ListAssignedOutputs.Name = "ListAssignedOutputs"
        Me.ListAssignedOutputs.Size = New System.Drawing.Size(99, 274)
        Me.ListAssignedOutputs.TabIndex = 38
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(36, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(114, 32)
        Me.Label18.TabIndex = 37
        Me.Label18.Text = "Output channels for selected Zone"
        '
        'labelOutputsCount
        '
        Me.labelOutputsCount.AutoSize = True
        Me.labelOutputsCount.ForeColor = System.Drawing.Color.DarkBlue
        Me.labelOutputsCount.Location = New System.Drawing.Point(388, 33)
        Me.labelOutputsCount.Name = "labelOutputsCount"
        Me.labelOutputsCount.Size = New System.Drawing.Size(102, 15)
        Me.labelOutputsCount.TabIndex = 37
        Me.labelOutputsCount.Text = "Outputs count = 0"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(201, 32)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(118, 15)
        Me.Label17.TabIndex = 37
        Me.Label17.Text = "Edit output channels"
        '
        'dgOutputsBuilder
        '
        Me.dgOutputsBuilder.AllowUserToAddRows = False
        Me.dgOutputsBuilder.AllowUserToDeleteRows = False
        Me.dgOutputsBuilder.AllowUserToResizeRows = False
        Me.dgOutputsBuilder.BackgroundColor = System.Drawing.Color.Silver
        Me.dgOutputsBuilder.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgOutputsBuilder.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgOutputsBuilder.ColumnHeadersHeight = 20
        Me.dgOutputsBuilder.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgOutputsBuilder.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column20, Me.DataGridViewTextBoxColumn21, Me.DataGridViewTextBoxColumn22})
        Me.dgOutputsBuilder.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgOutputsBuilder.Location = New System.Drawing.Point(201, 52)
        Me.dgOutputsBuilder.Name = "dgOutputsBuilder"
        Me.dgOutputsBuilder.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgOutputsBuilder.RowHeadersVisible = False
        Me.dgOutputsBuilder.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgOutputsBuilder.RowTemplate.Height = 20
        Me.dgOutputsBuilder.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgOutputsBuilder.Size = New System.Drawing.Size(292, 311)
        Me.dgOutputsBuilder.StandardTab = True
        Me.dgOutputsBuilder.TabIndex = 34
        '
        'Column20
        '
        Me.Column20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column20.HeaderText = "Assigned"
        Me.Column20.MinimumWidth = 6
        Me.Column20.Name = "Column20"
        Me.Column20.Width = 70
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.HeaderText = "ID"
        Me.DataGridViewTextBoxColumn21.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn21.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        Me.DataGridViewTextBoxColumn21.ReadOnly = True
        Me.DataGridViewTextBoxColumn21.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn21.Width = 40
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn22.HeaderText = "Name"
        Me.DataGridViewTextBoxColumn22.MaxInputLength = 128
        Me.DataGridViewTextBoxColumn22.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        Me.DataGridViewTextBoxColumn22.ReadOnly = True
        Me.DataGridViewTextBoxColumn22.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.ImageScalingSize = New System.Drawing.Size(18, 18)
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SelectAllToolStripMenuItem, Me.SelectNoneToolStripMenuItem, Me.ToolStripSeparator1, Me.SelectToolStripMenuItem, Me.DeselectToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(153, 98)
        '
        'SelectAllToolStripMenuItem
        '
        Me.SelectAllToolStripMenuItem.Name = "SelectAllToolStripMenuItem"
        Me.SelectAllToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SelectAllToolStripMenuItem.Text = "Select All"
        '
        'SelectNoneToolStripMenuItem
        '
        Me.SelectNoneToolStripMenuItem.Name = "SelectNoneToolStripMenuItem"
        Me.SelectNoneToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SelectNoneToolStripMenuItem.Text = "Clear Selection"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(149, 6)
        '
        'SelectToolStripMenuItem
        '
        Me.SelectToolStripMenuItem.Name = "SelectToolStripMenuItem"
        Me.SelectToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.SelectToolStripMenuItem.Text = "Mark"
        '
        'DeselectToolStripMenuItem
        '
        Me.DeselectToolStripMenuItem.Name = "DeselectToolStripMenuItem"
        Me.DeselectToolStripMenuItem.Size = New System.Drawing.Size(152, 22)
        Me.DeselectToolStripMenuItem.Text = "Un-mark"
        '
        'TabPageCobranet
        '
        Me.TabPageCobranet.BackColor = System.Drawing.Color.Silver
        Me.TabPageCobranet.Controls.Add(Me.GroupBoxRx)
        Me.TabPageCobranet.Controls.Add(Me.GroupBoxTx)
        Me.TabPageCobranet.Location = New System.Drawing.Point(4, 31)
        Me.TabPageCobranet.Name = "TabPageCobranet"
        Me.TabPageCobranet.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageCobranet.Size = New System.Drawing.Size(1000, 702)
        Me.TabPageCobranet.TabIndex = 4
        Me.TabPageCobranet.Text = "AES67 Streams"
        '
        'GroupBoxRx
        '
        Me.GroupBoxRx.Controls.Add(Me.labelCnSourcesCount)
        Me.GroupBoxRx.Controls.Add(Me.dgCobranetSources)
        Me.GroupBoxRx.Controls.Add(Me.btnClearCobranetSource)
        Me.GroupBoxRx.Controls.Add(Me.btnAddCobranetSource)
        Me.GroupBoxRx.ForeColor = System.Drawing.Color.Black
        Me.GroupBoxRx.Location = New System.Drawing.Point(28, 160)
        Me.GroupBoxRx.Name = "GroupBoxRx"
        Me.GroupBoxRx.Padding = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.GroupBoxRx.Size = New System.Drawing.Size(917, 498)
        Me.GroupBoxRx.TabIndex = 0
        Me.GroupBoxRx.TabStop = False
        Me.GroupBoxRx.Text = "AES67 Streams Reception (Rx)"
        '
        'labelCnSourcesCount
        '
        Me.labelCnSourcesCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelCnSourcesCount.ForeColor = System.Drawing.Color.Black
        Me.labelCnSourcesCount.Location = New System.Drawing.Point(398, 474)
        Me.labelCnSourcesCount.Name = "labelCnSourcesCount"
        Me.labelCnSourcesCount.Size = New System.Drawing.Size(121, 18)
        Me.labelCnSourcesCount.TabIndex = 33
        Me.labelCnSourcesCount.Text = "Count = 0"
        Me.labelCnSourcesCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dgCobranetSources
        '
        Me.dgCobranetSources.AllowUserToAddRows = False
        Me.dgCobranetSources.AllowUserToDeleteRows = False
        Me.dgCobranetSources.AllowUserToResizeRows = False
        Me.dgCobranetSources.BackgroundColor = System.Drawing.Color.Silver
        Me.dgCobranetSources.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dgCobranetSources.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgCobranetSources.ColumnHeadersHeight = 26
        Me.dgCobranetSources.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgCobranetSources.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colLocalId, Me.colBundle, Me.colChannel, Me.colPreLink, Me.colName, Me.colDetails})
        Me.dgCobranetSources.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgCobranetSources.Location = New System.Drawing.Point(3, 24)
        Me.dgCobranetSources.MultiSelect = False
        Me.dgCobranetSources.Name = "dgCobranetSources"
        Me.dgCobranetSources.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgCobranetSources.RowHeadersVisible = False
        Me.dgCobranetSources.RowHeadersWidth = 47
        Me.dgCobranetSources.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgCobranetSources.Size = New System.Drawing.Size(911, 440)
        Me.dgCobranetSources.TabIndex = 32
        '
        'colLocalId
        '
        Me.colLocalId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle27.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLocalId.DefaultCellStyle = DataGridViewCellStyle27
        Me.colLocalId.HeaderText = "Local Src ID"
        Me.colLocalId.MaxInputLength = 10
        Me.colLocalId.MinimumWidth = 6
        Me.colLocalId.Name = "colLocalId"
        Me.colLocalId.ReadOnly = True
        Me.colLocalId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLocalId.Width = 94
        '
        'colBundle
        '
        DataGridViewCellStyle28.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colBundle.DefaultCellStyle = DataGridViewCellStyle28
        Me.colBundle.HeaderText = "MELDAREL Stream ID"
        Me.colBundle.MaxInputLength = 16
        Me.colBundle.MinimumWidth = 6
        Me.colBundle.Name = "colBundle"
        Me.colBundle.ReadOnly = True
        Me.colBundle.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colBundle.Width = 94
        '
        'colChannel
        '
        DataGridViewCellStyle29.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colChannel.DefaultCellStyle = DataGridViewCellStyle29
        Me.colChannel.HeaderText = "Channel"
        Me.colChannel.MaxInputLength = 32
        Me.colChannel.MinimumWidth = 6
        Me.colChannel.Name = "colChannel"
        Me.colChannel.ReadOnly = True
        Me.colChannel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colChannel.Width = 70
        '
        'colPreLink
        '
        Me.colPreLink.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colPreLink.HeaderText = "Pre-Linked"
        Me.colPreLink.MinimumWidth = 6
        Me.colPreLink.Name = "colPreLink"
        Me.colPreLink.Width = 70
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colName.HeaderText = "Name"
        Me.colName.MaxInputLength = 100
        Me.colName.MinimumWidth = 6
        Me.colName.Name = "colName"
        Me.colName.ReadOnly = True
        Me.colName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDetails
        '
        DataGridViewCellStyle30.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle30.ForeColor = System.Drawing.Color.DimGray
        Me.colDetails.DefaultCellStyle = DataGridViewCellStyle30
        Me.colDetails.HeaderText = "Details"
        Me.colDetails.MinimumWidth = 6
        Me.colDetails.Name = "colDetails"
        Me.colDetails.ReadOnly = True
        Me.colDetails.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDetails.Width = 360
        '
        'btnClearCobranetSource
        '
        Me.btnClearCobranetSource.Enabled = False
        Me.btnClearCobranetSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnClearCobranetSource.ForeColor = System.Drawing.Color.Red
        Me.btnClearCobranetSource.Location = New System.Drawing.Point(6, 470)
        Me.btnClearCobranetSource.Name = "btnClearCobranetSource"
        Me.btnClearCobranetSource.Size = New System.Drawing.Size(119, 22)
        Me.btnClearCobranetSource.TabIndex = 17
        Me.btnClearCobranetSource.Text = "Remove selected"
        Me.btnClearCobranetSource.UseVisualStyleBackColor = True
        '
        'btnAddCobranetSource
        '
        Me.btnAddCobranetSource.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnAddCobranetSource.ForeColor = System.Drawing.Color.Green
        Me.btnAddCobranetSource.Location = New System.Drawing.Point(792, 470)
        Me.btnAddCobranetSource.Name = "btnAddCobranetSource"
        Me.btnAddCobranetSource.Size = New System.Drawing.Size(119, 22)
        Me.btnAddCobranetSource.TabIndex = 4
        Me.btnAddCobranetSource.Text = "ADD"
        Me.btnAddCobranetSource.UseVisualStyleBackColor = True
        '
        'GroupBoxTx
        '
        Me.GroupBoxTx.Controls.Add(Me.comboBroadcastEnable)
        Me.GroupBoxTx.Controls.Add(Me.Label13)
        Me.GroupBoxTx.Controls.Add(Me.checkBroadcastSrc8)
        Me.GroupBoxTx.Controls.Add(Me.checkBroadcastSrc7)
        Me.GroupBoxTx.Controls.Add(Me.checkBroadcastSrc6)
        Me.GroupBoxTx.Controls.Add(Me.checkBroadcastSrc5)
        Me.GroupBoxTx.Controls.Add(Me.checkBroadcastSrc4)
        Me.GroupBoxTx.Controls.Add(Me.checkBroadcastSrc3)
        Me.GroupBoxTx.Controls.Add(Me.checkBroadcastSrc2)
        Me.GroupBoxTx.Controls.Add(Me.checkSapAnnounce)
        Me.GroupBoxTx.Controls.Add(Me.checkAudioEncrypt)
        Me.GroupBoxTx.Controls.Add(Me.checkPrivateMode)
        Me.GroupBoxTx.Controls.Add(Me.checkBroadcastSrc1)
        Me.GroupBoxTx.Controls.Add(Me.Label14)
        Me.GroupBoxTx.Controls.Add(Me.labelTxIpAddrTitle)
        Me.GroupBoxTx.Controls.Add(Me.LabelTxStream)
        Me.GroupBoxTx.Controls.Add(Me.numTxCobranetBundle)
        Me.GroupBoxTx.Controls.Add(Me.labelTxIpAddr)
        Me.GroupBoxTx.ForeColor = System.Drawing.Color.Black
        Me.GroupBoxTx.Location = New System.Drawing.Point(28, 17)
        Me.GroupBoxTx.Name = "GroupBoxTx"
        Me.GroupBoxTx.Size = New System.Drawing.Size(917, 137)
        Me.GroupBoxTx.TabIndex = 1
        Me.GroupBoxTx.TabStop = False
        Me.GroupBoxTx.Text = "AES67 Stream Transmission (Tx)"
        '
        'comboBroadcastEnable
        '
        Me.comboBroadcastEnable.FormattingEnabled = True
        Me.comboBroadcastEnable.Items.AddRange(New Object() {"Disabled", "Enabled Dynamic", "Enabled Always"})
        Me.comboBroadcastEnable.Location = New System.Drawing.Point(220, 26)
        Me.comboBroadcastEnable.Name = "comboBroadcastEnable"
        Me.comboBroadcastEnable.Size = New System.Drawing.Size(121, 23)
        Me.comboBroadcastEnable.TabIndex = 0
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(89, 107)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(139, 15)
        Me.Label13.TabIndex = 22
        Me.Label13.Text = "Tx Sources Selection =>"
        '
        'checkBroadcastSrc8
        '
        Me.checkBroadcastSrc8.AutoSize = True
        Me.checkBroadcastSrc8.Checked = True
        Me.checkBroadcastSrc8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBroadcastSrc8.ForeColor = System.Drawing.Color.Black
        Me.checkBroadcastSrc8.Location = New System.Drawing.Point(613, 107)
        Me.checkBroadcastSrc8.Name = "checkBroadcastSrc8"
        Me.checkBroadcastSrc8.Size = New System.Drawing.Size(51, 19)
        Me.checkBroadcastSrc8.TabIndex = 10
        Me.checkBroadcastSrc8.Text = "Src8"
        Me.checkBroadcastSrc8.UseVisualStyleBackColor = True
        '
        'checkBroadcastSrc7
        '
        Me.checkBroadcastSrc7.AutoSize = True
        Me.checkBroadcastSrc7.Checked = True
        Me.checkBroadcastSrc7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBroadcastSrc7.ForeColor = System.Drawing.Color.Black
        Me.checkBroadcastSrc7.Location = New System.Drawing.Point(561, 107)
        Me.checkBroadcastSrc7.Name = "checkBroadcastSrc7"
        Me.checkBroadcastSrc7.Size = New System.Drawing.Size(51, 19)
        Me.checkBroadcastSrc7.TabIndex = 9
        Me.checkBroadcastSrc7.Text = "Src7"
        Me.checkBroadcastSrc7.UseVisualStyleBackColor = True
        '
        'checkBroadcastSrc6
        '
        Me.checkBroadcastSrc6.AutoSize = True
        Me.checkBroadcastSrc6.Checked = True
        Me.checkBroadcastSrc6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBroadcastSrc6.ForeColor = System.Drawing.Color.Black
        Me.checkBroadcastSrc6.Location = New System.Drawing.Point(509, 107)
        Me.checkBroadcastSrc6.Name = "checkBroadcastSrc6"
        Me.checkBroadcastSrc6.Size = New System.Drawing.Size(51, 19)
        Me.checkBroadcastSrc6.TabIndex = 8
        Me.checkBroadcastSrc6.Text = "Src6"
        Me.checkBroadcastSrc6.UseVisualStyleBackColor = True
        '
        'checkBroadcastSrc5
        '
        Me.checkBroadcastSrc5.AutoSize = True
        Me.checkBroadcastSrc5.Checked = True
        Me.checkBroadcastSrc5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBroadcastSrc5.ForeColor = System.Drawing.Color.Black
        Me.checkBroadcastSrc5.Location = New System.Drawing.Point(457, 107)
        Me.checkBroadcastSrc5.Name = "checkBroadcastSrc5"
        Me.checkBroadcastSrc5.Size = New System.Drawing.Size(51, 19)
        Me.checkBroadcastSrc5.TabIndex = 7
        Me.checkBroadcastSrc5.Text = "Src5"
        Me.checkBroadcastSrc5.UseVisualStyleBackColor = True
        '
        'checkBroadcastSrc4
        '
        Me.checkBroadcastSrc4.AutoSize = True
        Me.checkBroadcastSrc4.Checked = True
        Me.checkBroadcastSrc4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBroadcastSrc4.ForeColor = System.Drawing.Color.Black
        Me.checkBroadcastSrc4.Location = New System.Drawing.Point(409, 107)
        Me.checkBroadcastSrc4.Name = "checkBroadcastSrc4"
        Me.checkBroadcastSrc4.Size = New System.Drawing.Size(51, 19)
        Me.checkBroadcastSrc4.TabIndex = 6
        Me.checkBroadcastSrc4.Text = "Src4"
        Me.checkBroadcastSrc4.UseVisualStyleBackColor = True
        '
        'checkBroadcastSrc3
        '
        Me.checkBroadcastSrc3.AutoSize = True
        Me.checkBroadcastSrc3.Checked = True
        Me.checkBroadcastSrc3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBroadcastSrc3.ForeColor = System.Drawing.Color.Black
        Me.checkBroadcastSrc3.Location = New System.Drawing.Point(357, 107)
        Me.checkBroadcastSrc3.Name = "checkBroadcastSrc3"
        Me.checkBroadcastSrc3.Size = New System.Drawing.Size(51, 19)
        Me.checkBroadcastSrc3.TabIndex = 5
        Me.checkBroadcastSrc3.Text = "Src3"
        Me.checkBroadcastSrc3.UseVisualStyleBackColor = True
        '
        'checkBroadcastSrc2
        '
        Me.checkBroadcastSrc2.AutoSize = True
        Me.checkBroadcastSrc2.Checked = True
        Me.checkBroadcastSrc2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBroadcastSrc2.ForeColor = System.Drawing.Color.Black
        Me.checkBroadcastSrc2.Location = New System.Drawing.Point(305, 107)
        Me.checkBroadcastSrc2.Name = "checkBroadcastSrc2"
        Me.checkBroadcastSrc2.Size = New System.Drawing.Size(51, 19)
        Me.checkBroadcastSrc2.TabIndex = 4
        Me.checkBroadcastSrc2.Text = "Src2"
        Me.checkBroadcastSrc2.UseVisualStyleBackColor = True
        '
        'checkSapAnnounce
        '
        Me.checkSapAnnounce.AutoSize = True
        Me.checkSapAnnounce.ForeColor = System.Drawing.Color.Black
        Me.checkSapAnnounce.Location = New System.Drawing.Point(386, 61)
        Me.checkSapAnnounce.Name = "checkSapAnnounce"
        Me.checkSapAnnounce.Size = New System.Drawing.Size(217, 19)
        Me.checkSapAnnounce.TabIndex = 2
        Me.checkSapAnnounce.Text = "Enable AES67 SAP Announcement"
        Me.checkSapAnnounce.UseVisualStyleBackColor = True
        '
        'checkAudioEncrypt
        '
        Me.checkAudioEncrypt.AutoSize = True
        Me.checkAudioEncrypt.ForeColor = System.Drawing.Color.Black
        Me.checkAudioEncrypt.Location = New System.Drawing.Point(386, 42)
        Me.checkAudioEncrypt.Name = "checkAudioEncrypt"
        Me.checkAudioEncrypt.Size = New System.Drawing.Size(185, 19)
        Me.checkAudioEncrypt.TabIndex = 2
        Me.checkAudioEncrypt.Text = "Enable MELDAREL Audio Encryption"
        Me.checkAudioEncrypt.UseVisualStyleBackColor = True
        '
        'checkPrivateMode
        '
        Me.checkPrivateMode.AutoSize = True
        Me.checkPrivateMode.ForeColor = System.Drawing.Color.Black
        Me.checkPrivateMode.Location = New System.Drawing.Point(386, 23)
        Me.checkPrivateMode.Name = "checkPrivateMode"
        Me.checkPrivateMode.Size = New System.Drawing.Size(114, 19)
        Me.checkPrivateMode.TabIndex = 2
        Me.checkPrivateMode.Text = "Tx Private Mode"
        Me.checkPrivateMode.UseVisualStyleBackColor = True
        '
        'checkBroadcastSrc1
        '
        Me.checkBroadcastSrc1.AutoSize = True
        Me.checkBroadcastSrc1.Checked = True
        Me.checkBroadcastSrc1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkBroadcastSrc1.ForeColor = System.Drawing.Color.Black
        Me.checkBroadcastSrc1.Location = New System.Drawing.Point(253, 107)
        Me.checkBroadcastSrc1.Name = "checkBroadcastSrc1"
        Me.checkBroadcastSrc1.Size = New System.Drawing.Size(51, 19)
        Me.checkBroadcastSrc1.TabIndex = 3
        Me.checkBroadcastSrc1.Text = "Src1"
        Me.checkBroadcastSrc1.UseVisualStyleBackColor = True
        '
        'Label14
        '
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(120, 30)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(95, 15)
        Me.Label14.TabIndex = 6
        Me.Label14.Text = "Tx Mode:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelTxIpAddrTitle
        '
        Me.labelTxIpAddrTitle.ForeColor = System.Drawing.Color.Black
        Me.labelTxIpAddrTitle.Location = New System.Drawing.Point(120, 84)
        Me.labelTxIpAddrTitle.Name = "labelTxIpAddrTitle"
        Me.labelTxIpAddrTitle.Size = New System.Drawing.Size(95, 15)
        Me.labelTxIpAddrTitle.TabIndex = 15
        Me.labelTxIpAddrTitle.Text = "Stream IP addr:"
        Me.labelTxIpAddrTitle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelTxStream
        '
        Me.LabelTxStream.ForeColor = System.Drawing.Color.Black
        Me.LabelTxStream.Location = New System.Drawing.Point(120, 58)
        Me.LabelTxStream.Name = "LabelTxStream"
        Me.LabelTxStream.Size = New System.Drawing.Size(95, 15)
        Me.LabelTxStream.TabIndex = 15
        Me.LabelTxStream.Text = "Tx Stream ID:"
        Me.LabelTxStream.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'numTxCobranetBundle
        '
        Me.numTxCobranetBundle.Location = New System.Drawing.Point(220, 56)
        Me.numTxCobranetBundle.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numTxCobranetBundle.Name = "numTxCobranetBundle"
        Me.numTxCobranetBundle.Size = New System.Drawing.Size(121, 21)
        Me.numTxCobranetBundle.TabIndex = 1
        Me.numTxCobranetBundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTxCobranetBundle.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'labelTxIpAddr
        '
        Me.labelTxIpAddr.ForeColor = System.Drawing.Color.Black
        Me.labelTxIpAddr.Location = New System.Drawing.Point(221, 84)
        Me.labelTxIpAddr.Name = "labelTxIpAddr"
        Me.labelTxIpAddr.Size = New System.Drawing.Size(100, 15)
        Me.labelTxIpAddr.TabIndex = 23
        Me.labelTxIpAddr.Text = "239.1.1.100"
        Me.labelTxIpAddr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'formZoneManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1008, 737)
        Me.Controls.Add(Me.TabControlMain)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1024, 678)
        Me.Name = "formZoneManager"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zone Manager"
        Me.TabControlMain.ResumeLayout(False)
        Me.TabPageSources.ResumeLayout(False)
        Me.SplitContainerSources.Panel1.ResumeLayout(False)
        Me.SplitContainerSources.Panel1.PerformLayout()
        Me.SplitContainerSources.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerSources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerSources.ResumeLayout(False)
        Me.PanelHiddenStats.ResumeLayout(False)
        Me.PanelHiddenStats.PerformLayout()
        CType(Me.dgSources, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgHiddenSources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOutputs.ResumeLayout(False)
        Me.SplitContainerOutputs.Panel1.ResumeLayout(False)
        Me.SplitContainerOutputs.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerOutputs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerOutputs.ResumeLayout(False)
        Me.PanelCommonControls.ResumeLayout(False)
        CType(Me.dgOutputs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageZones.ResumeLayout(False)
        Me.SplitContainerZones.Panel1.ResumeLayout(False)
        Me.SplitContainerZones.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerZones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerZones.ResumeLayout(False)
        CType(Me.dgZones, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageGroups.ResumeLayout(False)
        Me.SplitContainerGroupsTop.Panel1.ResumeLayout(False)
        Me.SplitContainerGroupsTop.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerGroupsTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerGroupsTop.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.SplitContainerGroupsDown.Panel1.ResumeLayout(False)
        Me.SplitContainerGroupsDown.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerGroupsDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerGroupsDown.ResumeLayout(False)
        CType(Me.dgGroups, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelEditGroupMode.ResumeLayout(False)
        Me.PanelEditGroupMode.PerformLayout()
        Me.TabPageZoneBuilder.ResumeLayout(False)
        Me.groupBoxZmTools.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.dgZonesBuilder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupOutputAssignation.ResumeLayout(False)
        Me.GroupOutputAssignation.PerformLayout()
        CType(Me.dgOutputsBuilder, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPageCobranet.ResumeLayout(False)
        Me.GroupBoxRx.ResumeLayout(False)
        CType(Me.dgCobranetSources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxTx.ResumeLayout(False)
        Me.GroupBoxTx.PerformLayout()
        CType(Me.numTxCobranetBundle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class

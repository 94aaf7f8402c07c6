<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formZoneManagerEx
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formZoneManagerEx))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.SplitContainerTop = New System.Windows.Forms.SplitContainer()
        Me.TabControlMain = New System.Windows.Forms.TabControl()
        Me.TabPageSysView = New System.Windows.Forms.TabPage()
        Me.SplitContainerSystem = New System.Windows.Forms.SplitContainer()
        Me.numPrioInVolume = New System.Windows.Forms.NumericUpDown()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelSourceInfo = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LabelZoneInfo = New System.Windows.Forms.Label()
        Me.dgOutputConfig = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn12 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn13 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgZoneInfo = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colZoneDisarmed = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgSourceInfo = New System.Windows.Forms.DataGridView()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colBundle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPageOutputs = New System.Windows.Forms.TabPage()
        Me.SplitContainerOutputsDetail = New System.Windows.Forms.SplitContainer()
        Me.dgPrioConfig = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn11 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn15 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn16 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgBackupConfig = New System.Windows.Forms.DataGridView()
        Me.colIsBackup = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colBackupChannel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn2 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn14 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.dgOutputErrors = New System.Windows.Forms.DataGridView()
        Me.DataGridViewCheckBoxColumn5 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn7 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn6 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn8 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn9 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewCheckBoxColumn10 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelStatusFlags = New System.Windows.Forms.Label()
        Me.dgOutputStatus = New System.Windows.Forms.DataGridView()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewCheckBoxColumn4 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.groupSourcesTx = New System.Windows.Forms.GroupBox()
        Me.labelStreamIP = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.labelTxBundle = New System.Windows.Forms.Label()
        Me.chkLiveSrcTxSap = New System.Windows.Forms.CheckBox()
        Me.chkLiveSrcTxEncrypt = New System.Windows.Forms.CheckBox()
        Me.chkLiveSrcTxPrivate = New System.Windows.Forms.CheckBox()
        Me.numLiveSrcTxBundle = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.dgLiveSources = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLiveSourcePrio = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colLiveSourceOverrideVol = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colLiveSourceVol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLiveSrcTxDisabled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        CType(Me.SplitContainerTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerTop.Panel1.SuspendLayout()
        Me.SplitContainerTop.Panel2.SuspendLayout()
        Me.SplitContainerTop.SuspendLayout()
        Me.TabControlMain.SuspendLayout()
        Me.TabPageSysView.SuspendLayout()
        CType(Me.SplitContainerSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerSystem.Panel1.SuspendLayout()
        Me.SplitContainerSystem.Panel2.SuspendLayout()
        Me.SplitContainerSystem.SuspendLayout()
        CType(Me.numPrioInVolume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgOutputConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgZoneInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgSourceInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageOutputs.SuspendLayout()
        CType(Me.SplitContainerOutputsDetail, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerOutputsDetail.Panel2.SuspendLayout()
        Me.SplitContainerOutputsDetail.SuspendLayout()
        CType(Me.dgPrioConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgBackupConfig, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgOutputErrors, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgOutputStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage1.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.groupSourcesTx.SuspendLayout()
        CType(Me.numLiveSrcTxBundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgLiveSources, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(951, 17)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 30
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'SplitContainerTop
        '
        Me.SplitContainerTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerTop.IsSplitterFixed = True
        Me.SplitContainerTop.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerTop.Name = "SplitContainerTop"
        Me.SplitContainerTop.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerTop.Panel1
        '
        Me.SplitContainerTop.Panel1.Controls.Add(Me.TabControlMain)
        '
        'SplitContainerTop.Panel2
        '
        Me.SplitContainerTop.Panel2.Controls.Add(Me.btnBack)
        Me.SplitContainerTop.Size = New System.Drawing.Size(1062, 447)
        Me.SplitContainerTop.SplitterDistance = 383
        Me.SplitContainerTop.TabIndex = 33
        '
        'TabControlMain
        '
        Me.TabControlMain.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControlMain.Controls.Add(Me.TabPageSysView)
        Me.TabControlMain.Controls.Add(Me.TabPageOutputs)
        Me.TabControlMain.Controls.Add(Me.TabPage1)
        Me.TabControlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControlMain.ItemSize = New System.Drawing.Size(150, 27)
        Me.TabControlMain.Location = New System.Drawing.Point(0, 0)
        Me.TabControlMain.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControlMain.Multiline = True
        Me.TabControlMain.Name = "TabControlMain"
        Me.TabControlMain.Padding = New System.Drawing.Point(0, 0)
        Me.TabControlMain.SelectedIndex = 0
        Me.TabControlMain.Size = New System.Drawing.Size(1062, 383)
        Me.TabControlMain.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControlMain.TabIndex = 31
        '
        'TabPageSysView
        '
        Me.TabPageSysView.BackColor = System.Drawing.Color.Silver
        Me.TabPageSysView.Controls.Add(Me.SplitContainerSystem)
        Me.TabPageSysView.Location = New System.Drawing.Point(4, 31)
        Me.TabPageSysView.Name = "TabPageSysView"
        Me.TabPageSysView.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageSysView.Size = New System.Drawing.Size(1054, 348)
        Me.TabPageSysView.TabIndex = 0
        Me.TabPageSysView.Text = "System View"
        '
        'SplitContainerSystem
        '
        Me.SplitContainerSystem.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerSystem.IsSplitterFixed = True
        Me.SplitContainerSystem.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerSystem.Name = "SplitContainerSystem"
        Me.SplitContainerSystem.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerSystem.Panel1
        '
        Me.SplitContainerSystem.Panel1.Controls.Add(Me.numPrioInVolume)
        Me.SplitContainerSystem.Panel1.Controls.Add(Me.Label4)
        '
        'SplitContainerSystem.Panel2
        '
        Me.SplitContainerSystem.Panel2.Controls.Add(Me.LabelSourceInfo)
        Me.SplitContainerSystem.Panel2.Controls.Add(Me.Label3)
        Me.SplitContainerSystem.Panel2.Controls.Add(Me.LabelZoneInfo)
        Me.SplitContainerSystem.Panel2.Controls.Add(Me.dgOutputConfig)
        Me.SplitContainerSystem.Panel2.Controls.Add(Me.dgZoneInfo)
        Me.SplitContainerSystem.Panel2.Controls.Add(Me.dgSourceInfo)
        Me.SplitContainerSystem.Size = New System.Drawing.Size(1048, 342)
        Me.SplitContainerSystem.SplitterDistance = 58
        Me.SplitContainerSystem.TabIndex = 0
        '
        'numPrioInVolume
        '
        Me.numPrioInVolume.Location = New System.Drawing.Point(152, 21)
        Me.numPrioInVolume.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.numPrioInVolume.Minimum = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.numPrioInVolume.Name = "numPrioInVolume"
        Me.numPrioInVolume.Size = New System.Drawing.Size(66, 21)
        Me.numPrioInVolume.TabIndex = 1
        Me.numPrioInVolume.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 23)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 15)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Prio Input Volume [dB]"
        '
        'LabelSourceInfo
        '
        Me.LabelSourceInfo.AutoSize = True
        Me.LabelSourceInfo.Location = New System.Drawing.Point(640, 14)
        Me.LabelSourceInfo.Name = "LabelSourceInfo"
        Me.LabelSourceInfo.Size = New System.Drawing.Size(69, 15)
        Me.LabelSourceInfo.TabIndex = 34
        Me.LabelSourceInfo.Text = "Source Info"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(32, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(81, 15)
        Me.Label3.TabIndex = 34
        Me.Label3.Text = "Output Config"
        '
        'LabelZoneInfo
        '
        Me.LabelZoneInfo.AutoSize = True
        Me.LabelZoneInfo.Location = New System.Drawing.Point(411, 14)
        Me.LabelZoneInfo.Name = "LabelZoneInfo"
        Me.LabelZoneInfo.Size = New System.Drawing.Size(58, 15)
        Me.LabelZoneInfo.TabIndex = 34
        Me.LabelZoneInfo.Text = "Zone Info"
        '
        'dgOutputConfig
        '
        Me.dgOutputConfig.AllowUserToAddRows = False
        Me.dgOutputConfig.AllowUserToDeleteRows = False
        Me.dgOutputConfig.AllowUserToResizeRows = False
        Me.dgOutputConfig.BackgroundColor = System.Drawing.Color.Silver
        Me.dgOutputConfig.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgOutputConfig.ColumnHeadersHeight = 26
        Me.dgOutputConfig.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgOutputConfig.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.Column2, Me.DataGridViewTextBoxColumn15, Me.DataGridViewCheckBoxColumn12, Me.DataGridViewCheckBoxColumn13, Me.Column1})
        Me.dgOutputConfig.Location = New System.Drawing.Point(26, 32)
        Me.dgOutputConfig.MultiSelect = False
        Me.dgOutputConfig.Name = "dgOutputConfig"
        Me.dgOutputConfig.ReadOnly = True
        Me.dgOutputConfig.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgOutputConfig.RowHeadersVisible = False
        Me.dgOutputConfig.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgOutputConfig.Size = New System.Drawing.Size(382, 215)
        Me.dgOutputConfig.TabIndex = 33
        '
        'DataGridViewTextBoxColumn13
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn13.DefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridViewTextBoxColumn13.HeaderText = "Local ID"
        Me.DataGridViewTextBoxColumn13.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn13.Width = 60
        '
        'Column2
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column2.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column2.HeaderText = "System ID"
        Me.Column2.MaxInputLength = 10
        Me.Column2.MinimumWidth = 6
        Me.Column2.Name = "Column2"
        Me.Column2.ReadOnly = True
        Me.Column2.Width = 80
        '
        'DataGridViewTextBoxColumn15
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn15.DefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridViewTextBoxColumn15.HeaderText = "Gain"
        Me.DataGridViewTextBoxColumn15.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn15.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        Me.DataGridViewTextBoxColumn15.ReadOnly = True
        Me.DataGridViewTextBoxColumn15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn15.Width = 60
        '
        'DataGridViewCheckBoxColumn12
        '
        Me.DataGridViewCheckBoxColumn12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn12.HeaderText = "Mute"
        Me.DataGridViewCheckBoxColumn12.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn12.Name = "DataGridViewCheckBoxColumn12"
        Me.DataGridViewCheckBoxColumn12.ReadOnly = True
        Me.DataGridViewCheckBoxColumn12.Width = 60
        '
        'DataGridViewCheckBoxColumn13
        '
        Me.DataGridViewCheckBoxColumn13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn13.HeaderText = "Loud"
        Me.DataGridViewCheckBoxColumn13.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn13.Name = "DataGridViewCheckBoxColumn13"
        Me.DataGridViewCheckBoxColumn13.ReadOnly = True
        Me.DataGridViewCheckBoxColumn13.Width = 60
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column1.HeaderText = "EQ"
        Me.Column1.MinimumWidth = 6
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'dgZoneInfo
        '
        Me.dgZoneInfo.AllowUserToAddRows = False
        Me.dgZoneInfo.AllowUserToDeleteRows = False
        Me.dgZoneInfo.AllowUserToResizeRows = False
        Me.dgZoneInfo.BackgroundColor = System.Drawing.Color.Silver
        Me.dgZoneInfo.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgZoneInfo.ColumnHeadersHeight = 26
        Me.dgZoneInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgZoneInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewCheckBoxColumn3, Me.colZoneDisarmed})
        Me.dgZoneInfo.Location = New System.Drawing.Point(411, 32)
        Me.dgZoneInfo.MultiSelect = False
        Me.dgZoneInfo.Name = "dgZoneInfo"
        Me.dgZoneInfo.ReadOnly = True
        Me.dgZoneInfo.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgZoneInfo.RowHeadersVisible = False
        Me.dgZoneInfo.RowHeadersWidth = 47
        Me.dgZoneInfo.Size = New System.Drawing.Size(226, 215)
        Me.dgZoneInfo.TabIndex = 31
        '
        'DataGridViewTextBoxColumn5
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridViewTextBoxColumn5.HeaderText = "Zone ID"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 10
        Me.DataGridViewTextBoxColumn5.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn5.Width = 60
        '
        'DataGridViewTextBoxColumn6
        '
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn6.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn6.HeaderText = "Gain"
        Me.DataGridViewTextBoxColumn6.MaxInputLength = 4
        Me.DataGridViewTextBoxColumn6.MinimumWidth = 50
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        Me.DataGridViewTextBoxColumn6.ReadOnly = True
        Me.DataGridViewTextBoxColumn6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn6.Width = 50
        '
        'DataGridViewCheckBoxColumn3
        '
        Me.DataGridViewCheckBoxColumn3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn3.HeaderText = "Mute"
        Me.DataGridViewCheckBoxColumn3.MinimumWidth = 50
        Me.DataGridViewCheckBoxColumn3.Name = "DataGridViewCheckBoxColumn3"
        Me.DataGridViewCheckBoxColumn3.ReadOnly = True
        Me.DataGridViewCheckBoxColumn3.Width = 50
        '
        'colZoneDisarmed
        '
        Me.colZoneDisarmed.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colZoneDisarmed.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colZoneDisarmed.HeaderText = "DIS"
        Me.colZoneDisarmed.MinimumWidth = 50
        Me.colZoneDisarmed.Name = "colZoneDisarmed"
        Me.colZoneDisarmed.ReadOnly = True
        '
        'dgSourceInfo
        '
        Me.dgSourceInfo.AllowUserToAddRows = False
        Me.dgSourceInfo.AllowUserToDeleteRows = False
        Me.dgSourceInfo.AllowUserToResizeRows = False
        Me.dgSourceInfo.BackgroundColor = System.Drawing.Color.Silver
        Me.dgSourceInfo.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgSourceInfo.ColumnHeadersHeight = 26
        Me.dgSourceInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgSourceInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column8, Me.Column9, Me.colBundle, Me.Column11, Me.Column5})
        Me.dgSourceInfo.Location = New System.Drawing.Point(640, 32)
        Me.dgSourceInfo.MultiSelect = False
        Me.dgSourceInfo.Name = "dgSourceInfo"
        Me.dgSourceInfo.ReadOnly = True
        Me.dgSourceInfo.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgSourceInfo.RowHeadersVisible = False
        Me.dgSourceInfo.RowHeadersWidth = 47
        Me.dgSourceInfo.Size = New System.Drawing.Size(388, 215)
        Me.dgSourceInfo.TabIndex = 31
        '
        'Column7
        '
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column7.DefaultCellStyle = DataGridViewCellStyle6
        Me.Column7.HeaderText = "Src ID"
        Me.Column7.MaxInputLength = 10
        Me.Column7.MinimumWidth = 6
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 65
        '
        'Column8
        '
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column8.DefaultCellStyle = DataGridViewCellStyle7
        Me.Column8.HeaderText = "Gain"
        Me.Column8.MaxInputLength = 4
        Me.Column8.MinimumWidth = 6
        Me.Column8.Name = "Column8"
        Me.Column8.ReadOnly = True
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 65
        '
        'Column9
        '
        Me.Column9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column9.HeaderText = "Mute"
        Me.Column9.MinimumWidth = 6
        Me.Column9.Name = "Column9"
        Me.Column9.ReadOnly = True
        Me.Column9.Width = 65
        '
        'colBundle
        '
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colBundle.DefaultCellStyle = DataGridViewCellStyle8
        Me.colBundle.HeaderText = "Bundle"
        Me.colBundle.MinimumWidth = 6
        Me.colBundle.Name = "colBundle"
        Me.colBundle.ReadOnly = True
        Me.colBundle.Width = 70
        '
        'Column11
        '
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column11.DefaultCellStyle = DataGridViewCellStyle9
        Me.Column11.HeaderText = "Channel"
        Me.Column11.MinimumWidth = 6
        Me.Column11.Name = "Column11"
        Me.Column11.ReadOnly = True
        Me.Column11.Width = 65
        '
        'Column5
        '
        Me.Column5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column5.DefaultCellStyle = DataGridViewCellStyle10
        Me.Column5.HeaderText = "SimeID"
        Me.Column5.MinimumWidth = 6
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        '
        'TabPageOutputs
        '
        Me.TabPageOutputs.BackColor = System.Drawing.Color.Silver
        Me.TabPageOutputs.Controls.Add(Me.SplitContainerOutputsDetail)
        Me.TabPageOutputs.Location = New System.Drawing.Point(4, 31)
        Me.TabPageOutputs.Name = "TabPageOutputs"
        Me.TabPageOutputs.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageOutputs.Size = New System.Drawing.Size(1054, 348)
        Me.TabPageOutputs.TabIndex = 1
        Me.TabPageOutputs.Text = "Outputs Detail"
        '
        'SplitContainerOutputsDetail
        '
        Me.SplitContainerOutputsDetail.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerOutputsDetail.IsSplitterFixed = True
        Me.SplitContainerOutputsDetail.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerOutputsDetail.Name = "SplitContainerOutputsDetail"
        Me.SplitContainerOutputsDetail.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerOutputsDetail.Panel2
        '
        Me.SplitContainerOutputsDetail.Panel2.Controls.Add(Me.dgPrioConfig)
        Me.SplitContainerOutputsDetail.Panel2.Controls.Add(Me.dgBackupConfig)
        Me.SplitContainerOutputsDetail.Panel2.Controls.Add(Me.dgOutputErrors)
        Me.SplitContainerOutputsDetail.Panel2.Controls.Add(Me.Label5)
        Me.SplitContainerOutputsDetail.Panel2.Controls.Add(Me.Label2)
        Me.SplitContainerOutputsDetail.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainerOutputsDetail.Panel2.Controls.Add(Me.LabelStatusFlags)
        Me.SplitContainerOutputsDetail.Panel2.Controls.Add(Me.dgOutputStatus)
        Me.SplitContainerOutputsDetail.Size = New System.Drawing.Size(1048, 342)
        Me.SplitContainerOutputsDetail.SplitterDistance = 26
        Me.SplitContainerOutputsDetail.TabIndex = 1
        '
        'dgPrioConfig
        '
        Me.dgPrioConfig.AllowUserToAddRows = False
        Me.dgPrioConfig.AllowUserToDeleteRows = False
        Me.dgPrioConfig.AllowUserToResizeRows = False
        Me.dgPrioConfig.BackgroundColor = System.Drawing.Color.Silver
        Me.dgPrioConfig.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgPrioConfig.ColumnHeadersHeight = 26
        Me.dgPrioConfig.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgPrioConfig.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewCheckBoxColumn11, Me.DataGridViewCheckBoxColumn15, Me.DataGridViewCheckBoxColumn16})
        Me.dgPrioConfig.Location = New System.Drawing.Point(749, 45)
        Me.dgPrioConfig.MultiSelect = False
        Me.dgPrioConfig.Name = "dgPrioConfig"
        Me.dgPrioConfig.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgPrioConfig.RowHeadersVisible = False
        Me.dgPrioConfig.RowHeadersWidth = 47
        Me.dgPrioConfig.Size = New System.Drawing.Size(266, 215)
        Me.dgPrioConfig.TabIndex = 40
        '
        'DataGridViewTextBoxColumn1
        '
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn1.DefaultCellStyle = DataGridViewCellStyle11
        Me.DataGridViewTextBoxColumn1.HeaderText = "Gain"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 32
        Me.DataGridViewTextBoxColumn1.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'DataGridViewCheckBoxColumn11
        '
        Me.DataGridViewCheckBoxColumn11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn11.HeaderText = "Over Mute"
        Me.DataGridViewCheckBoxColumn11.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn11.Name = "DataGridViewCheckBoxColumn11"
        Me.DataGridViewCheckBoxColumn11.ReadOnly = True
        Me.DataGridViewCheckBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn11.Width = 70
        '
        'DataGridViewCheckBoxColumn15
        '
        Me.DataGridViewCheckBoxColumn15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn15.HeaderText = "Vol Over"
        Me.DataGridViewCheckBoxColumn15.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn15.Name = "DataGridViewCheckBoxColumn15"
        Me.DataGridViewCheckBoxColumn15.ReadOnly = True
        Me.DataGridViewCheckBoxColumn15.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn15.Width = 70
        '
        'DataGridViewCheckBoxColumn16
        '
        Me.DataGridViewCheckBoxColumn16.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewCheckBoxColumn16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn16.HeaderText = "Vol Offset"
        Me.DataGridViewCheckBoxColumn16.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn16.Name = "DataGridViewCheckBoxColumn16"
        Me.DataGridViewCheckBoxColumn16.ReadOnly = True
        Me.DataGridViewCheckBoxColumn16.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'dgBackupConfig
        '
        Me.dgBackupConfig.AllowUserToAddRows = False
        Me.dgBackupConfig.AllowUserToDeleteRows = False
        Me.dgBackupConfig.AllowUserToResizeRows = False
        Me.dgBackupConfig.BackgroundColor = System.Drawing.Color.Silver
        Me.dgBackupConfig.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgBackupConfig.ColumnHeadersHeight = 26
        Me.dgBackupConfig.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgBackupConfig.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIsBackup, Me.colBackupChannel, Me.DataGridViewCheckBoxColumn2, Me.DataGridViewCheckBoxColumn14})
        Me.dgBackupConfig.Location = New System.Drawing.Point(516, 45)
        Me.dgBackupConfig.MultiSelect = False
        Me.dgBackupConfig.Name = "dgBackupConfig"
        Me.dgBackupConfig.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgBackupConfig.RowHeadersVisible = False
        Me.dgBackupConfig.RowHeadersWidth = 47
        Me.dgBackupConfig.Size = New System.Drawing.Size(230, 215)
        Me.dgBackupConfig.TabIndex = 40
        '
        'colIsBackup
        '
        Me.colIsBackup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colIsBackup.HeaderText = "Is Bkp"
        Me.colIsBackup.MinimumWidth = 6
        Me.colIsBackup.Name = "colIsBackup"
        Me.colIsBackup.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colIsBackup.Width = 55
        '
        'colBackupChannel
        '
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colBackupChannel.DefaultCellStyle = DataGridViewCellStyle12
        Me.colBackupChannel.HeaderText = "Bkp Ch"
        Me.colBackupChannel.MaxInputLength = 10
        Me.colBackupChannel.MinimumWidth = 6
        Me.colBackupChannel.Name = "colBackupChannel"
        Me.colBackupChannel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colBackupChannel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colBackupChannel.Width = 60
        '
        'DataGridViewCheckBoxColumn2
        '
        Me.DataGridViewCheckBoxColumn2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn2.HeaderText = "Bkp On"
        Me.DataGridViewCheckBoxColumn2.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn2.Name = "DataGridViewCheckBoxColumn2"
        Me.DataGridViewCheckBoxColumn2.ReadOnly = True
        Me.DataGridViewCheckBoxColumn2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn2.Width = 55
        '
        'DataGridViewCheckBoxColumn14
        '
        Me.DataGridViewCheckBoxColumn14.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewCheckBoxColumn14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn14.HeaderText = "Bkp Err"
        Me.DataGridViewCheckBoxColumn14.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn14.Name = "DataGridViewCheckBoxColumn14"
        Me.DataGridViewCheckBoxColumn14.ReadOnly = True
        Me.DataGridViewCheckBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'dgOutputErrors
        '
        Me.dgOutputErrors.AllowUserToAddRows = False
        Me.dgOutputErrors.AllowUserToDeleteRows = False
        Me.dgOutputErrors.AllowUserToResizeRows = False
        Me.dgOutputErrors.BackgroundColor = System.Drawing.Color.Silver
        Me.dgOutputErrors.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgOutputErrors.ColumnHeadersHeight = 26
        Me.dgOutputErrors.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgOutputErrors.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewCheckBoxColumn5, Me.DataGridViewCheckBoxColumn7, Me.DataGridViewCheckBoxColumn6, Me.DataGridViewCheckBoxColumn8, Me.DataGridViewCheckBoxColumn9, Me.DataGridViewCheckBoxColumn10})
        Me.dgOutputErrors.Location = New System.Drawing.Point(160, 45)
        Me.dgOutputErrors.MultiSelect = False
        Me.dgOutputErrors.Name = "dgOutputErrors"
        Me.dgOutputErrors.ReadOnly = True
        Me.dgOutputErrors.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgOutputErrors.RowHeadersVisible = False
        Me.dgOutputErrors.RowHeadersWidth = 47
        Me.dgOutputErrors.Size = New System.Drawing.Size(353, 215)
        Me.dgOutputErrors.TabIndex = 40
        '
        'DataGridViewCheckBoxColumn5
        '
        Me.DataGridViewCheckBoxColumn5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn5.HeaderText = "EOL A"
        Me.DataGridViewCheckBoxColumn5.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn5.Name = "DataGridViewCheckBoxColumn5"
        Me.DataGridViewCheckBoxColumn5.ReadOnly = True
        Me.DataGridViewCheckBoxColumn5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn5.Width = 50
        '
        'DataGridViewCheckBoxColumn7
        '
        Me.DataGridViewCheckBoxColumn7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn7.HeaderText = "EOL B"
        Me.DataGridViewCheckBoxColumn7.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn7.Name = "DataGridViewCheckBoxColumn7"
        Me.DataGridViewCheckBoxColumn7.ReadOnly = True
        Me.DataGridViewCheckBoxColumn7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn7.Width = 50
        '
        'DataGridViewCheckBoxColumn6
        '
        Me.DataGridViewCheckBoxColumn6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn6.HeaderText = "OPENC"
        Me.DataGridViewCheckBoxColumn6.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn6.Name = "DataGridViewCheckBoxColumn6"
        Me.DataGridViewCheckBoxColumn6.ReadOnly = True
        Me.DataGridViewCheckBoxColumn6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn6.Width = 60
        '
        'DataGridViewCheckBoxColumn8
        '
        Me.DataGridViewCheckBoxColumn8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn8.HeaderText = "SHORTC"
        Me.DataGridViewCheckBoxColumn8.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn8.Name = "DataGridViewCheckBoxColumn8"
        Me.DataGridViewCheckBoxColumn8.ReadOnly = True
        Me.DataGridViewCheckBoxColumn8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn8.Width = 60
        '
        'DataGridViewCheckBoxColumn9
        '
        Me.DataGridViewCheckBoxColumn9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn9.HeaderText = "Z MEAS"
        Me.DataGridViewCheckBoxColumn9.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn9.Name = "DataGridViewCheckBoxColumn9"
        Me.DataGridViewCheckBoxColumn9.ReadOnly = True
        Me.DataGridViewCheckBoxColumn9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn9.Width = 70
        '
        'DataGridViewCheckBoxColumn10
        '
        Me.DataGridViewCheckBoxColumn10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn10.HeaderText = "AMP CH"
        Me.DataGridViewCheckBoxColumn10.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn10.Name = "DataGridViewCheckBoxColumn10"
        Me.DataGridViewCheckBoxColumn10.ReadOnly = True
        Me.DataGridViewCheckBoxColumn10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn10.Width = 60
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(746, 27)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(67, 15)
        Me.Label5.TabIndex = 38
        Me.Label5.Text = "Prio Config"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(513, 27)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 15)
        Me.Label2.TabIndex = 38
        Me.Label2.Text = "Backup Config"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(157, 27)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(67, 15)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Error Flags"
        '
        'LabelStatusFlags
        '
        Me.LabelStatusFlags.AutoSize = True
        Me.LabelStatusFlags.Location = New System.Drawing.Point(11, 27)
        Me.LabelStatusFlags.Name = "LabelStatusFlags"
        Me.LabelStatusFlags.Size = New System.Drawing.Size(41, 15)
        Me.LabelStatusFlags.TabIndex = 38
        Me.LabelStatusFlags.Text = "Status"
        '
        'dgOutputStatus
        '
        Me.dgOutputStatus.AllowUserToAddRows = False
        Me.dgOutputStatus.AllowUserToDeleteRows = False
        Me.dgOutputStatus.AllowUserToResizeRows = False
        Me.dgOutputStatus.BackgroundColor = System.Drawing.Color.Silver
        Me.dgOutputStatus.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgOutputStatus.ColumnHeadersHeight = 26
        Me.dgOutputStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgOutputStatus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column15, Me.DataGridViewCheckBoxColumn4, Me.Column3})
        Me.dgOutputStatus.Location = New System.Drawing.Point(14, 45)
        Me.dgOutputStatus.MultiSelect = False
        Me.dgOutputStatus.Name = "dgOutputStatus"
        Me.dgOutputStatus.ReadOnly = True
        Me.dgOutputStatus.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgOutputStatus.RowHeadersVisible = False
        Me.dgOutputStatus.RowHeadersWidth = 47
        Me.dgOutputStatus.Size = New System.Drawing.Size(143, 215)
        Me.dgOutputStatus.TabIndex = 39
        '
        'Column15
        '
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column15.DefaultCellStyle = DataGridViewCellStyle13
        Me.Column15.HeaderText = "Local ID"
        Me.Column15.MaxInputLength = 32
        Me.Column15.MinimumWidth = 6
        Me.Column15.Name = "Column15"
        Me.Column15.ReadOnly = True
        Me.Column15.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column15.Width = 60
        '
        'DataGridViewCheckBoxColumn4
        '
        Me.DataGridViewCheckBoxColumn4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DataGridViewCheckBoxColumn4.HeaderText = "EMG"
        Me.DataGridViewCheckBoxColumn4.MinimumWidth = 6
        Me.DataGridViewCheckBoxColumn4.Name = "DataGridViewCheckBoxColumn4"
        Me.DataGridViewCheckBoxColumn4.ReadOnly = True
        Me.DataGridViewCheckBoxColumn4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewCheckBoxColumn4.Width = 40
        '
        'Column3
        '
        Me.Column3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Column3.HeaderText = "FLT"
        Me.Column3.MinimumWidth = 6
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.Width = 40
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Silver
        Me.TabPage1.Controls.Add(Me.SplitContainer1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 31)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1054, 348)
        Me.TabPage1.TabIndex = 2
        Me.TabPage1.Text = "Live Sources"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.groupSourcesTx)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label9)
        Me.SplitContainer1.Panel2.Controls.Add(Me.dgLiveSources)
        Me.SplitContainer1.Size = New System.Drawing.Size(1048, 342)
        Me.SplitContainer1.SplitterDistance = 26
        Me.SplitContainer1.TabIndex = 2
        '
        'groupSourcesTx
        '
        Me.groupSourcesTx.Controls.Add(Me.labelStreamIP)
        Me.groupSourcesTx.Controls.Add(Me.Label6)
        Me.groupSourcesTx.Controls.Add(Me.labelTxBundle)
        Me.groupSourcesTx.Controls.Add(Me.chkLiveSrcTxSap)
        Me.groupSourcesTx.Controls.Add(Me.chkLiveSrcTxEncrypt)
        Me.groupSourcesTx.Controls.Add(Me.chkLiveSrcTxPrivate)
        Me.groupSourcesTx.Controls.Add(Me.numLiveSrcTxBundle)
        Me.groupSourcesTx.Location = New System.Drawing.Point(769, 107)
        Me.groupSourcesTx.Name = "groupSourcesTx"
        Me.groupSourcesTx.Size = New System.Drawing.Size(249, 154)
        Me.groupSourcesTx.TabIndex = 40
        Me.groupSourcesTx.TabStop = False
        Me.groupSourcesTx.Text = "Live Sources Cobranet Tx"
        '
        'labelStreamIP
        '
        Me.labelStreamIP.AutoSize = True
        Me.labelStreamIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelStreamIP.Location = New System.Drawing.Point(27, 69)
        Me.labelStreamIP.Name = "labelStreamIP"
        Me.labelStreamIP.Size = New System.Drawing.Size(206, 13)
        Me.labelStreamIP.TabIndex = 4
        Me.labelStreamIP.Text = "(IP: 239.1.1.100 MAC: 01:00:5E:01:01:64)"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(117, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(69, 15)
        Me.Label6.TabIndex = 3
        Me.Label6.Text = "0 = Disable"
        '
        'labelTxBundle
        '
        Me.labelTxBundle.AutoSize = True
        Me.labelTxBundle.Location = New System.Drawing.Point(27, 28)
        Me.labelTxBundle.Name = "labelTxBundle"
        Me.labelTxBundle.Size = New System.Drawing.Size(62, 15)
        Me.labelTxBundle.TabIndex = 2
        Me.labelTxBundle.Text = "Tx Bundle"
        '
        'chkLiveSrcTxSap
        '
        Me.chkLiveSrcTxSap.AutoSize = True
        Me.chkLiveSrcTxSap.Location = New System.Drawing.Point(30, 127)
        Me.chkLiveSrcTxSap.Name = "chkLiveSrcTxSap"
        Me.chkLiveSrcTxSap.Size = New System.Drawing.Size(135, 19)
        Me.chkLiveSrcTxSap.TabIndex = 1
        Me.chkLiveSrcTxSap.Text = "SAP Announcement"
        Me.chkLiveSrcTxSap.UseVisualStyleBackColor = True
        Me.chkLiveSrcTxSap.Visible = False
        '
        'chkLiveSrcTxEncrypt
        '
        Me.chkLiveSrcTxEncrypt.AutoSize = True
        Me.chkLiveSrcTxEncrypt.Location = New System.Drawing.Point(30, 107)
        Me.chkLiveSrcTxEncrypt.Name = "chkLiveSrcTxEncrypt"
        Me.chkLiveSrcTxEncrypt.Size = New System.Drawing.Size(127, 19)
        Me.chkLiveSrcTxEncrypt.TabIndex = 1
        Me.chkLiveSrcTxEncrypt.Text = "Audio Encryptation"
        Me.chkLiveSrcTxEncrypt.UseVisualStyleBackColor = True
        Me.chkLiveSrcTxEncrypt.Visible = False
        '
        'chkLiveSrcTxPrivate
        '
        Me.chkLiveSrcTxPrivate.AutoSize = True
        Me.chkLiveSrcTxPrivate.Location = New System.Drawing.Point(30, 87)
        Me.chkLiveSrcTxPrivate.Name = "chkLiveSrcTxPrivate"
        Me.chkLiveSrcTxPrivate.Size = New System.Drawing.Size(98, 19)
        Me.chkLiveSrcTxPrivate.TabIndex = 1
        Me.chkLiveSrcTxPrivate.Text = "Private Mode"
        Me.chkLiveSrcTxPrivate.UseVisualStyleBackColor = True
        '
        'numLiveSrcTxBundle
        '
        Me.numLiveSrcTxBundle.Location = New System.Drawing.Point(30, 45)
        Me.numLiveSrcTxBundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numLiveSrcTxBundle.Name = "numLiveSrcTxBundle"
        Me.numLiveSrcTxBundle.Size = New System.Drawing.Size(81, 21)
        Me.numLiveSrcTxBundle.TabIndex = 0
        Me.numLiveSrcTxBundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(65, 28)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(186, 15)
        Me.Label9.TabIndex = 38
        Me.Label9.Text = "Local Live Sources Configuration"
        '
        'dgLiveSources
        '
        Me.dgLiveSources.AllowUserToAddRows = False
        Me.dgLiveSources.AllowUserToDeleteRows = False
        Me.dgLiveSources.AllowUserToResizeRows = False
        Me.dgLiveSources.BackgroundColor = System.Drawing.Color.Silver
        Me.dgLiveSources.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgLiveSources.ColumnHeadersHeight = 26
        Me.dgLiveSources.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgLiveSources.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn4, Me.colLiveSourcePrio, Me.colLiveSourceOverrideVol, Me.colLiveSourceVol, Me.colLiveSrcTxDisabled})
        Me.dgLiveSources.Location = New System.Drawing.Point(68, 46)
        Me.dgLiveSources.MultiSelect = False
        Me.dgLiveSources.Name = "dgLiveSources"
        Me.dgLiveSources.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgLiveSources.RowHeadersVisible = False
        Me.dgLiveSources.RowHeadersWidth = 47
        Me.dgLiveSources.Size = New System.Drawing.Size(637, 215)
        Me.dgLiveSources.TabIndex = 39
        '
        'DataGridViewTextBoxColumn4
        '
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.DataGridViewTextBoxColumn4.DefaultCellStyle = DataGridViewCellStyle14
        Me.DataGridViewTextBoxColumn4.HeaderText = "Local ID"
        Me.DataGridViewTextBoxColumn4.MaxInputLength = 32
        Me.DataGridViewTextBoxColumn4.MinimumWidth = 6
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        Me.DataGridViewTextBoxColumn4.ReadOnly = True
        Me.DataGridViewTextBoxColumn4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn4.Width = 60
        '
        'colLiveSourcePrio
        '
        Me.colLiveSourcePrio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colLiveSourcePrio.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colLiveSourcePrio.HeaderText = "Source Prio"
        Me.colLiveSourcePrio.Items.AddRange(New Object() {"[0]  DISABLED", "[1]  Over source none", "[2]  Over PA sources", "[3]  Over SIME sources", "[4]  Over MSG", "[5]  Over ACSI_PA", "[6]  Over PTT_Mic"})
        Me.colLiveSourcePrio.MinimumWidth = 220
        Me.colLiveSourcePrio.Name = "colLiveSourcePrio"
        '
        'colLiveSourceOverrideVol
        '
        Me.colLiveSourceOverrideVol.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colLiveSourceOverrideVol.HeaderText = "Override Sys Volume"
        Me.colLiveSourceOverrideVol.MinimumWidth = 6
        Me.colLiveSourceOverrideVol.Name = "colLiveSourceOverrideVol"
        Me.colLiveSourceOverrideVol.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colLiveSourceOverrideVol.Width = 150
        '
        'colLiveSourceVol
        '
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLiveSourceVol.DefaultCellStyle = DataGridViewCellStyle15
        Me.colLiveSourceVol.HeaderText = "Volume"
        Me.colLiveSourceVol.MaxInputLength = 32
        Me.colLiveSourceVol.MinimumWidth = 6
        Me.colLiveSourceVol.Name = "colLiveSourceVol"
        Me.colLiveSourceVol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLiveSourceVol.Width = 115
        '
        'colLiveSrcTxDisabled
        '
        Me.colLiveSrcTxDisabled.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colLiveSrcTxDisabled.HeaderText = "Tx Disabled"
        Me.colLiveSrcTxDisabled.MinimumWidth = 6
        Me.colLiveSrcTxDisabled.Name = "colLiveSrcTxDisabled"
        Me.colLiveSrcTxDisabled.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colLiveSrcTxDisabled.Width = 115
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'formZoneManagerEx
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1062, 447)
        Me.Controls.Add(Me.SplitContainerTop)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1063, 486)
        Me.Name = "formZoneManagerEx"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Zone Manager"
        Me.SplitContainerTop.Panel1.ResumeLayout(False)
        Me.SplitContainerTop.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerTop.ResumeLayout(False)
        Me.TabControlMain.ResumeLayout(False)
        Me.TabPageSysView.ResumeLayout(False)
        Me.SplitContainerSystem.Panel1.ResumeLayout(False)
        Me.SplitContainerSystem.Panel1.PerformLayout()
        Me.SplitContainerSystem.Panel2.ResumeLayout(False)
        Me.SplitContainerSystem.Panel2.PerformLayout()
        CType(Me.SplitContainerSystem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerSystem.ResumeLayout(False)
        CType(Me.numPrioInVolume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgOutputConfig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgZoneInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgSourceInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageOutputs.ResumeLayout(False)
        Me.SplitContainerOutputsDetail.Panel2.ResumeLayout(False)
        Me.SplitContainerOutputsDetail.Panel2.PerformLayout()
        CType(Me.SplitContainerOutputsDetail, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerOutputsDetail.ResumeLayout(False)
        CType(Me.dgPrioConfig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgBackupConfig, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgOutputErrors, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgOutputStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.groupSourcesTx.ResumeLayout(False)
        Me.groupSourcesTx.PerformLayout()
        CType(Me.numLiveSrcTxBundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgLiveSources, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnBack As Button
    Friend WithEvents SplitContainerTop As SplitContainer
    Friend WithEvents Timer1 As Timer
    Friend WithEvents TabControlMain As TabControl
    Friend WithEvents TabPageSysView As TabPage
    Friend WithEvents SplitContainerSystem As SplitContainer
    Friend WithEvents TabPageOutputs As TabPage
    Friend WithEvents SplitContainerOutputsDetail As SplitContainer
    Friend WithEvents dgOutputConfig As DataGridView
    Friend WithEvents Label3 As Label
    Friend WithEvents LabelStatusFlags As Label
    Friend WithEvents dgOutputStatus As DataGridView
    Friend WithEvents dgBackupConfig As DataGridView
    Friend WithEvents dgOutputErrors As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents numPrioInVolume As NumericUpDown
    Friend WithEvents Label4 As Label
    Friend WithEvents dgPrioConfig As DataGridView
    Friend WithEvents DataGridViewCheckBoxColumn5 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn7 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn6 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn8 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn9 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn10 As DataGridViewCheckBoxColumn
    Friend WithEvents Label5 As Label
    Friend WithEvents Column15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn4 As DataGridViewCheckBoxColumn
    Friend WithEvents Column3 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn1 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn11 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn15 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn16 As DataGridViewCheckBoxColumn
    Friend WithEvents colIsBackup As DataGridViewCheckBoxColumn
    Friend WithEvents colBackupChannel As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn2 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn14 As DataGridViewCheckBoxColumn
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Label9 As Label
    Friend WithEvents dgLiveSources As DataGridView
    Friend WithEvents LabelSourceInfo As Label
    Friend WithEvents LabelZoneInfo As Label
    Friend WithEvents dgZoneInfo As DataGridView
    Friend WithEvents DataGridViewTextBoxColumn5 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn3 As DataGridViewCheckBoxColumn
    Friend WithEvents colZoneDisarmed As DataGridViewCheckBoxColumn
    Friend WithEvents dgSourceInfo As DataGridView
    Friend WithEvents groupSourcesTx As GroupBox
    Friend WithEvents labelTxBundle As Label
    Friend WithEvents chkLiveSrcTxPrivate As CheckBox
    Friend WithEvents numLiveSrcTxBundle As NumericUpDown
    Friend WithEvents DataGridViewTextBoxColumn13 As DataGridViewTextBoxColumn
    Friend WithEvents Column2 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn15 As DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn12 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewCheckBoxColumn13 As DataGridViewCheckBoxColumn
    Friend WithEvents Column1 As DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As DataGridViewTextBoxColumn
    Friend WithEvents colLiveSourcePrio As DataGridViewComboBoxColumn
    Friend WithEvents colLiveSourceOverrideVol As DataGridViewCheckBoxColumn
    Friend WithEvents colLiveSourceVol As DataGridViewTextBoxColumn
    Friend WithEvents colLiveSrcTxDisabled As DataGridViewCheckBoxColumn
    Friend WithEvents Column7 As DataGridViewTextBoxColumn
    Friend WithEvents Column8 As DataGridViewTextBoxColumn
    Friend WithEvents Column9 As DataGridViewCheckBoxColumn
    Friend WithEvents colBundle As DataGridViewTextBoxColumn
    Friend WithEvents Column11 As DataGridViewTextBoxColumn
    Friend WithEvents Column5 As DataGridViewTextBoxColumn
    Friend WithEvents Label6 As Label
    Friend WithEvents chkLiveSrcTxSap As CheckBox
    Friend WithEvents chkLiveSrcTxEncrypt As CheckBox
    Friend WithEvents labelStreamIP As Label
End Class

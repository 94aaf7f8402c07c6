<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formETXCommTool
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
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formETXCommTool))
        Me.TimerRegistersRead = New System.Windows.Forms.Timer(Me.components)
        Me.btnBack = New System.Windows.Forms.Button()
        Me.groupVlanTable = New System.Windows.Forms.GroupBox()
        Me.btnRemoveVLAN = New System.Windows.Forms.Button()
        Me.btnAddVLAN = New System.Windows.Forms.Button()
        Me.dgVLANTable = New System.Windows.Forms.DataGridView()
        Me.colIndex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVLAN = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPortA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPortB = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPortX = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPortMCU = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colPortDSP = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TopTabControl = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TableLayoutPorts = New System.Windows.Forms.TableLayoutPanel()
        Me.groupChanges = New System.Windows.Forms.GroupBox()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnUndo = New System.Windows.Forms.Button()
        Me.GroupBox18 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.labelSW2 = New System.Windows.Forms.Label()
        Me.labelSW1 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TabPageRegisterAccess = New System.Windows.Forms.TabPage()
        Me.btnDumpRegisters = New System.Windows.Forms.Button()
        Me.btnBack2 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.groupRegisterTable = New System.Windows.Forms.GroupBox()
        Me.dgRegistersTable = New System.Windows.Forms.DataGridView()
        Me.colAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAddrHex = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colNewVal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDesc = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPageAdvanced = New System.Windows.Forms.TabPage()
        Me.btnBack3 = New System.Windows.Forms.Button()
        Me.groupMacAdress = New System.Windows.Forms.GroupBox()
        Me.btnWriteMACTable = New System.Windows.Forms.Button()
        Me.btnReadMACTable = New System.Windows.Forms.Button()
        Me.dgStaticMAC = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_valid = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_macAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_FID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_useFID = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_Override = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_portA = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_portB = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_portX = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_portMCU = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.col_portDSP = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tabMonitor = New System.Windows.Forms.TabPage()
        Me.groupMipaudRxStats = New System.Windows.Forms.GroupBox()
        Me.labelMipaudIrqsCaption = New System.Windows.Forms.Label()
        Me.labelMipaudIrqs = New System.Windows.Forms.Label()
        Me.labelMipaudFwRxCaption = New System.Windows.Forms.Label()
        Me.labelMipaudFwRx = New System.Windows.Forms.Label()
        Me.labelMipaudTaskDropCaption = New System.Windows.Forms.Label()
        Me.labelMipaudTaskDrop = New System.Windows.Forms.Label()
        Me.labelMipaudFirewallDropCaption = New System.Windows.Forms.Label()
        Me.labelMipaudFirewallDrop = New System.Windows.Forms.Label()
        Me.GroupBoxTop = New System.Windows.Forms.GroupBox()
        Me.labelRX_p4 = New System.Windows.Forms.Label()
        Me.labelRX_p3 = New System.Windows.Forms.Label()
        Me.labelRX_p2 = New System.Windows.Forms.Label()
        Me.labelIRQs = New System.Windows.Forms.Label()
        Me.labelRX_p1 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TableLayoutPortStats = New System.Windows.Forms.TableLayoutPanel()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Label13 = New System.Windows.Forms.Label()
        Me.labelRxDroppedFirewall = New System.Windows.Forms.Label()
        Me.groupVlanTable.SuspendLayout()
        CType(Me.dgVLANTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TopTabControl.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.groupChanges.SuspendLayout()
        Me.GroupBox18.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.TabPageRegisterAccess.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.groupRegisterTable.SuspendLayout()
        CType(Me.dgRegistersTable, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAdvanced.SuspendLayout()
        Me.groupMacAdress.SuspendLayout()
        CType(Me.dgStaticMAC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMonitor.SuspendLayout()
        Me.GroupBoxTop.SuspendLayout()
        Me.groupMipaudRxStats.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerRegistersRead
        '
        Me.TimerRegistersRead.Enabled = True
        Me.TimerRegistersRead.Interval = 1000
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(967, 565)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 29
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'groupVlanTable
        '
        Me.groupVlanTable.Controls.Add(Me.btnRemoveVLAN)
        Me.groupVlanTable.Controls.Add(Me.btnAddVLAN)
        Me.groupVlanTable.Controls.Add(Me.dgVLANTable)
        Me.groupVlanTable.Location = New System.Drawing.Point(558, 6)
        Me.groupVlanTable.Name = "groupVlanTable"
        Me.groupVlanTable.Padding = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.groupVlanTable.Size = New System.Drawing.Size(483, 436)
        Me.groupVlanTable.TabIndex = 35
        Me.groupVlanTable.TabStop = False
        Me.groupVlanTable.Text = "VLAN Table"
        '
        'btnRemoveVLAN
        '
        Me.btnRemoveVLAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRemoveVLAN.ForeColor = System.Drawing.Color.Red
        Me.btnRemoveVLAN.Location = New System.Drawing.Point(448, 411)
        Me.btnRemoveVLAN.Name = "btnRemoveVLAN"
        Me.btnRemoveVLAN.Size = New System.Drawing.Size(27, 21)
        Me.btnRemoveVLAN.TabIndex = 40
        Me.btnRemoveVLAN.Text = "-"
        Me.btnRemoveVLAN.UseVisualStyleBackColor = True
        '
        'btnAddVLAN
        '
        Me.btnAddVLAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddVLAN.ForeColor = System.Drawing.Color.Green
        Me.btnAddVLAN.Location = New System.Drawing.Point(419, 411)
        Me.btnAddVLAN.Name = "btnAddVLAN"
        Me.btnAddVLAN.Size = New System.Drawing.Size(27, 21)
        Me.btnAddVLAN.TabIndex = 40
        Me.btnAddVLAN.Text = "+"
        Me.btnAddVLAN.UseVisualStyleBackColor = True
        '
        'dgVLANTable
        '
        Me.dgVLANTable.AllowUserToAddRows = False
        Me.dgVLANTable.AllowUserToDeleteRows = False
        Me.dgVLANTable.AllowUserToResizeRows = False
        Me.dgVLANTable.BackgroundColor = System.Drawing.Color.Silver
        Me.dgVLANTable.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgVLANTable.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgVLANTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgVLANTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colIndex, Me.colVLAN, Me.colPortA, Me.colPortB, Me.colPortX, Me.colPortMCU, Me.colPortDSP})
        Me.dgVLANTable.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgVLANTable.Location = New System.Drawing.Point(3, 23)
        Me.dgVLANTable.MultiSelect = False
        Me.dgVLANTable.Name = "dgVLANTable"
        Me.dgVLANTable.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgVLANTable.RowHeadersVisible = False
        Me.dgVLANTable.Size = New System.Drawing.Size(477, 381)
        Me.dgVLANTable.TabIndex = 33
        '
        'colIndex
        '
        Me.colIndex.HeaderText = "Table Index"
        Me.colIndex.MaxInputLength = 10
        Me.colIndex.Name = "colIndex"
        Me.colIndex.ReadOnly = True
        Me.colIndex.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colIndex.Width = 70
        '
        'colVLAN
        '
        Me.colVLAN.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colVLAN.DefaultCellStyle = DataGridViewCellStyle11
        Me.colVLAN.HeaderText = "VLAN ID"
        Me.colVLAN.MaxInputLength = 10
        Me.colVLAN.Name = "colVLAN"
        Me.colVLAN.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colPortA
        '
        Me.colPortA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colPortA.HeaderText = "Port A"
        Me.colPortA.Name = "colPortA"
        Me.colPortA.Width = 50
        '
        'colPortB
        '
        Me.colPortB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colPortB.HeaderText = "Port B"
        Me.colPortB.Name = "colPortB"
        Me.colPortB.Width = 50
        '
        'colPortX
        '
        Me.colPortX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colPortX.HeaderText = "Port X"
        Me.colPortX.Name = "colPortX"
        Me.colPortX.Width = 50
        '
        'colPortMCU
        '
        Me.colPortMCU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colPortMCU.HeaderText = "Port MCU"
        Me.colPortMCU.Name = "colPortMCU"
        Me.colPortMCU.Width = 60
        '
        'colPortDSP
        '
        Me.colPortDSP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colPortDSP.HeaderText = "Port DSP"
        Me.colPortDSP.Name = "colPortDSP"
        '
        'TopTabControl
        '
        Me.TopTabControl.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TopTabControl.Controls.Add(Me.TabPage1)
        Me.TopTabControl.Controls.Add(Me.TabPageRegisterAccess)
        Me.TopTabControl.Controls.Add(Me.TabPageAdvanced)
        Me.TopTabControl.Controls.Add(Me.tabMonitor)
        Me.TopTabControl.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TopTabControl.ItemSize = New System.Drawing.Size(140, 26)
        Me.TopTabControl.Location = New System.Drawing.Point(0, 0)
        Me.TopTabControl.Name = "TopTabControl"
        Me.TopTabControl.SelectedIndex = 0
        Me.TopTabControl.Size = New System.Drawing.Size(1064, 639)
        Me.TopTabControl.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TopTabControl.TabIndex = 36
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Silver
        Me.TabPage1.Controls.Add(Me.TableLayoutPorts)
        Me.TabPage1.Controls.Add(Me.groupChanges)
        Me.TabPage1.Controls.Add(Me.GroupBox18)
        Me.TabPage1.Controls.Add(Me.groupVlanTable)
        Me.TabPage1.Controls.Add(Me.btnBack)
        Me.TabPage1.Location = New System.Drawing.Point(4, 30)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(1056, 605)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Quick Config"
        '
        'TableLayoutPorts
        '
        Me.TableLayoutPorts.AutoSize = True
        Me.TableLayoutPorts.ColumnCount = 1
        Me.TableLayoutPorts.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPorts.Location = New System.Drawing.Point(8, 15)
        Me.TableLayoutPorts.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPorts.Name = "TableLayoutPorts"
        Me.TableLayoutPorts.RowCount = 5
        Me.TableLayoutPorts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPorts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPorts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPorts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPorts.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 110.0!))
        Me.TableLayoutPorts.Size = New System.Drawing.Size(530, 550)
        Me.TableLayoutPorts.TabIndex = 39
        '
        'groupChanges
        '
        Me.groupChanges.Controls.Add(Me.btnApply)
        Me.groupChanges.Controls.Add(Me.btnUndo)
        Me.groupChanges.Enabled = False
        Me.groupChanges.Location = New System.Drawing.Point(558, 463)
        Me.groupChanges.Name = "groupChanges"
        Me.groupChanges.Size = New System.Drawing.Size(209, 56)
        Me.groupChanges.TabIndex = 38
        Me.groupChanges.TabStop = False
        Me.groupChanges.Text = "Changes"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(21, 23)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(80, 23)
        Me.btnApply.TabIndex = 37
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnUndo
        '
        Me.btnUndo.Location = New System.Drawing.Point(107, 23)
        Me.btnUndo.Name = "btnUndo"
        Me.btnUndo.Size = New System.Drawing.Size(80, 23)
        Me.btnUndo.TabIndex = 37
        Me.btnUndo.Text = "Undo"
        Me.btnUndo.UseVisualStyleBackColor = True
        '
        'GroupBox18
        '
        Me.GroupBox18.Controls.Add(Me.TableLayoutPanel1)
        Me.GroupBox18.Location = New System.Drawing.Point(929, 463)
        Me.GroupBox18.Name = "GroupBox18"
        Me.GroupBox18.Size = New System.Drawing.Size(112, 55)
        Me.GroupBox18.TabIndex = 36
        Me.GroupBox18.TabStop = False
        Me.GroupBox18.Text = "DIP Switch Value"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.labelSW2, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.labelSW1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 1, 0)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(17, 15)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(74, 36)
        Me.TableLayoutPanel1.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(4, 1)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(28, 13)
        Me.Label6.TabIndex = 0
        Me.Label6.Text = "Sw1"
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
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(40, 1)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(28, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Sw2"
        '
        'TabPageRegisterAccess
        '
        Me.TabPageRegisterAccess.BackColor = System.Drawing.Color.Silver
        Me.TabPageRegisterAccess.Controls.Add(Me.btnDumpRegisters)
        Me.TabPageRegisterAccess.Controls.Add(Me.btnBack2)
        Me.TabPageRegisterAccess.Controls.Add(Me.GroupBox1)
        Me.TabPageRegisterAccess.Controls.Add(Me.groupRegisterTable)
        Me.TabPageRegisterAccess.Location = New System.Drawing.Point(4, 30)
        Me.TabPageRegisterAccess.Name = "TabPageRegisterAccess"
        Me.TabPageRegisterAccess.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageRegisterAccess.Size = New System.Drawing.Size(1056, 605)
        Me.TabPageRegisterAccess.TabIndex = 1
        Me.TabPageRegisterAccess.Text = "Register Access"
        '
        'btnDumpRegisters
        '
        Me.btnDumpRegisters.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDumpRegisters.Location = New System.Drawing.Point(79, 544)
        Me.btnDumpRegisters.Name = "btnDumpRegisters"
        Me.btnDumpRegisters.Size = New System.Drawing.Size(120, 21)
        Me.btnDumpRegisters.TabIndex = 31
        Me.btnDumpRegisters.Text = "Dump Registers to File"
        Me.btnDumpRegisters.UseVisualStyleBackColor = True
        Me.btnDumpRegisters.Visible = False
        '
        'btnBack2
        '
        Me.btnBack2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack2.ForeColor = System.Drawing.Color.Red
        Me.btnBack2.Location = New System.Drawing.Point(967, 565)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.Size = New System.Drawing.Size(74, 27)
        Me.btnBack2.TabIndex = 30
        Me.btnBack2.Text = "BACK"
        Me.btnBack2.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(79, 19)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(890, 52)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Reminder: switch to ETX ports assignation"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Navy
        Me.Label5.Location = New System.Drawing.Point(684, 25)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(145, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "PORT 5 == ETX PORT MCU"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(532, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 13)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "PORT 4 == ETX PORT X"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Navy
        Me.Label3.Location = New System.Drawing.Point(365, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(143, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "PORT 3 == ETX PORT DSP"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Navy
        Me.Label2.Location = New System.Drawing.Point(213, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "PORT 2 == ETX PORT A"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Navy
        Me.Label1.Location = New System.Drawing.Point(61, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "PORT 1 == ETX PORT B"
        '
        'groupRegisterTable
        '
        Me.groupRegisterTable.Controls.Add(Me.dgRegistersTable)
        Me.groupRegisterTable.Location = New System.Drawing.Point(79, 82)
        Me.groupRegisterTable.Name = "groupRegisterTable"
        Me.groupRegisterTable.Padding = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.groupRegisterTable.Size = New System.Drawing.Size(893, 460)
        Me.groupRegisterTable.TabIndex = 2
        Me.groupRegisterTable.TabStop = False
        Me.groupRegisterTable.Text = "Registers Table"
        '
        'dgRegistersTable
        '
        Me.dgRegistersTable.AllowUserToAddRows = False
        Me.dgRegistersTable.AllowUserToResizeRows = False
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.Linen
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        Me.dgRegistersTable.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle12
        Me.dgRegistersTable.BackgroundColor = System.Drawing.Color.Silver
        Me.dgRegistersTable.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgRegistersTable.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgRegistersTable.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle13
        Me.dgRegistersTable.ColumnHeadersHeight = 20
        Me.dgRegistersTable.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgRegistersTable.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAddr, Me.colAddrHex, Me.colValue, Me.colNewVal, Me.colDesc})
        Me.dgRegistersTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRegistersTable.EnableHeadersVisualStyles = False
        Me.dgRegistersTable.Location = New System.Drawing.Point(3, 23)
        Me.dgRegistersTable.MultiSelect = False
        Me.dgRegistersTable.Name = "dgRegistersTable"
        Me.dgRegistersTable.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgRegistersTable.RowHeadersVisible = False
        Me.dgRegistersTable.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle10.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.Black
        Me.dgRegistersTable.RowsDefaultCellStyle = DataGridViewCellStyle10
        Me.dgRegistersTable.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgRegistersTable.RowTemplate.Height = 20
        Me.dgRegistersTable.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgRegistersTable.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgRegistersTable.Size = New System.Drawing.Size(887, 434)
        Me.dgRegistersTable.TabIndex = 0
        '
        'colAddr
        '
        Me.colAddr.HeaderText = "Addr"
        Me.colAddr.MaxInputLength = 32
        Me.colAddr.Name = "colAddr"
        Me.colAddr.ReadOnly = True
        Me.colAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAddr.Width = 90
        '
        'colAddrHex
        '
        Me.colAddrHex.HeaderText = "Addr (Hex)"
        Me.colAddrHex.MaxInputLength = 32
        Me.colAddrHex.Name = "colAddrHex"
        Me.colAddrHex.ReadOnly = True
        Me.colAddrHex.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAddrHex.Width = 90
        '
        'colValue
        '
        Me.colValue.HeaderText = "Current Value (Hex)"
        Me.colValue.MaxInputLength = 32
        Me.colValue.Name = "colValue"
        Me.colValue.ReadOnly = True
        Me.colValue.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colValue.Width = 110
        '
        'colNewVal
        '
        Me.colNewVal.HeaderText = "Write Value (Hex)"
        Me.colNewVal.MaxInputLength = 10
        Me.colNewVal.Name = "colNewVal"
        Me.colNewVal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colNewVal.Width = 110
        '
        'colDesc
        '
        Me.colDesc.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.colDesc.DefaultCellStyle = DataGridViewCellStyle1
        Me.colDesc.HeaderText = "Description"
        Me.colDesc.MaxInputLength = 500
        Me.colDesc.Name = "colDesc"
        Me.colDesc.ReadOnly = True
        Me.colDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'TabPageAdvanced
        '
        Me.TabPageAdvanced.BackColor = System.Drawing.Color.Silver
        Me.TabPageAdvanced.Controls.Add(Me.btnBack3)
        Me.TabPageAdvanced.Controls.Add(Me.groupMacAdress)
        Me.TabPageAdvanced.Location = New System.Drawing.Point(4, 30)
        Me.TabPageAdvanced.Name = "TabPageAdvanced"
        Me.TabPageAdvanced.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageAdvanced.Size = New System.Drawing.Size(1056, 605)
        Me.TabPageAdvanced.TabIndex = 2
        Me.TabPageAdvanced.Text = "Advanced Tools"
        '
        'btnBack3
        '
        Me.btnBack3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack3.ForeColor = System.Drawing.Color.Red
        Me.btnBack3.Location = New System.Drawing.Point(967, 565)
        Me.btnBack3.Name = "btnBack3"
        Me.btnBack3.Size = New System.Drawing.Size(74, 27)
        Me.btnBack3.TabIndex = 31
        Me.btnBack3.Text = "BACK"
        Me.btnBack3.UseVisualStyleBackColor = True
        '
        'groupMacAdress
        '
        Me.groupMacAdress.Controls.Add(Me.btnWriteMACTable)
        Me.groupMacAdress.Controls.Add(Me.btnReadMACTable)
        Me.groupMacAdress.Controls.Add(Me.dgStaticMAC)
        Me.groupMacAdress.Location = New System.Drawing.Point(48, 38)
        Me.groupMacAdress.Name = "groupMacAdress"
        Me.groupMacAdress.Padding = New System.Windows.Forms.Padding(3, 15, 3, 3)
        Me.groupMacAdress.Size = New System.Drawing.Size(971, 253)
        Me.groupMacAdress.TabIndex = 0
        Me.groupMacAdress.TabStop = False
        Me.groupMacAdress.Text = "Static MAC Address Table"
        '
        'btnWriteMACTable
        '
        Me.btnWriteMACTable.Location = New System.Drawing.Point(886, 225)
        Me.btnWriteMACTable.Name = "btnWriteMACTable"
        Me.btnWriteMACTable.Size = New System.Drawing.Size(80, 23)
        Me.btnWriteMACTable.TabIndex = 38
        Me.btnWriteMACTable.Text = "Write"
        Me.btnWriteMACTable.UseVisualStyleBackColor = True
        '
        'btnReadMACTable
        '
        Me.btnReadMACTable.Location = New System.Drawing.Point(800, 225)
        Me.btnReadMACTable.Name = "btnReadMACTable"
        Me.btnReadMACTable.Size = New System.Drawing.Size(80, 23)
        Me.btnReadMACTable.TabIndex = 38
        Me.btnReadMACTable.Text = "Read"
        Me.btnReadMACTable.UseVisualStyleBackColor = True
        '
        'dgStaticMAC
        '
        Me.dgStaticMAC.AllowUserToAddRows = False
        Me.dgStaticMAC.AllowUserToResizeRows = False
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Linen
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        Me.dgStaticMAC.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.dgStaticMAC.BackgroundColor = System.Drawing.Color.Silver
        Me.dgStaticMAC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgStaticMAC.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgStaticMAC.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgStaticMAC.ColumnHeadersHeight = 20
        Me.dgStaticMAC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgStaticMAC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.col_valid, Me.col_macAddr, Me.col_FID, Me.col_useFID, Me.col_Override, Me.col_portA, Me.col_portB, Me.col_portX, Me.col_portMCU, Me.col_portDSP, Me.DataGridViewTextBoxColumn5})
        Me.dgStaticMAC.Dock = System.Windows.Forms.DockStyle.Top
        Me.dgStaticMAC.EnableHeadersVisualStyles = False
        Me.dgStaticMAC.Location = New System.Drawing.Point(3, 28)
        Me.dgStaticMAC.MultiSelect = False
        Me.dgStaticMAC.Name = "dgStaticMAC"
        Me.dgStaticMAC.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgStaticMAC.RowHeadersVisible = False
        Me.dgStaticMAC.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        Me.dgStaticMAC.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dgStaticMAC.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgStaticMAC.RowTemplate.Height = 20
        Me.dgStaticMAC.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgStaticMAC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgStaticMAC.Size = New System.Drawing.Size(965, 189)
        Me.dgStaticMAC.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.HeaderText = "Index"
        Me.DataGridViewTextBoxColumn1.MaxInputLength = 32
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.ReadOnly = True
        Me.DataGridViewTextBoxColumn1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.DataGridViewTextBoxColumn1.Width = 50
        '
        'col_valid
        '
        Me.col_valid.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.col_valid.HeaderText = "Valid"
        Me.col_valid.Name = "col_valid"
        Me.col_valid.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_valid.Width = 60
        '
        'col_macAddr
        '
        Me.col_macAddr.HeaderText = "MAC Address"
        Me.col_macAddr.MaxInputLength = 32
        Me.col_macAddr.Name = "col_macAddr"
        Me.col_macAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.col_macAddr.Width = 130
        '
        'col_FID
        '
        Me.col_FID.HeaderText = "FID"
        Me.col_FID.MaxInputLength = 4
        Me.col_FID.Name = "col_FID"
        Me.col_FID.Width = 60
        '
        'col_useFID
        '
        Me.col_useFID.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.col_useFID.HeaderText = "Use FID"
        Me.col_useFID.Name = "col_useFID"
        Me.col_useFID.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.col_useFID.Width = 60
        '
        'col_Override
        '
        Me.col_Override.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.col_Override.HeaderText = "Override"
        Me.col_Override.Name = "col_Override"
        Me.col_Override.Width = 60
        '
        'col_portA
        '
        Me.col_portA.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.col_portA.HeaderText = "Port A"
        Me.col_portA.Name = "col_portA"
        Me.col_portA.Width = 60
        '
        'col_portB
        '
        Me.col_portB.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.col_portB.HeaderText = "Port B"
        Me.col_portB.Name = "col_portB"
        Me.col_portB.Width = 60
        '
        'col_portX
        '
        Me.col_portX.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.col_portX.HeaderText = "Port X"
        Me.col_portX.Name = "col_portX"
        Me.col_portX.Width = 60
        '
        'col_portMCU
        '
        Me.col_portMCU.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.col_portMCU.HeaderText = "Port MCU"
        Me.col_portMCU.Name = "col_portMCU"
        Me.col_portMCU.Width = 60
        '
        'col_portDSP
        '
        Me.col_portDSP.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.col_portDSP.HeaderText = "Port DSP"
        Me.col_portDSP.Name = "col_portDSP"
        Me.col_portDSP.Width = 60
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.DataGridViewTextBoxColumn5.DefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridViewTextBoxColumn5.HeaderText = "Info"
        Me.DataGridViewTextBoxColumn5.MaxInputLength = 500
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        Me.DataGridViewTextBoxColumn5.ReadOnly = True
        Me.DataGridViewTextBoxColumn5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'tabMonitor
        '
        Me.tabMonitor.BackColor = System.Drawing.Color.Silver
        Me.tabMonitor.Controls.Add(Me.GroupBoxTop)
        Me.tabMonitor.Controls.Add(Me.groupMipaudRxStats)
        Me.tabMonitor.Controls.Add(Me.TableLayoutPortStats)
        Me.tabMonitor.Location = New System.Drawing.Point(4, 30)
        Me.tabMonitor.Name = "tabMonitor"
        Me.tabMonitor.Padding = New System.Windows.Forms.Padding(3)
        Me.tabMonitor.Size = New System.Drawing.Size(1056, 605)
        Me.tabMonitor.TabIndex = 3
        Me.tabMonitor.Text = "Traffic Monitor"
        '
        'groupMipaudRxStats
        '
        Me.groupMipaudRxStats.BackColor = System.Drawing.Color.LightGray
        Me.groupMipaudRxStats.ForeColor = System.Drawing.Color.Navy
        Me.groupMipaudRxStats.Location = New System.Drawing.Point(572, 184)
        Me.groupMipaudRxStats.Name = "groupMipaudRxStats"
        Me.groupMipaudRxStats.Size = New System.Drawing.Size(220, 120)
        Me.groupMipaudRxStats.TabIndex = 45
        Me.groupMipaudRxStats.TabStop = False
        Me.groupMipaudRxStats.Text = "AES67 Module Rx Stats"
        Me.groupMipaudRxStats.Controls.Add(labelMipaudIrqsCaption)
        labelMipaudIrqsCaption.AutoSize = True
        labelMipaudIrqsCaption.ForeColor = System.Drawing.Color.Black
        labelMipaudIrqsCaption.Location = New System.Drawing.Point(18, 27)
        labelMipaudIrqsCaption.Name = "labelMipaudIrqsCaption"
        labelMipaudIrqsCaption.TabIndex = 0
        labelMipaudIrqsCaption.Text = "ENET Rx IRQs:"
        Me.groupMipaudRxStats.Controls.Add(labelMipaudIrqs)
        labelMipaudIrqs.AutoSize = True
        labelMipaudIrqs.ForeColor = System.Drawing.Color.Black
        labelMipaudIrqs.Location = New System.Drawing.Point(154, 27)
        labelMipaudIrqs.Name = "labelMipaudIrqs"
        labelMipaudIrqs.TabIndex = 0
        labelMipaudIrqs.Text = "—"
        Me.groupMipaudRxStats.Controls.Add(labelMipaudFwRxCaption)
        labelMipaudFwRxCaption.AutoSize = True
        labelMipaudFwRxCaption.ForeColor = System.Drawing.Color.Black
        labelMipaudFwRxCaption.Location = New System.Drawing.Point(18, 47)
        labelMipaudFwRxCaption.Name = "labelMipaudFwRxCaption"
        labelMipaudFwRxCaption.TabIndex = 0
        labelMipaudFwRxCaption.Text = "RX packets (fw):"
        Me.groupMipaudRxStats.Controls.Add(labelMipaudFwRx)
        labelMipaudFwRx.AutoSize = True
        labelMipaudFwRx.ForeColor = System.Drawing.Color.Black
        labelMipaudFwRx.Location = New System.Drawing.Point(154, 47)
        labelMipaudFwRx.Name = "labelMipaudFwRx"
        labelMipaudFwRx.TabIndex = 0
        labelMipaudFwRx.Text = "—"
        Me.groupMipaudRxStats.Controls.Add(labelMipaudTaskDropCaption)
        labelMipaudTaskDropCaption.AutoSize = True
        labelMipaudTaskDropCaption.ForeColor = System.Drawing.Color.Black
        labelMipaudTaskDropCaption.Location = New System.Drawing.Point(18, 67)
        labelMipaudTaskDropCaption.Name = "labelMipaudTaskDropCaption"
        labelMipaudTaskDropCaption.TabIndex = 0
        labelMipaudTaskDropCaption.Text = "RX drops (ovf):"
        Me.groupMipaudRxStats.Controls.Add(labelMipaudTaskDrop)
        labelMipaudTaskDrop.AutoSize = True
        labelMipaudTaskDrop.ForeColor = System.Drawing.Color.Black
        labelMipaudTaskDrop.Location = New System.Drawing.Point(154, 67)
        labelMipaudTaskDrop.Name = "labelMipaudTaskDrop"
        labelMipaudTaskDrop.TabIndex = 0
        labelMipaudTaskDrop.Text = "—"
        Me.groupMipaudRxStats.Controls.Add(labelMipaudFirewallDropCaption)
        labelMipaudFirewallDropCaption.AutoSize = True
        labelMipaudFirewallDropCaption.ForeColor = System.Drawing.Color.Black
        labelMipaudFirewallDropCaption.Location = New System.Drawing.Point(18, 87)
        labelMipaudFirewallDropCaption.Name = "labelMipaudFirewallDropCaption"
        labelMipaudFirewallDropCaption.TabIndex = 0
        labelMipaudFirewallDropCaption.Text = "RX dropped Firewall:"
        Me.groupMipaudRxStats.Controls.Add(labelMipaudFirewallDrop)
        labelMipaudFirewallDrop.AutoSize = True
        labelMipaudFirewallDrop.ForeColor = System.Drawing.Color.Black
        labelMipaudFirewallDrop.Location = New System.Drawing.Point(154, 87)
        labelMipaudFirewallDrop.Name = "labelMipaudFirewallDrop"
        labelMipaudFirewallDrop.TabIndex = 0
        labelMipaudFirewallDrop.Text = "—"
        '
        'GroupBoxTop
        '
        Me.GroupBoxTop.BackColor = System.Drawing.Color.LightGray
        Me.GroupBoxTop.Controls.Add(Me.labelRxDroppedFirewall)
        Me.GroupBoxTop.Controls.Add(Me.Label13)
        Me.GroupBoxTop.Controls.Add(Me.labelRX_p4)
        Me.GroupBoxTop.Controls.Add(Me.labelRX_p3)
        Me.GroupBoxTop.Controls.Add(Me.labelRX_p2)
        Me.GroupBoxTop.Controls.Add(Me.labelIRQs)
        Me.GroupBoxTop.Controls.Add(Me.labelRX_p1)
        Me.GroupBoxTop.Controls.Add(Me.Label14)
        Me.GroupBoxTop.Controls.Add(Me.Label10)
        Me.GroupBoxTop.Controls.Add(Me.Label7)
        Me.GroupBoxTop.Controls.Add(Me.Label16)
        Me.GroupBoxTop.Controls.Add(Me.Label12)
        Me.GroupBoxTop.ForeColor = System.Drawing.Color.Navy
        Me.GroupBoxTop.Location = New System.Drawing.Point(572, 12)
        Me.GroupBoxTop.MinimumSize = New System.Drawing.Size(60, 65)
        Me.GroupBoxTop.Name = "GroupBoxTop"
        Me.GroupBoxTop.Size = New System.Drawing.Size(220, 160)
        Me.GroupBoxTop.TabIndex = 44
        Me.GroupBoxTop.TabStop = False
        Me.GroupBoxTop.Text = "MCU Rx Stats"
        '
        'labelRX_p4
        '
        Me.labelRX_p4.AutoSize = True
        Me.labelRX_p4.ForeColor = System.Drawing.Color.Black
        Me.labelRX_p4.Location = New System.Drawing.Point(154, 107)
        Me.labelRX_p4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labelRX_p4.Name = "labelRX_p4"
        Me.labelRX_p4.Size = New System.Drawing.Size(13, 13)
        Me.labelRX_p4.TabIndex = 0
        Me.labelRX_p4.Text = "0"
        '
        'labelRX_p3
        '
        Me.labelRX_p3.AutoSize = True
        Me.labelRX_p3.ForeColor = System.Drawing.Color.Black
        Me.labelRX_p3.Location = New System.Drawing.Point(154, 87)
        Me.labelRX_p3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labelRX_p3.Name = "labelRX_p3"
        Me.labelRX_p3.Size = New System.Drawing.Size(13, 13)
        Me.labelRX_p3.TabIndex = 0
        Me.labelRX_p3.Text = "0"
        '
        'labelRX_p2
        '
        Me.labelRX_p2.AutoSize = True
        Me.labelRX_p2.ForeColor = System.Drawing.Color.Black
        Me.labelRX_p2.Location = New System.Drawing.Point(154, 67)
        Me.labelRX_p2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labelRX_p2.Name = "labelRX_p2"
        Me.labelRX_p2.Size = New System.Drawing.Size(13, 13)
        Me.labelRX_p2.TabIndex = 0
        Me.labelRX_p2.Text = "0"
        '
        'labelIRQs
        '
        Me.labelIRQs.AutoSize = True
        Me.labelIRQs.ForeColor = System.Drawing.Color.Black
        Me.labelIRQs.Location = New System.Drawing.Point(154, 27)
        Me.labelIRQs.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labelIRQs.Name = "labelIRQs"
        Me.labelIRQs.Size = New System.Drawing.Size(13, 13)
        Me.labelIRQs.TabIndex = 0
        Me.labelIRQs.Text = "0"
        '
        'labelRX_p1
        '
        Me.labelRX_p1.AutoSize = True
        Me.labelRX_p1.ForeColor = System.Drawing.Color.Black
        Me.labelRX_p1.Location = New System.Drawing.Point(154, 47)
        Me.labelRX_p1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labelRX_p1.Name = "labelRX_p1"
        Me.labelRX_p1.Size = New System.Drawing.Size(13, 13)
        Me.labelRX_p1.TabIndex = 0
        Me.labelRX_p1.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.Black
        Me.Label14.Location = New System.Drawing.Point(18, 107)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(75, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "RX drops (err):"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(18, 87)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(78, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "RX drops (ovf):"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(18, 67)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "RX packets (fw):"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.Black
        Me.Label16.Location = New System.Drawing.Point(18, 27)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(82, 13)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "ENET Rx IRQs:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(18, 47)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(95, 13)
        Me.Label12.TabIndex = 0
        Me.Label12.Text = "RX packets (mac):"
        '
        'TableLayoutPortStats
        '
        Me.TableLayoutPortStats.AutoSize = True
        Me.TableLayoutPortStats.ColumnCount = 1
        Me.TableLayoutPortStats.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPortStats.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPortStats.Margin = New System.Windows.Forms.Padding(0)
        Me.TableLayoutPortStats.Name = "TableLayoutPortStats"
        Me.TableLayoutPortStats.RowCount = 5
        Me.TableLayoutPortStats.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPortStats.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPortStats.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPortStats.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPortStats.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 73.0!))
        Me.TableLayoutPortStats.Size = New System.Drawing.Size(532, 366)
        Me.TableLayoutPortStats.TabIndex = 40
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Enabled = True
        Me.TimerRefresco.Interval = 250
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(18, 127)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(105, 13)
        Me.Label13.TabIndex = 2
        Me.Label13.Text = "RX dropped Firewall:"
        '
        'labelRxDroppedFirewall
        '
        Me.labelRxDroppedFirewall.AutoSize = True
        Me.labelRxDroppedFirewall.ForeColor = System.Drawing.Color.Black
        Me.labelRxDroppedFirewall.Location = New System.Drawing.Point(154, 127)
        Me.labelRxDroppedFirewall.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.labelRxDroppedFirewall.Name = "labelRxDroppedFirewall"
        Me.labelRxDroppedFirewall.Size = New System.Drawing.Size(13, 13)
        Me.labelRxDroppedFirewall.TabIndex = 4
        Me.labelRxDroppedFirewall.Text = "0"
        '
        'formETXCommTool
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1064, 639)
        Me.Controls.Add(Me.TopTabControl)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(1080, 678)
        Me.Name = "formETXCommTool"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ETX Comm Tool"
        Me.groupVlanTable.ResumeLayout(False)
        CType(Me.dgVLANTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TopTabControl.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.groupChanges.ResumeLayout(False)
        Me.GroupBox18.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.TabPageRegisterAccess.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.groupRegisterTable.ResumeLayout(False)
        CType(Me.dgRegistersTable, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAdvanced.ResumeLayout(False)
        Me.groupMacAdress.ResumeLayout(False)
        CType(Me.dgStaticMAC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMonitor.ResumeLayout(False)
        Me.tabMonitor.PerformLayout()
        Me.groupMipaudRxStats.ResumeLayout(False)
        Me.groupMipaudRxStats.PerformLayout()
        Me.GroupBoxTop.ResumeLayout(False)
        Me.GroupBoxTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimerRegistersRead As System.Windows.Forms.Timer
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents groupVlanTable As System.Windows.Forms.GroupBox
    Friend WithEvents dgVLANTable As System.Windows.Forms.DataGridView
    Friend WithEvents TopTabControl As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageRegisterAccess As System.Windows.Forms.TabPage
    Friend WithEvents dgRegistersTable As System.Windows.Forms.DataGridView
    Friend WithEvents groupRegisterTable As System.Windows.Forms.GroupBox
    Friend WithEvents TimerRefresco As System.Windows.Forms.Timer
    Friend WithEvents GroupBox18 As System.Windows.Forms.GroupBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents labelSW2 As System.Windows.Forms.Label
    Friend WithEvents labelSW1 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnUndo As System.Windows.Forms.Button
    Friend WithEvents groupChanges As System.Windows.Forms.GroupBox
    Friend WithEvents colIndex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVLAN As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPortA As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colPortB As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colPortX As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colPortMCU As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colPortDSP As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TableLayoutPorts As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnAddVLAN As System.Windows.Forms.Button
    Friend WithEvents btnRemoveVLAN As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents colAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddrHex As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNewVal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TabPageAdvanced As System.Windows.Forms.TabPage
    Friend WithEvents groupMacAdress As System.Windows.Forms.GroupBox
    Friend WithEvents dgStaticMAC As System.Windows.Forms.DataGridView
    Friend WithEvents btnWriteMACTable As System.Windows.Forms.Button
    Friend WithEvents btnReadMACTable As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_valid As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_macAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_FID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_useFID As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_Override As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_portA As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_portB As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_portX As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_portMCU As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents col_portDSP As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnBack2 As Button
    Friend WithEvents btnBack3 As Button
    Friend WithEvents btnDumpRegisters As Button
    Friend WithEvents tabMonitor As TabPage
    Friend WithEvents TableLayoutPortStats As TableLayoutPanel
    Friend WithEvents GroupBoxTop As GroupBox
    Friend WithEvents labelRX_p4 As Label
    Friend WithEvents labelRX_p3 As Label
    Friend WithEvents labelRX_p2 As Label
    Friend WithEvents labelIRQs As Label
    Friend WithEvents labelRX_p1 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents labelRxDroppedFirewall As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents groupMipaudRxStats As GroupBox
    Friend WithEvents labelMipaudIrqsCaption As Label
    Friend WithEvents labelMipaudIrqs As Label
    Friend WithEvents labelMipaudFwRxCaption As Label
    Friend WithEvents labelMipaudFwRx As Label
    Friend WithEvents labelMipaudTaskDropCaption As Label
    Friend WithEvents labelMipaudTaskDrop As Label
    Friend WithEvents labelMipaudFirewallDropCaption As Label
    Friend WithEvents labelMipaudFirewallDrop As Label
End Class

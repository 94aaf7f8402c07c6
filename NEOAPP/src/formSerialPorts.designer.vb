<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formSerialPorts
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
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label4 As System.Windows.Forms.Label
        Dim rbMode485VA As System.Windows.Forms.RadioButton
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formSerialPorts))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.GroupBoxPAPort = New System.Windows.Forms.GroupBox()
        Me.labelModbusMode = New System.Windows.Forms.Label()
        Me.labelVccMode = New System.Windows.Forms.Label()
        Me.rbMode232PA = New System.Windows.Forms.RadioButton()
        Me.rbMode485PA = New System.Windows.Forms.RadioButton()
        Me.numStopBitsPA = New System.Windows.Forms.NumericUpDown()
        Me.cbBaudRatesPA = New System.Windows.Forms.ComboBox()
        Me.cbParityPA = New System.Windows.Forms.ComboBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxVAPort = New System.Windows.Forms.GroupBox()
        Me.numStopBitsVA = New System.Windows.Forms.NumericUpDown()
        Me.cbBaudRatesVA = New System.Windows.Forms.ComboBox()
        Me.cbParityVA = New System.Windows.Forms.ComboBox()
        Me.GroupBoxVCC = New System.Windows.Forms.GroupBox()
        Me.btnAddVCC = New System.Windows.Forms.Button()
        Me.textVCCinfo = New System.Windows.Forms.TextBox()
        Me.cbZones = New System.Windows.Forms.ComboBox()
        Me.cbAddr = New System.Windows.Forms.ComboBox()
        Me.dgVCC = New System.Windows.Forms.DataGridView()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStripVCC = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RemoveAllToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBoxSelfTest = New System.Windows.Forms.GroupBox()
        Me.btnDoSelfTest = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.labelLastExecution = New System.Windows.Forms.Label()
        Me.labelResult = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TimerSerialTest = New System.Windows.Forms.Timer(Me.components)
        Me.ModbusConfigGroupBox = New System.Windows.Forms.GroupBox()
        Me.ModbusModePanel = New System.Windows.Forms.Panel()
        Me.ModbusModeLabel = New System.Windows.Forms.Label()
        Me.ModbusMode = New System.Windows.Forms.ComboBox()
        Me.LabelRTUInfo = New System.Windows.Forms.Label()
        Me.ModbusPanelConfig = New System.Windows.Forms.Panel()
        Me.ModbusNumericCustomLabelData = New System.Windows.Forms.Label()
        Me.ModbusAccessLvl = New System.Windows.Forms.NumericUpDown()
        Me.ModbusLinkTimeoutLabelData = New System.Windows.Forms.Label()
        Me.ModbusLabelAccessLvl = New System.Windows.Forms.Label()
        Me.ModbusLinkTimeout = New System.Windows.Forms.NumericUpDown()
        Me.ModbusLinkTimeoutLabel = New System.Windows.Forms.Label()
        Me.ModbusAccessLvlLabelData = New System.Windows.Forms.Label()
        Me.ModbusLabelCustom = New System.Windows.Forms.Label()
        Me.ModbusNumericCustom = New System.Windows.Forms.NumericUpDown()
        Me.buttonEditModbus = New System.Windows.Forms.Button()
        Me.buttonConfirmModbus = New System.Windows.Forms.Button()
        Me.buttonDiscardModbus = New System.Windows.Forms.Button()
        Me.ColorDialog1 = New System.Windows.Forms.ColorDialog()
        Me.labelEditModbusActive = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        rbMode485VA = New System.Windows.Forms.RadioButton()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Me.GroupBoxPAPort.SuspendLayout()
        CType(Me.numStopBitsPA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVAPort.SuspendLayout()
        CType(Me.numStopBitsVA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxVCC.SuspendLayout()
        CType(Me.dgVCC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripVCC.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBoxSelfTest.SuspendLayout()
        Me.ModbusConfigGroupBox.SuspendLayout()
        Me.ModbusModePanel.SuspendLayout()
        Me.ModbusPanelConfig.SuspendLayout()
        CType(Me.ModbusAccessLvl, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModbusLinkTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ModbusNumericCustom, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(18, 45)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(58, 13)
        Label1.TabIndex = 1
        Label1.Text = "Baud Rate"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(43, 80)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(33, 13)
        Label2.TabIndex = 3
        Label2.Text = "Parity"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(27, 114)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(49, 13)
        Label3.TabIndex = 5
        Label3.Text = "Stop Bits"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label4
        '
        Label4.AutoSize = True
        Label4.Location = New System.Drawing.Point(42, 154)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(34, 13)
        Label4.TabIndex = 7
        Label4.Text = "Mode"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'rbMode485VA
        '
        rbMode485VA.AutoSize = True
        rbMode485VA.Checked = True
        rbMode485VA.Location = New System.Drawing.Point(78, 153)
        rbMode485VA.Name = "rbMode485VA"
        rbMode485VA.Size = New System.Drawing.Size(61, 17)
        rbMode485VA.TabIndex = 7
        rbMode485VA.TabStop = True
        rbMode485VA.Text = "RS-485"
        rbMode485VA.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Label5.AutoSize = True
        Label5.Location = New System.Drawing.Point(38, 154)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(34, 13)
        Label5.TabIndex = 6
        Label5.Text = "Mode"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.AutoSize = True
        Label6.Location = New System.Drawing.Point(23, 114)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(49, 13)
        Label6.TabIndex = 4
        Label6.Text = "Stop Bits"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Label7.AutoSize = True
        Label7.Location = New System.Drawing.Point(39, 80)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(33, 13)
        Label7.TabIndex = 2
        Label7.Text = "Parity"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(14, 45)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(58, 13)
        Label8.TabIndex = 0
        Label8.Text = "Baud Rate"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(6, 29)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(46, 13)
        Label9.TabIndex = 0
        Label9.Text = "Installed"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.Location = New System.Drawing.Point(6, 282)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(29, 13)
        Label10.TabIndex = 2
        Label10.Text = "Addr"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Label11.AutoSize = True
        Label11.Location = New System.Drawing.Point(68, 282)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(32, 13)
        Label11.TabIndex = 4
        Label11.Text = "Zone"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Label12.AutoSize = True
        Label12.Location = New System.Drawing.Point(130, 282)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(25, 13)
        Label12.TabIndex = 6
        Label12.Text = "Info"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(753, 527)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 3
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'GroupBoxPAPort
        '
        Me.GroupBoxPAPort.Controls.Add(Me.labelModbusMode)
        Me.GroupBoxPAPort.Controls.Add(Me.labelVccMode)
        Me.GroupBoxPAPort.Controls.Add(Me.rbMode232PA)
        Me.GroupBoxPAPort.Controls.Add(Me.rbMode485PA)
        Me.GroupBoxPAPort.Controls.Add(Label4)
        Me.GroupBoxPAPort.Controls.Add(Label3)
        Me.GroupBoxPAPort.Controls.Add(Label2)
        Me.GroupBoxPAPort.Controls.Add(Label1)
        Me.GroupBoxPAPort.Controls.Add(Me.numStopBitsPA)
        Me.GroupBoxPAPort.Controls.Add(Me.cbBaudRatesPA)
        Me.GroupBoxPAPort.Controls.Add(Me.cbParityPA)
        Me.GroupBoxPAPort.Location = New System.Drawing.Point(16, 29)
        Me.GroupBoxPAPort.Name = "GroupBoxPAPort"
        Me.GroupBoxPAPort.Size = New System.Drawing.Size(173, 197)
        Me.GroupBoxPAPort.TabIndex = 0
        Me.GroupBoxPAPort.TabStop = False
        Me.GroupBoxPAPort.Text = "PA port (ETX)"
        '
        'labelModbusMode
        '
        Me.labelModbusMode.AutoSize = True
        Me.labelModbusMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelModbusMode.ForeColor = System.Drawing.Color.Red
        Me.labelModbusMode.Location = New System.Drawing.Point(23, 19)
        Me.labelModbusMode.Name = "labelModbusMode"
        Me.labelModbusMode.Size = New System.Drawing.Size(144, 13)
        Me.labelModbusMode.TabIndex = 10
        Me.labelModbusMode.Text = "Controlled by MODBUS-RTU"
        Me.labelModbusMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelModbusMode.Visible = False
        '
        'labelVccMode
        '
        Me.labelVccMode.AutoSize = True
        Me.labelVccMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelVccMode.ForeColor = System.Drawing.Color.Red
        Me.labelVccMode.Location = New System.Drawing.Point(54, 19)
        Me.labelVccMode.Name = "labelVccMode"
        Me.labelVccMode.Size = New System.Drawing.Size(96, 13)
        Me.labelVccMode.TabIndex = 0
        Me.labelVccMode.Text = "VCC Special Mode"
        Me.labelVccMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelVccMode.Visible = False
        '
        'rbMode232PA
        '
        Me.rbMode232PA.AutoSize = True
        Me.rbMode232PA.Location = New System.Drawing.Point(81, 162)
        Me.rbMode232PA.Name = "rbMode232PA"
        Me.rbMode232PA.Size = New System.Drawing.Size(61, 17)
        Me.rbMode232PA.TabIndex = 9
        Me.rbMode232PA.Text = "RS-232"
        Me.rbMode232PA.UseVisualStyleBackColor = True
        '
        'rbMode485PA
        '
        Me.rbMode485PA.AutoSize = True
        Me.rbMode485PA.Checked = True
        Me.rbMode485PA.Location = New System.Drawing.Point(81, 146)
        Me.rbMode485PA.Name = "rbMode485PA"
        Me.rbMode485PA.Size = New System.Drawing.Size(61, 17)
        Me.rbMode485PA.TabIndex = 8
        Me.rbMode485PA.TabStop = True
        Me.rbMode485PA.Text = "RS-485"
        Me.rbMode485PA.UseVisualStyleBackColor = True
        '
        'numStopBitsPA
        '
        Me.numStopBitsPA.Location = New System.Drawing.Point(84, 112)
        Me.numStopBitsPA.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numStopBitsPA.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numStopBitsPA.Name = "numStopBitsPA"
        Me.numStopBitsPA.Size = New System.Drawing.Size(67, 20)
        Me.numStopBitsPA.TabIndex = 6
        Me.numStopBitsPA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numStopBitsPA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbBaudRatesPA
        '
        Me.cbBaudRatesPA.FormattingEnabled = True
        Me.cbBaudRatesPA.Location = New System.Drawing.Point(84, 42)
        Me.cbBaudRatesPA.Name = "cbBaudRatesPA"
        Me.cbBaudRatesPA.Size = New System.Drawing.Size(67, 21)
        Me.cbBaudRatesPA.TabIndex = 2
        '
        'cbParityPA
        '
        Me.cbParityPA.FormattingEnabled = True
        Me.cbParityPA.Location = New System.Drawing.Point(84, 77)
        Me.cbParityPA.Name = "cbParityPA"
        Me.cbParityPA.Size = New System.Drawing.Size(67, 21)
        Me.cbParityPA.TabIndex = 4
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'GroupBoxVAPort
        '
        Me.GroupBoxVAPort.Controls.Add(Label5)
        Me.GroupBoxVAPort.Controls.Add(Label6)
        Me.GroupBoxVAPort.Controls.Add(Label7)
        Me.GroupBoxVAPort.Controls.Add(Label8)
        Me.GroupBoxVAPort.Controls.Add(rbMode485VA)
        Me.GroupBoxVAPort.Controls.Add(Me.numStopBitsVA)
        Me.GroupBoxVAPort.Controls.Add(Me.cbBaudRatesVA)
        Me.GroupBoxVAPort.Controls.Add(Me.cbParityVA)
        Me.GroupBoxVAPort.Location = New System.Drawing.Point(205, 29)
        Me.GroupBoxVAPort.Name = "GroupBoxVAPort"
        Me.GroupBoxVAPort.Size = New System.Drawing.Size(173, 197)
        Me.GroupBoxVAPort.TabIndex = 1
        Me.GroupBoxVAPort.TabStop = False
        Me.GroupBoxVAPort.Text = "VA port"
        '
        'numStopBitsVA
        '
        Me.numStopBitsVA.Location = New System.Drawing.Point(78, 112)
        Me.numStopBitsVA.Maximum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.numStopBitsVA.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numStopBitsVA.Name = "numStopBitsVA"
        Me.numStopBitsVA.Size = New System.Drawing.Size(67, 20)
        Me.numStopBitsVA.TabIndex = 5
        Me.numStopBitsVA.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numStopBitsVA.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'cbBaudRatesVA
        '
        Me.cbBaudRatesVA.FormattingEnabled = True
        Me.cbBaudRatesVA.Location = New System.Drawing.Point(78, 42)
        Me.cbBaudRatesVA.Name = "cbBaudRatesVA"
        Me.cbBaudRatesVA.Size = New System.Drawing.Size(67, 21)
        Me.cbBaudRatesVA.TabIndex = 1
        '
        'cbParityVA
        '
        Me.cbParityVA.FormattingEnabled = True
        Me.cbParityVA.Location = New System.Drawing.Point(78, 77)
        Me.cbParityVA.Name = "cbParityVA"
        Me.cbParityVA.Size = New System.Drawing.Size(67, 21)
        Me.cbParityVA.TabIndex = 3
        '
        'GroupBoxVCC
        '
        Me.GroupBoxVCC.Controls.Add(Me.btnAddVCC)
        Me.GroupBoxVCC.Controls.Add(Me.textVCCinfo)
        Me.GroupBoxVCC.Controls.Add(Me.cbZones)
        Me.GroupBoxVCC.Controls.Add(Me.cbAddr)
        Me.GroupBoxVCC.Controls.Add(Label12)
        Me.GroupBoxVCC.Controls.Add(Label11)
        Me.GroupBoxVCC.Controls.Add(Label10)
        Me.GroupBoxVCC.Controls.Add(Label9)
        Me.GroupBoxVCC.Controls.Add(Me.dgVCC)
        Me.GroupBoxVCC.Location = New System.Drawing.Point(449, 12)
        Me.GroupBoxVCC.Name = "GroupBoxVCC"
        Me.GroupBoxVCC.Size = New System.Drawing.Size(378, 359)
        Me.GroupBoxVCC.TabIndex = 2
        Me.GroupBoxVCC.TabStop = False
        Me.GroupBoxVCC.Text = "VCC Devices"
        '
        'btnAddVCC
        '
        Me.btnAddVCC.Location = New System.Drawing.Point(272, 325)
        Me.btnAddVCC.Name = "btnAddVCC"
        Me.btnAddVCC.Size = New System.Drawing.Size(100, 23)
        Me.btnAddVCC.TabIndex = 8
        Me.btnAddVCC.Text = "Add New VCC"
        Me.btnAddVCC.UseVisualStyleBackColor = True
        '
        'textVCCinfo
        '
        Me.textVCCinfo.Location = New System.Drawing.Point(133, 299)
        Me.textVCCinfo.MaxLength = 64
        Me.textVCCinfo.Name = "textVCCinfo"
        Me.textVCCinfo.Size = New System.Drawing.Size(239, 20)
        Me.textVCCinfo.TabIndex = 7
        '
        'cbZones
        '
        Me.cbZones.FormattingEnabled = True
        Me.cbZones.Location = New System.Drawing.Point(71, 298)
        Me.cbZones.Name = "cbZones"
        Me.cbZones.Size = New System.Drawing.Size(50, 21)
        Me.cbZones.TabIndex = 5
        '
        'cbAddr
        '
        Me.cbAddr.FormattingEnabled = True
        Me.cbAddr.Location = New System.Drawing.Point(9, 298)
        Me.cbAddr.Name = "cbAddr"
        Me.cbAddr.Size = New System.Drawing.Size(50, 21)
        Me.cbAddr.TabIndex = 3
        '
        'dgVCC
        '
        Me.dgVCC.AllowUserToAddRows = False
        Me.dgVCC.AllowUserToDeleteRows = False
        Me.dgVCC.AllowUserToResizeRows = False
        Me.dgVCC.BackgroundColor = System.Drawing.Color.Silver
        Me.dgVCC.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgVCC.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgVCC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgVCC.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column7, Me.Column12, Me.Column13})
        Me.dgVCC.ContextMenuStrip = Me.ContextMenuStripVCC
        Me.dgVCC.Location = New System.Drawing.Point(3, 45)
        Me.dgVCC.MultiSelect = False
        Me.dgVCC.Name = "dgVCC"
        Me.dgVCC.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgVCC.RowHeadersVisible = False
        Me.dgVCC.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgVCC.Size = New System.Drawing.Size(369, 221)
        Me.dgVCC.TabIndex = 1
        '
        'Column7
        '
        Me.Column7.HeaderText = "Addr"
        Me.Column7.MaxInputLength = 10
        Me.Column7.Name = "Column7"
        Me.Column7.ReadOnly = True
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 70
        '
        'Column12
        '
        Me.Column12.HeaderText = "ZoneId"
        Me.Column12.Name = "Column12"
        Me.Column12.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Column12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column12.Width = 80
        '
        'Column13
        '
        Me.Column13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.Column13.HeaderText = "Info"
        Me.Column13.MaxInputLength = 65
        Me.Column13.Name = "Column13"
        Me.Column13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ContextMenuStripVCC
        '
        Me.ContextMenuStripVCC.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveToolStripMenuItem, Me.RemoveAllToolStripMenuItem})
        Me.ContextMenuStripVCC.Name = "ContextMenuStripVCC"
        Me.ContextMenuStripVCC.Size = New System.Drawing.Size(135, 48)
        '
        'RemoveToolStripMenuItem
        '
        Me.RemoveToolStripMenuItem.Name = "RemoveToolStripMenuItem"
        Me.RemoveToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.RemoveToolStripMenuItem.Text = "Remove"
        '
        'RemoveAllToolStripMenuItem
        '
        Me.RemoveAllToolStripMenuItem.Name = "RemoveAllToolStripMenuItem"
        Me.RemoveAllToolStripMenuItem.Size = New System.Drawing.Size(134, 22)
        Me.RemoveAllToolStripMenuItem.Text = "Remove All"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBoxPAPort)
        Me.GroupBox4.Controls.Add(Me.GroupBoxVAPort)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(400, 248)
        Me.GroupBox4.TabIndex = 0
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Serial Ports Configuration"
        '
        'GroupBoxSelfTest
        '
        Me.GroupBoxSelfTest.Controls.Add(Me.btnDoSelfTest)
        Me.GroupBoxSelfTest.Controls.Add(Me.ProgressBar1)
        Me.GroupBoxSelfTest.Controls.Add(Me.Label16)
        Me.GroupBoxSelfTest.Controls.Add(Me.labelLastExecution)
        Me.GroupBoxSelfTest.Controls.Add(Me.labelResult)
        Me.GroupBoxSelfTest.Controls.Add(Me.Label14)
        Me.GroupBoxSelfTest.Controls.Add(Me.Label13)
        Me.GroupBoxSelfTest.Enabled = False
        Me.GroupBoxSelfTest.Location = New System.Drawing.Point(12, 266)
        Me.GroupBoxSelfTest.Name = "GroupBoxSelfTest"
        Me.GroupBoxSelfTest.Size = New System.Drawing.Size(400, 105)
        Me.GroupBoxSelfTest.TabIndex = 1
        Me.GroupBoxSelfTest.TabStop = False
        Me.GroupBoxSelfTest.Text = "Serial Ports Self Test"
        '
        'btnDoSelfTest
        '
        Me.btnDoSelfTest.Location = New System.Drawing.Point(32, 53)
        Me.btnDoSelfTest.Name = "btnDoSelfTest"
        Me.btnDoSelfTest.Size = New System.Drawing.Size(76, 32)
        Me.btnDoSelfTest.TabIndex = 1
        Me.btnDoSelfTest.Text = "Run Test"
        Me.btnDoSelfTest.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(33, 77)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(74, 13)
        Me.ProgressBar1.Step = 5
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 2
        Me.ProgressBar1.Visible = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(139, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(89, 13)
        Me.Label16.TabIndex = 3
        Me.Label16.Text = "Last Execution ->"
        '
        'labelLastExecution
        '
        Me.labelLastExecution.AutoSize = True
        Me.labelLastExecution.Location = New System.Drawing.Point(229, 72)
        Me.labelLastExecution.Name = "labelLastExecution"
        Me.labelLastExecution.Size = New System.Drawing.Size(61, 13)
        Me.labelLastExecution.TabIndex = 6
        Me.labelLastExecution.Text = "<not done>"
        '
        'labelResult
        '
        Me.labelResult.AutoSize = True
        Me.labelResult.Location = New System.Drawing.Point(229, 53)
        Me.labelResult.Name = "labelResult"
        Me.labelResult.Size = New System.Drawing.Size(61, 13)
        Me.labelResult.TabIndex = 5
        Me.labelResult.Text = "<not done>"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label14.Location = New System.Drawing.Point(97, 23)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(207, 13)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "( Remember to make external connection )"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(179, 53)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(49, 13)
        Me.Label13.TabIndex = 4
        Me.Label13.Text = "Result ->"
        '
        'TimerSerialTest
        '
        Me.TimerSerialTest.Enabled = True
        Me.TimerSerialTest.Interval = 250
        '
        'ModbusConfigGroupBox
        '
        Me.ModbusConfigGroupBox.Controls.Add(Me.ModbusModePanel)
        Me.ModbusConfigGroupBox.Controls.Add(Me.LabelRTUInfo)
        Me.ModbusConfigGroupBox.Controls.Add(Me.ModbusPanelConfig)
        Me.ModbusConfigGroupBox.Controls.Add(Me.buttonEditModbus)
        Me.ModbusConfigGroupBox.Controls.Add(Me.buttonConfirmModbus)
        Me.ModbusConfigGroupBox.Controls.Add(Me.labelEditModbusActive)
        Me.ModbusConfigGroupBox.Controls.Add(Me.buttonDiscardModbus)
        Me.ModbusConfigGroupBox.Location = New System.Drawing.Point(12, 377)
        Me.ModbusConfigGroupBox.Name = "ModbusConfigGroupBox"
        Me.ModbusConfigGroupBox.Size = New System.Drawing.Size(400, 196)
        Me.ModbusConfigGroupBox.TabIndex = 4
        Me.ModbusConfigGroupBox.TabStop = False
        Me.ModbusConfigGroupBox.Text = "MODBUS Configuration"
        '
        'ModbusModePanel
        '
        Me.ModbusModePanel.Controls.Add(Me.ModbusModeLabel)
        Me.ModbusModePanel.Controls.Add(Me.ModbusMode)
        Me.ModbusModePanel.Location = New System.Drawing.Point(28, 16)
        Me.ModbusModePanel.Name = "ModbusModePanel"
        Me.ModbusModePanel.Size = New System.Drawing.Size(260, 37)
        Me.ModbusModePanel.TabIndex = 42
        '
        'ModbusModeLabel
        '
        Me.ModbusModeLabel.AutoSize = True
        Me.ModbusModeLabel.Location = New System.Drawing.Point(24, 13)
        Me.ModbusModeLabel.Name = "ModbusModeLabel"
        Me.ModbusModeLabel.Size = New System.Drawing.Size(34, 13)
        Me.ModbusModeLabel.TabIndex = 43
        Me.ModbusModeLabel.Text = "Mode"
        '
        'ModbusMode
        '
        Me.ModbusMode.FormattingEnabled = True
        Me.ModbusMode.Items.AddRange(New Object() {"Disabled", "MODBUS-RTU", "MODBUS-TCP"})
        Me.ModbusMode.Location = New System.Drawing.Point(65, 10)
        Me.ModbusMode.MaxLength = 3
        Me.ModbusMode.Name = "ModbusMode"
        Me.ModbusMode.Size = New System.Drawing.Size(167, 21)
        Me.ModbusMode.Sorted = True
        Me.ModbusMode.TabIndex = 44
        '
        'LabelRTUInfo
        '
        Me.LabelRTUInfo.AutoSize = True
        Me.LabelRTUInfo.ForeColor = System.Drawing.Color.DarkBlue
        Me.LabelRTUInfo.Location = New System.Drawing.Point(23, 56)
        Me.LabelRTUInfo.Name = "LabelRTUInfo"
        Me.LabelRTUInfo.Size = New System.Drawing.Size(265, 13)
        Me.LabelRTUInfo.TabIndex = 45
        Me.LabelRTUInfo.Text = "(PA port (ETX) will be use with its current configuration)"
        '
        'ModbusPanelConfig
        '
        Me.ModbusPanelConfig.Controls.Add(Me.ModbusNumericCustomLabelData)
        Me.ModbusPanelConfig.Controls.Add(Me.ModbusAccessLvl)
        Me.ModbusPanelConfig.Controls.Add(Me.ModbusLinkTimeoutLabelData)
        Me.ModbusPanelConfig.Controls.Add(Me.ModbusLabelAccessLvl)
        Me.ModbusPanelConfig.Controls.Add(Me.ModbusLinkTimeout)
        Me.ModbusPanelConfig.Controls.Add(Me.ModbusLinkTimeoutLabel)
        Me.ModbusPanelConfig.Controls.Add(Me.ModbusAccessLvlLabelData)
        Me.ModbusPanelConfig.Controls.Add(Me.ModbusLabelCustom)
        Me.ModbusPanelConfig.Controls.Add(Me.ModbusNumericCustom)
        Me.ModbusPanelConfig.Location = New System.Drawing.Point(16, 73)
        Me.ModbusPanelConfig.Name = "ModbusPanelConfig"
        Me.ModbusPanelConfig.Size = New System.Drawing.Size(272, 117)
        Me.ModbusPanelConfig.TabIndex = 5
        '
        'ModbusNumericCustomLabelData
        '
        Me.ModbusNumericCustomLabelData.Location = New System.Drawing.Point(123, 85)
        Me.ModbusNumericCustomLabelData.Name = "ModbusNumericCustomLabelData"
        Me.ModbusNumericCustomLabelData.Size = New System.Drawing.Size(37, 13)
        Me.ModbusNumericCustomLabelData.TabIndex = 41
        Me.ModbusNumericCustomLabelData.Text = "1"
        Me.ModbusNumericCustomLabelData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ModbusAccessLvl
        '
        Me.ModbusAccessLvl.Location = New System.Drawing.Point(119, 15)
        Me.ModbusAccessLvl.Maximum = New Decimal(New Integer() {3, 0, 0, 0})
        Me.ModbusAccessLvl.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.ModbusAccessLvl.Name = "ModbusAccessLvl"
        Me.ModbusAccessLvl.Size = New System.Drawing.Size(59, 20)
        Me.ModbusAccessLvl.TabIndex = 3
        Me.ModbusAccessLvl.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ModbusAccessLvl.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ModbusLinkTimeoutLabelData
        '
        Me.ModbusLinkTimeoutLabelData.Location = New System.Drawing.Point(123, 52)
        Me.ModbusLinkTimeoutLabelData.Name = "ModbusLinkTimeoutLabelData"
        Me.ModbusLinkTimeoutLabelData.Size = New System.Drawing.Size(37, 13)
        Me.ModbusLinkTimeoutLabelData.TabIndex = 40
        Me.ModbusLinkTimeoutLabelData.Text = "1"
        Me.ModbusLinkTimeoutLabelData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ModbusLabelAccessLvl
        '
        Me.ModbusLabelAccessLvl.AutoSize = True
        Me.ModbusLabelAccessLvl.Location = New System.Drawing.Point(39, 17)
        Me.ModbusLabelAccessLvl.Name = "ModbusLabelAccessLvl"
        Me.ModbusLabelAccessLvl.Size = New System.Drawing.Size(71, 13)
        Me.ModbusLabelAccessLvl.TabIndex = 2
        Me.ModbusLabelAccessLvl.Text = "Access Level"
        '
        'ModbusLinkTimeout
        '
        Me.ModbusLinkTimeout.Location = New System.Drawing.Point(119, 48)
        Me.ModbusLinkTimeout.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.ModbusLinkTimeout.Name = "ModbusLinkTimeout"
        Me.ModbusLinkTimeout.Size = New System.Drawing.Size(59, 20)
        Me.ModbusLinkTimeout.TabIndex = 5
        Me.ModbusLinkTimeout.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ModbusLinkTimeoutLabel
        '
        Me.ModbusLinkTimeoutLabel.AutoSize = True
        Me.ModbusLinkTimeoutLabel.Location = New System.Drawing.Point(39, 50)
        Me.ModbusLinkTimeoutLabel.Name = "ModbusLinkTimeoutLabel"
        Me.ModbusLinkTimeoutLabel.Size = New System.Drawing.Size(68, 13)
        Me.ModbusLinkTimeoutLabel.TabIndex = 4
        Me.ModbusLinkTimeoutLabel.Text = "Link Timeout"
        '
        'ModbusAccessLvlLabelData
        '
        Me.ModbusAccessLvlLabelData.Location = New System.Drawing.Point(123, 19)
        Me.ModbusAccessLvlLabelData.Name = "ModbusAccessLvlLabelData"
        Me.ModbusAccessLvlLabelData.Size = New System.Drawing.Size(37, 13)
        Me.ModbusAccessLvlLabelData.TabIndex = 39
        Me.ModbusAccessLvlLabelData.Text = "1"
        Me.ModbusAccessLvlLabelData.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ModbusLabelCustom
        '
        Me.ModbusLabelCustom.AutoSize = True
        Me.ModbusLabelCustom.Location = New System.Drawing.Point(39, 83)
        Me.ModbusLabelCustom.Name = "ModbusLabelCustom"
        Me.ModbusLabelCustom.Size = New System.Drawing.Size(71, 13)
        Me.ModbusLabelCustom.TabIndex = 6
        Me.ModbusLabelCustom.Text = "RTU Address"
        '
        'ModbusNumericCustom
        '
        Me.ModbusNumericCustom.Location = New System.Drawing.Point(119, 81)
        Me.ModbusNumericCustom.Maximum = New Decimal(New Integer() {247, 0, 0, 0})
        Me.ModbusNumericCustom.Name = "ModbusNumericCustom"
        Me.ModbusNumericCustom.Size = New System.Drawing.Size(59, 20)
        Me.ModbusNumericCustom.TabIndex = 7
        Me.ModbusNumericCustom.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ModbusNumericCustom.Value = New Decimal(New Integer() {11, 0, 0, 0})
        '
        'buttonEditModbus
        '
        Me.buttonEditModbus.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonEditModbus.Location = New System.Drawing.Point(296, 27)
        Me.buttonEditModbus.Name = "buttonEditModbus"
        Me.buttonEditModbus.Size = New System.Drawing.Size(95, 22)
        Me.buttonEditModbus.TabIndex = 33
        Me.buttonEditModbus.Text = "Edit Config"
        Me.buttonEditModbus.UseVisualStyleBackColor = True
        '
        'buttonConfirmModbus
        '
        Me.buttonConfirmModbus.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonConfirmModbus.ForeColor = System.Drawing.Color.DarkGreen
        Me.buttonConfirmModbus.Location = New System.Drawing.Point(296, 145)
        Me.buttonConfirmModbus.Name = "buttonConfirmModbus"
        Me.buttonConfirmModbus.Size = New System.Drawing.Size(95, 22)
        Me.buttonConfirmModbus.TabIndex = 35
        Me.buttonConfirmModbus.Text = "Confirm Changes"
        Me.buttonConfirmModbus.UseVisualStyleBackColor = True
        Me.buttonConfirmModbus.Visible = False
        '
        'buttonDiscardModbus
        '
        Me.buttonDiscardModbus.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.buttonDiscardModbus.ForeColor = System.Drawing.Color.DarkRed
        Me.buttonDiscardModbus.Location = New System.Drawing.Point(296, 168)
        Me.buttonDiscardModbus.Name = "buttonDiscardModbus"
        Me.buttonDiscardModbus.Size = New System.Drawing.Size(95, 22)
        Me.buttonDiscardModbus.TabIndex = 34
        Me.buttonDiscardModbus.Text = "Discard Changes"
        Me.buttonDiscardModbus.UseVisualStyleBackColor = True
        Me.buttonDiscardModbus.Visible = False
        '
        'labelEditModbusActive
        '
        Me.labelEditModbusActive.AutoSize = True
        Me.labelEditModbusActive.ForeColor = System.Drawing.Color.DarkBlue
        Me.labelEditModbusActive.Location = New System.Drawing.Point(317, 128)
        Me.labelEditModbusActive.Name = "labelEditModbusActive"
        Me.labelEditModbusActive.Size = New System.Drawing.Size(57, 13)
        Me.labelEditModbusActive.TabIndex = 0
        Me.labelEditModbusActive.Text = "Edit active"
        Me.labelEditModbusActive.Visible = False
        '
        'formSerialPorts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(845, 585)
        Me.Controls.Add(Me.ModbusConfigGroupBox)
        Me.Controls.Add(Me.GroupBoxSelfTest)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBoxVCC)
        Me.Controls.Add(Me.btnBack)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(861, 480)
        Me.Name = "formSerialPorts"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Serial Ports Configuration"
        Me.GroupBoxPAPort.ResumeLayout(False)
        Me.GroupBoxPAPort.PerformLayout()
        CType(Me.numStopBitsPA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVAPort.ResumeLayout(False)
        Me.GroupBoxVAPort.PerformLayout()
        CType(Me.numStopBitsVA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxVCC.ResumeLayout(False)
        Me.GroupBoxVCC.PerformLayout()
        CType(Me.dgVCC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripVCC.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBoxSelfTest.ResumeLayout(False)
        Me.GroupBoxSelfTest.PerformLayout()
        Me.ModbusConfigGroupBox.ResumeLayout(False)
        Me.ModbusConfigGroupBox.PerformLayout()
        Me.ModbusModePanel.ResumeLayout(False)
        Me.ModbusModePanel.PerformLayout()
        Me.ModbusPanelConfig.ResumeLayout(False)
        Me.ModbusPanelConfig.PerformLayout()
        CType(Me.ModbusAccessLvl, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModbusLinkTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ModbusNumericCustom, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents GroupBoxPAPort As System.Windows.Forms.GroupBox
    Friend WithEvents numStopBitsPA As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbBaudRatesPA As System.Windows.Forms.ComboBox
    Friend WithEvents cbParityPA As System.Windows.Forms.ComboBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBoxVAPort As System.Windows.Forms.GroupBox
    Friend WithEvents numStopBitsVA As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbBaudRatesVA As System.Windows.Forms.ComboBox
    Friend WithEvents cbParityVA As System.Windows.Forms.ComboBox
    Friend WithEvents rbMode232PA As System.Windows.Forms.RadioButton
    Friend WithEvents rbMode485PA As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBoxVCC As System.Windows.Forms.GroupBox
    Friend WithEvents dgVCC As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents textVCCinfo As System.Windows.Forms.TextBox
    Friend WithEvents cbZones As System.Windows.Forms.ComboBox
    Friend WithEvents cbAddr As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddVCC As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStripVCC As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents RemoveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveAllToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents labelVccMode As System.Windows.Forms.Label
    Friend WithEvents GroupBoxSelfTest As System.Windows.Forms.GroupBox
    Friend WithEvents btnDoSelfTest As System.Windows.Forms.Button
    Friend WithEvents TimerSerialTest As System.Windows.Forms.Timer
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents labelLastExecution As System.Windows.Forms.Label
    Friend WithEvents labelResult As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ModbusConfigGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents ModbusAccessLvl As System.Windows.Forms.NumericUpDown
    Friend WithEvents ModbusLabelAccessLvl As System.Windows.Forms.Label
    Friend WithEvents ModbusNumericCustom As System.Windows.Forms.NumericUpDown
    Friend WithEvents ModbusLabelCustom As System.Windows.Forms.Label
    Friend WithEvents ModbusLinkTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents ModbusLinkTimeoutLabel As System.Windows.Forms.Label
    Friend WithEvents buttonEditModbus As System.Windows.Forms.Button
    Friend WithEvents buttonConfirmModbus As System.Windows.Forms.Button
    Friend WithEvents buttonDiscardModbus As System.Windows.Forms.Button
    Friend WithEvents ModbusNumericCustomLabelData As System.Windows.Forms.Label
    Friend WithEvents ModbusLinkTimeoutLabelData As System.Windows.Forms.Label
    Friend WithEvents ModbusAccessLvlLabelData As System.Windows.Forms.Label
    Friend WithEvents ColorDialog1 As System.Windows.Forms.ColorDialog
    Friend WithEvents ModbusPanelConfig As System.Windows.Forms.Panel
    Friend WithEvents LabelRTUInfo As System.Windows.Forms.Label
    Friend WithEvents ModbusModeLabel As System.Windows.Forms.Label
    Friend WithEvents ModbusMode As System.Windows.Forms.ComboBox
    Friend WithEvents ModbusModePanel As System.Windows.Forms.Panel
    Friend WithEvents labelModbusMode As System.Windows.Forms.Label
    Friend WithEvents labelEditModbusActive As System.Windows.Forms.Label
End Class

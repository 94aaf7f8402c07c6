<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formMELDARELDiscover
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formMELDARELDiscover))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnDiscover = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.textIP = New System.Windows.Forms.TextBox()
        Me.checkUnicastResponse = New System.Windows.Forms.CheckBox()
        Me.checkUnicastSend = New System.Windows.Forms.CheckBox()
        Me.numUDPPort = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.GroupBoxDevices = New System.Windows.Forms.GroupBox()
        Me.dgDevices = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemConnect = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemIdentify = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnIdentify = New System.Windows.Forms.Button()
        Me.btnFactoryReset = New System.Windows.Forms.Button()
        Me.btnSetIP = New System.Windows.Forms.Button()
        Me.textNewIP = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.numIdDuration = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupTools = New System.Windows.Forms.GroupBox()
        Me.chkAutoDiscover = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnConnect = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.GroupBox1.SuspendLayout()
        CType(Me.numUDPPort, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxDevices.SuspendLayout()
        CType(Me.dgDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.numIdDuration, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupTools.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(618, 10)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(83, 21)
        Me.btnBack.TabIndex = 19
        Me.btnBack.Text = "EXIT"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'btnDiscover
        '
        Me.btnDiscover.Enabled = False
        Me.btnDiscover.Location = New System.Drawing.Point(13, 10)
        Me.btnDiscover.Name = "btnDiscover"
        Me.btnDiscover.Size = New System.Drawing.Size(83, 21)
        Me.btnDiscover.TabIndex = 20
        Me.btnDiscover.Text = "Discover"
        Me.btnDiscover.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.textIP)
        Me.GroupBox1.Controls.Add(Me.checkUnicastResponse)
        Me.GroupBox1.Controls.Add(Me.checkUnicastSend)
        Me.GroupBox1.Controls.Add(Me.numUDPPort)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(245, 119)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Advanced Config"
        '
        'textIP
        '
        Me.textIP.Enabled = False
        Me.textIP.Location = New System.Drawing.Point(144, 57)
        Me.textIP.MaxLength = 16
        Me.textIP.Name = "textIP"
        Me.textIP.Size = New System.Drawing.Size(77, 20)
        Me.textIP.TabIndex = 1
        Me.textIP.Text = "192.168.0.3"
        Me.textIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'checkUnicastResponse
        '
        Me.checkUnicastResponse.AutoSize = True
        Me.checkUnicastResponse.Location = New System.Drawing.Point(25, 87)
        Me.checkUnicastResponse.Name = "checkUnicastResponse"
        Me.checkUnicastResponse.Size = New System.Drawing.Size(156, 17)
        Me.checkUnicastResponse.TabIndex = 5
        Me.checkUnicastResponse.Text = "Request Unicast Response"
        Me.checkUnicastResponse.UseVisualStyleBackColor = True
        '
        'checkUnicastSend
        '
        Me.checkUnicastSend.AutoSize = True
        Me.checkUnicastSend.Location = New System.Drawing.Point(25, 60)
        Me.checkUnicastSend.Name = "checkUnicastSend"
        Me.checkUnicastSend.Size = New System.Drawing.Size(121, 17)
        Me.checkUnicastSend.TabIndex = 4
        Me.checkUnicastSend.Text = "Unicast Send To -->"
        Me.checkUnicastSend.UseVisualStyleBackColor = True
        '
        'numUDPPort
        '
        Me.numUDPPort.Enabled = False
        Me.numUDPPort.Location = New System.Drawing.Point(80, 28)
        Me.numUDPPort.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numUDPPort.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUDPPort.Name = "numUDPPort"
        Me.numUDPPort.Size = New System.Drawing.Size(72, 20)
        Me.numUDPPort.TabIndex = 0
        Me.numUDPPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numUDPPort.Value = New Decimal(New Integer() {60000, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(22, 32)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "UDP Port"
        '
        'GroupBoxDevices
        '
        Me.GroupBoxDevices.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxDevices.Controls.Add(Me.dgDevices)
        Me.GroupBoxDevices.Location = New System.Drawing.Point(12, 137)
        Me.GroupBoxDevices.Name = "GroupBoxDevices"
        Me.GroupBoxDevices.Padding = New System.Windows.Forms.Padding(3, 8, 3, 3)
        Me.GroupBoxDevices.Size = New System.Drawing.Size(710, 519)
        Me.GroupBoxDevices.TabIndex = 23
        Me.GroupBoxDevices.TabStop = False
        Me.GroupBoxDevices.Text = "Found Devices"
        '
        'dgDevices
        '
        Me.dgDevices.AllowUserToAddRows = False
        Me.dgDevices.AllowUserToDeleteRows = False
        Me.dgDevices.AllowUserToResizeRows = False
        Me.dgDevices.BackgroundColor = System.Drawing.Color.Silver
        Me.dgDevices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDevices.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgDevices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgDevices.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn13, Me.Column4, Me.Column5, Me.DataGridViewTextBoxColumn16, Me.Column12, Me.Column1})
        Me.dgDevices.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDevices.Location = New System.Drawing.Point(3, 21)
        Me.dgDevices.Margin = New System.Windows.Forms.Padding(0)
        Me.dgDevices.MultiSelect = False
        Me.dgDevices.Name = "dgDevices"
        Me.dgDevices.ReadOnly = True
        Me.dgDevices.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgDevices.RowHeadersVisible = False
        Me.dgDevices.RowTemplate.Height = 18
        Me.dgDevices.RowTemplate.ReadOnly = True
        Me.dgDevices.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgDevices.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDevices.ShowCellToolTips = False
        Me.dgDevices.ShowEditingIcon = False
        Me.dgDevices.Size = New System.Drawing.Size(704, 495)
        Me.dgDevices.TabIndex = 24
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.DataGridViewTextBoxColumn13.HeaderText = "Model"
        Me.DataGridViewTextBoxColumn13.MinimumWidth = 80
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Width = 80
        '
        'Column4
        '
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column4.DefaultCellStyle = DataGridViewCellStyle4
        Me.Column4.HeaderText = "Serial Num"
        Me.Column4.MinimumWidth = 80
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Width = 80
        '
        'Column5
        '
        Me.Column5.HeaderText = "MAC"
        Me.Column5.MinimumWidth = 130
        Me.Column5.Name = "Column5"
        Me.Column5.ReadOnly = True
        Me.Column5.Width = 130
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.HeaderText = "IP"
        Me.DataGridViewTextBoxColumn16.MinimumWidth = 110
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        Me.DataGridViewTextBoxColumn16.ReadOnly = True
        Me.DataGridViewTextBoxColumn16.Width = 110
        '
        'Column12
        '
        Me.Column12.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.Column12.HeaderText = "Fw Ver"
        Me.Column12.MinimumWidth = 100
        Me.Column12.Name = "Column12"
        Me.Column12.ReadOnly = True
        '
        'Column1
        '
        Me.Column1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle5
        Me.Column1.HeaderText = "Last Seen"
        Me.Column1.MinimumWidth = 50
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemConnect, Me.ToolStripMenuItemIdentify})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(183, 48)
        '
        'ToolStripMenuItemConnect
        '
        Me.ToolStripMenuItemConnect.Font = New System.Drawing.Font("Segoe UI", 9.0!, System.Drawing.FontStyle.Bold)
        Me.ToolStripMenuItemConnect.Name = "ToolStripMenuItemConnect"
        Me.ToolStripMenuItemConnect.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItemConnect.Text = "Connect in NEOApp"
        '
        'ToolStripMenuItemIdentify
        '
        Me.ToolStripMenuItemIdentify.Name = "ToolStripMenuItemIdentify"
        Me.ToolStripMenuItemIdentify.Size = New System.Drawing.Size(182, 22)
        Me.ToolStripMenuItemIdentify.Text = "Identify"
        '
        'btnIdentify
        '
        Me.btnIdentify.Location = New System.Drawing.Point(37, 68)
        Me.btnIdentify.Name = "btnIdentify"
        Me.btnIdentify.Size = New System.Drawing.Size(83, 21)
        Me.btnIdentify.TabIndex = 20
        Me.btnIdentify.Text = "Identify"
        Me.ToolTip1.SetToolTip(Me.btnIdentify, "Selected device leds will blink during selected time in order to identify itself")
        Me.btnIdentify.UseVisualStyleBackColor = True
        '
        'btnFactoryReset
        '
        Me.btnFactoryReset.Location = New System.Drawing.Point(291, 68)
        Me.btnFactoryReset.Name = "btnFactoryReset"
        Me.btnFactoryReset.Size = New System.Drawing.Size(83, 21)
        Me.btnFactoryReset.TabIndex = 20
        Me.btnFactoryReset.Text = "Factory Reset"
        Me.ToolTip1.SetToolTip(Me.btnFactoryReset, "Selected device settings will be overriden to factory default values")
        Me.btnFactoryReset.UseVisualStyleBackColor = True
        '
        'btnSetIP
        '
        Me.btnSetIP.Location = New System.Drawing.Point(164, 68)
        Me.btnSetIP.Name = "btnSetIP"
        Me.btnSetIP.Size = New System.Drawing.Size(83, 21)
        Me.btnSetIP.TabIndex = 20
        Me.btnSetIP.Text = "Change IP"
        Me.ToolTip1.SetToolTip(Me.btnSetIP, "Selected device IP will be changed")
        Me.btnSetIP.UseVisualStyleBackColor = True
        '
        'textNewIP
        '
        Me.textNewIP.Location = New System.Drawing.Point(164, 45)
        Me.textNewIP.MaxLength = 16
        Me.textNewIP.Name = "textNewIP"
        Me.textNewIP.Size = New System.Drawing.Size(83, 20)
        Me.textNewIP.TabIndex = 1
        Me.textNewIP.Text = "192.168.0.3"
        Me.textNewIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(164, 28)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(42, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "New IP"
        '
        'numIdDuration
        '
        Me.numIdDuration.Location = New System.Drawing.Point(37, 45)
        Me.numIdDuration.Maximum = New Decimal(New Integer() {10000, 0, 0, 0})
        Me.numIdDuration.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numIdDuration.Name = "numIdDuration"
        Me.numIdDuration.Size = New System.Drawing.Size(83, 20)
        Me.numIdDuration.TabIndex = 21
        Me.numIdDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numIdDuration.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(37, 28)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(73, 13)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Duration [sec]"
        '
        'GroupTools
        '
        Me.GroupTools.Controls.Add(Me.Label1)
        Me.GroupTools.Controls.Add(Me.btnSetIP)
        Me.GroupTools.Controls.Add(Me.textNewIP)
        Me.GroupTools.Controls.Add(Me.Label3)
        Me.GroupTools.Controls.Add(Me.btnIdentify)
        Me.GroupTools.Controls.Add(Me.btnFactoryReset)
        Me.GroupTools.Controls.Add(Me.numIdDuration)
        Me.GroupTools.Enabled = False
        Me.GroupTools.Location = New System.Drawing.Point(264, 12)
        Me.GroupTools.Name = "GroupTools"
        Me.GroupTools.Size = New System.Drawing.Size(458, 119)
        Me.GroupTools.TabIndex = 25
        Me.GroupTools.TabStop = False
        Me.GroupTools.Text = "Tools"
        '
        'chkAutoDiscover
        '
        Me.chkAutoDiscover.AutoSize = True
        Me.chkAutoDiscover.Checked = True
        Me.chkAutoDiscover.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAutoDiscover.Location = New System.Drawing.Point(102, 12)
        Me.chkAutoDiscover.Name = "chkAutoDiscover"
        Me.chkAutoDiscover.Size = New System.Drawing.Size(48, 17)
        Me.chkAutoDiscover.TabIndex = 26
        Me.chkAutoDiscover.Text = "Auto"
        Me.chkAutoDiscover.UseVisualStyleBackColor = True
        '
        'btnConnect
        '
        Me.btnConnect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConnect.Enabled = False
        Me.btnConnect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConnect.ForeColor = System.Drawing.Color.Black
        Me.btnConnect.Location = New System.Drawing.Point(514, 10)
        Me.btnConnect.Name = "btnConnect"
        Me.btnConnect.Size = New System.Drawing.Size(102, 21)
        Me.btnConnect.TabIndex = 19
        Me.btnConnect.Text = "Exit && Connect"
        Me.btnConnect.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.chkAutoDiscover)
        Me.Panel1.Controls.Add(Me.btnDiscover)
        Me.Panel1.Controls.Add(Me.btnConnect)
        Me.Panel1.Controls.Add(Me.btnBack)
        Me.Panel1.Location = New System.Drawing.Point(12, 662)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(710, 37)
        Me.Panel1.TabIndex = 27
        '
        'formMELDARELDiscover
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(734, 711)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupTools)
        Me.Controls.Add(Me.GroupBoxDevices)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(2048, 2048)
        Me.MinimumSize = New System.Drawing.Size(750, 750)
        Me.Name = "formMELDARELDiscover"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "MELDAREL Discover Tool v1.0"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.numUDPPort, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxDevices.ResumeLayout(False)
        CType(Me.dgDevices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.numIdDuration, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupTools.ResumeLayout(False)
        Me.GroupTools.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnDiscover As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents numUDPPort As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents textIP As System.Windows.Forms.TextBox
    Friend WithEvents GroupBoxDevices As System.Windows.Forms.GroupBox
    Friend WithEvents dgDevices As System.Windows.Forms.DataGridView
    Friend WithEvents btnIdentify As System.Windows.Forms.Button
    Friend WithEvents btnFactoryReset As System.Windows.Forms.Button
    Friend WithEvents btnSetIP As System.Windows.Forms.Button
    Friend WithEvents textNewIP As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents checkUnicastResponse As System.Windows.Forms.CheckBox
    Friend WithEvents checkUnicastSend As System.Windows.Forms.CheckBox
    Friend WithEvents numIdDuration As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupTools As System.Windows.Forms.GroupBox
    Friend WithEvents chkAutoDiscover As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemIdentify As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemConnect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnConnect As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
End Class

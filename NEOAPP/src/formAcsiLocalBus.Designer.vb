<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formAcsiLocalBus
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
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formAcsiLocalBus))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labelBusMode = New System.Windows.Forms.Label()
        Me.chkDiscoverEnabled = New System.Windows.Forms.CheckBox()
        Me.comboBusModes = New System.Windows.Forms.ComboBox()
        Me.GroupBoxDevices = New System.Windows.Forms.GroupBox()
        Me.dgDevices = New System.Windows.Forms.DataGridView()
        Me.colAcsiAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInstalled = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colSupervision = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colAcsiType = New System.Windows.Forms.DataGridViewComboBoxColumn()
        Me.colFwVer = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLinkStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMicStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAcsiDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.GroupBoxDevices.SuspendLayout()
        CType(Me.dgDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.labelBusMode)
        Me.GroupBox1.Controls.Add(Me.chkDiscoverEnabled)
        Me.GroupBox1.Controls.Add(Me.comboBusModes)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.MaximumSize = New System.Drawing.Size(982, 54)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(982, 54)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Local ACSI Bus Configuration"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(312, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Bus mode:"
        '
        'labelBusMode
        '
        Me.labelBusMode.BackColor = System.Drawing.Color.Silver
        Me.labelBusMode.ForeColor = System.Drawing.Color.DarkBlue
        Me.labelBusMode.Location = New System.Drawing.Point(587, 23)
        Me.labelBusMode.Name = "labelBusMode"
        Me.labelBusMode.Size = New System.Drawing.Size(49, 18)
        Me.labelBusMode.TabIndex = 0
        Me.labelBusMode.Text = "(ACSIv2)"
        Me.labelBusMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelBusMode.Visible = False
        '
        'chkDiscoverEnabled
        '
        Me.chkDiscoverEnabled.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkDiscoverEnabled.AutoSize = True
        Me.chkDiscoverEnabled.Checked = True
        Me.chkDiscoverEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDiscoverEnabled.Location = New System.Drawing.Point(114, 25)
        Me.chkDiscoverEnabled.Name = "chkDiscoverEnabled"
        Me.chkDiscoverEnabled.Size = New System.Drawing.Size(127, 17)
        Me.chkDiscoverEnabled.TabIndex = 0
        Me.chkDiscoverEnabled.Text = "Enable Plug and Play"
        Me.chkDiscoverEnabled.UseVisualStyleBackColor = True
        '
        'comboBusModes
        '
        Me.comboBusModes.Enabled = False
        Me.comboBusModes.FormattingEnabled = True
        Me.comboBusModes.Location = New System.Drawing.Point(375, 23)
        Me.comboBusModes.Name = "comboBusModes"
        Me.comboBusModes.Size = New System.Drawing.Size(206, 21)
        Me.comboBusModes.TabIndex = 1
        '
        'GroupBoxDevices
        '
        Me.GroupBoxDevices.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxDevices.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxDevices.Controls.Add(Me.dgDevices)
        Me.GroupBoxDevices.Location = New System.Drawing.Point(12, 75)
        Me.GroupBoxDevices.MaximumSize = New System.Drawing.Size(982, 2000)
        Me.GroupBoxDevices.MinimumSize = New System.Drawing.Size(100, 100)
        Me.GroupBoxDevices.Name = "GroupBoxDevices"
        Me.GroupBoxDevices.Padding = New System.Windows.Forms.Padding(6, 12, 6, 6)
        Me.GroupBoxDevices.Size = New System.Drawing.Size(982, 545)
        Me.GroupBoxDevices.TabIndex = 5
        Me.GroupBoxDevices.TabStop = False
        Me.GroupBoxDevices.Text = "Local ACSI Bus Devices"
        '
        'dgDevices
        '
        Me.dgDevices.AllowUserToAddRows = False
        Me.dgDevices.AllowUserToDeleteRows = False
        Me.dgDevices.AllowUserToResizeColumns = False
        Me.dgDevices.AllowUserToResizeRows = False
        Me.dgDevices.BackgroundColor = System.Drawing.Color.Silver
        Me.dgDevices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgDevices.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgDevices.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.dgDevices.ColumnHeadersHeight = 20
        Me.dgDevices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgDevices.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAcsiAddr, Me.colInstalled, Me.colSupervision, Me.colAcsiType, Me.colFwVer, Me.colLinkStatus, Me.colMicStatus, Me.colAcsiDescription})
        Me.dgDevices.ContextMenuStrip = Me.ContextMenuStrip1
        Me.dgDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgDevices.Location = New System.Drawing.Point(6, 25)
        Me.dgDevices.MultiSelect = False
        Me.dgDevices.Name = "dgDevices"
        Me.dgDevices.ReadOnly = True
        Me.dgDevices.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgDevices.RowHeadersVisible = False
        Me.dgDevices.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgDevices.Size = New System.Drawing.Size(970, 514)
        Me.dgDevices.TabIndex = 1
        '
        'colAcsiAddr
        '
        Me.colAcsiAddr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colAcsiAddr.DefaultCellStyle = DataGridViewCellStyle12
        Me.colAcsiAddr.HeaderText = "ACSI Addr"
        Me.colAcsiAddr.MaxInputLength = 10
        Me.colAcsiAddr.Name = "colAcsiAddr"
        Me.colAcsiAddr.ReadOnly = True
        Me.colAcsiAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAcsiAddr.Width = 64
        '
        'colInstalled
        '
        Me.colInstalled.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colInstalled.HeaderText = "Installed"
        Me.colInstalled.Name = "colInstalled"
        Me.colInstalled.ReadOnly = True
        Me.colInstalled.Visible = False
        Me.colInstalled.Width = 64
        '
        'colSupervision
        '
        Me.colSupervision.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colSupervision.HeaderText = "Supervised"
        Me.colSupervision.Name = "colSupervision"
        Me.colSupervision.ReadOnly = True
        Me.colSupervision.Width = 64
        '
        'colAcsiType
        '
        Me.colAcsiType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colAcsiType.FlatStyle = System.Windows.Forms.FlatStyle.[Flat]
        Me.colAcsiType.HeaderText = "Mic Model"
        Me.colAcsiType.Name = "colAcsiType"
        Me.colAcsiType.ReadOnly = True
        Me.colAcsiType.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'colFwVer
        '
        Me.colFwVer.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colFwVer.DefaultCellStyle = DataGridViewCellStyle11
        Me.colFwVer.HeaderText = "FW Version"
        Me.colFwVer.Name = "colFwVer"
        Me.colFwVer.ReadOnly = True
        Me.colFwVer.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFwVer.Width = 70
        '
        'colLinkStatus
        '
        Me.colLinkStatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colLinkStatus.DefaultCellStyle = DataGridViewCellStyle14
        Me.colLinkStatus.HeaderText = "Link Status"
        Me.colLinkStatus.MaxInputLength = 50
        Me.colLinkStatus.Name = "colLinkStatus"
        Me.colLinkStatus.ReadOnly = True
        Me.colLinkStatus.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colLinkStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colLinkStatus.Width = 140
        '
        'colMicStatus
        '
        Me.colMicStatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colMicStatus.DefaultCellStyle = DataGridViewCellStyle13
        Me.colMicStatus.HeaderText = "Mic Status"
        Me.colMicStatus.Name = "colMicStatus"
        Me.colMicStatus.ReadOnly = True
        Me.colMicStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMicStatus.Width = 140
        '
        'colAcsiDescription
        '
        Me.colAcsiDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAcsiDescription.HeaderText = "Description"
        Me.colAcsiDescription.MaxInputLength = 32
        Me.colAcsiDescription.MinimumWidth = 100
        Me.colAcsiDescription.Name = "colAcsiDescription"
        Me.colAcsiDescription.ReadOnly = True
        Me.colAcsiDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'formAcsiLocalBus
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1048, 639)
        Me.Controls.Add(Me.GroupBoxDevices)
        Me.Controls.Add(Me.GroupBox1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 200)
        Me.Name = "formAcsiLocalBus"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ACSI Devices"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBoxDevices.ResumeLayout(False)
        CType(Me.dgDevices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents chkDiscoverEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents labelBusMode As Label
    Friend WithEvents comboBusModes As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents GroupBoxDevices As System.Windows.Forms.GroupBox
    Friend WithEvents dgDevices As System.Windows.Forms.DataGridView
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents colAcsiAddr As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInstalled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colSupervision As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colAcsiType As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents colFwVer As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLinkStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMicStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAcsiDescription As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

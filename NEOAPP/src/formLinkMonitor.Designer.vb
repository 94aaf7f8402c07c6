<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formLinkMonitor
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
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim DataGridViewCellStyle50 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle51 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formLinkMonitor))
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.btnBack = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.numTestInterval = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.panetTestConfig = New System.Windows.Forms.Panel()
        Me.numPacketSize = New System.Windows.Forms.NumericUpDown()
        Me.btnStartStop = New System.Windows.Forms.Button()
        Me.labelSpeed = New System.Windows.Forms.Label()
        Me.labelStatus = New System.Windows.Forms.Label()
        Me.labelTestDuration = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgStats = New System.Windows.Forms.DataGridView()
        Me.colTitle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colITotal = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterval1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterval2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterval3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterval4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterval5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterval6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterval7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterval8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterval9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colInterval10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.checkLogEnabled = New System.Windows.Forms.CheckBox()
        Me.labelLinkToFolder = New System.Windows.Forms.LinkLabel()
        Me.labelFileName = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        CType(Me.numTestInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.panetTestConfig.SuspendLayout()
        CType(Me.numPacketSize, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(14, 13)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(88, 13)
        Label2.TabIndex = 396
        Label2.Text = "Test Interval (ms)"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(6, 39)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(96, 13)
        Label3.TabIndex = 396
        Label3.Text = "Packet size (bytes)"
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Location = New System.Drawing.Point(85, 52)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(71, 13)
        Label8.TabIndex = 400
        Label8.Text = "Output folder:"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Location = New System.Drawing.Point(98, 77)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(58, 13)
        Label9.TabIndex = 400
        Label9.Text = "Output file:"
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Enabled = True
        Me.TimerRefresco.Interval = 250
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(740, 518)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 3
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(286, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(313, 20)
        Me.Label1.TabIndex = 395
        Me.Label1.Text = "NEO+ Integration Socket Link Monitor"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(19, 206)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(112, 23)
        Me.btnReset.TabIndex = 1
        Me.btnReset.Text = "Reset Counters"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'numTestInterval
        '
        Me.numTestInterval.Location = New System.Drawing.Point(101, 11)
        Me.numTestInterval.Maximum = New Decimal(New Integer() {1000, 0, 0, 0})
        Me.numTestInterval.Minimum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.numTestInterval.Name = "numTestInterval"
        Me.numTestInterval.Size = New System.Drawing.Size(69, 20)
        Me.numTestInterval.TabIndex = 0
        Me.numTestInterval.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTestInterval.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.panetTestConfig)
        Me.GroupBox1.Controls.Add(Me.btnStartStop)
        Me.GroupBox1.Controls.Add(Me.labelSpeed)
        Me.GroupBox1.Controls.Add(Me.labelStatus)
        Me.GroupBox1.Controls.Add(Me.labelTestDuration)
        Me.GroupBox1.Location = New System.Drawing.Point(47, 56)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(807, 111)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Test Control"
        '
        'panetTestConfig
        '
        Me.panetTestConfig.Controls.Add(Me.numPacketSize)
        Me.panetTestConfig.Controls.Add(Label3)
        Me.panetTestConfig.Controls.Add(Me.numTestInterval)
        Me.panetTestConfig.Controls.Add(Label2)
        Me.panetTestConfig.Location = New System.Drawing.Point(142, 19)
        Me.panetTestConfig.Name = "panetTestConfig"
        Me.panetTestConfig.Size = New System.Drawing.Size(191, 65)
        Me.panetTestConfig.TabIndex = 400
        '
        'numPacketSize
        '
        Me.numPacketSize.Location = New System.Drawing.Point(101, 37)
        Me.numPacketSize.Maximum = New Decimal(New Integer() {1400, 0, 0, 0})
        Me.numPacketSize.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.numPacketSize.Name = "numPacketSize"
        Me.numPacketSize.Size = New System.Drawing.Size(69, 20)
        Me.numPacketSize.TabIndex = 1
        Me.numPacketSize.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numPacketSize.Value = New Decimal(New Integer() {512, 0, 0, 0})
        '
        'btnStartStop
        '
        Me.btnStartStop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnStartStop.ForeColor = System.Drawing.Color.Green
        Me.btnStartStop.Location = New System.Drawing.Point(562, 22)
        Me.btnStartStop.Name = "btnStartStop"
        Me.btnStartStop.Size = New System.Drawing.Size(68, 46)
        Me.btnStartStop.TabIndex = 0
        Me.btnStartStop.Text = "START"
        Me.btnStartStop.UseVisualStyleBackColor = True
        '
        'labelSpeed
        '
        Me.labelSpeed.AutoSize = True
        Me.labelSpeed.ForeColor = System.Drawing.Color.Black
        Me.labelSpeed.Location = New System.Drawing.Point(190, 90)
        Me.labelSpeed.Name = "labelSpeed"
        Me.labelSpeed.Size = New System.Drawing.Size(98, 13)
        Me.labelSpeed.TabIndex = 396
        Me.labelSpeed.Text = "Throughput 0 Kbps"
        '
        'labelStatus
        '
        Me.labelStatus.AutoSize = True
        Me.labelStatus.ForeColor = System.Drawing.Color.DarkRed
        Me.labelStatus.Location = New System.Drawing.Point(559, 71)
        Me.labelStatus.Name = "labelStatus"
        Me.labelStatus.Size = New System.Drawing.Size(71, 13)
        Me.labelStatus.TabIndex = 396
        Me.labelStatus.Text = "Test Stopped"
        '
        'labelTestDuration
        '
        Me.labelTestDuration.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelTestDuration.ForeColor = System.Drawing.Color.Green
        Me.labelTestDuration.Location = New System.Drawing.Point(493, 87)
        Me.labelTestDuration.Name = "labelTestDuration"
        Me.labelTestDuration.Size = New System.Drawing.Size(210, 14)
        Me.labelTestDuration.TabIndex = 396
        Me.labelTestDuration.Text = "Elapsed: 0 seconds"
        Me.labelTestDuration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.labelTestDuration.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgStats)
        Me.GroupBox2.Controls.Add(Me.btnReset)
        Me.GroupBox2.Location = New System.Drawing.Point(47, 287)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(807, 235)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Link Monitor"
        '
        'dgStats
        '
        Me.dgStats.AllowUserToAddRows = False
        Me.dgStats.AllowUserToDeleteRows = False
        Me.dgStats.AllowUserToResizeColumns = False
        Me.dgStats.AllowUserToResizeRows = False
        Me.dgStats.BackgroundColor = System.Drawing.Color.Silver
        Me.dgStats.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle50.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle50.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle50.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle50.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle50.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle50.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle50.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgStats.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle50
        Me.dgStats.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgStats.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTitle, Me.colITotal, Me.colInterval1, Me.colInterval2, Me.colInterval3, Me.colInterval4, Me.colInterval5, Me.colInterval6, Me.colInterval7, Me.colInterval8, Me.colInterval9, Me.colInterval10})
        DataGridViewCellStyle51.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle51.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle51.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle51.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle51.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle51.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle51.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgStats.DefaultCellStyle = DataGridViewCellStyle51
        Me.dgStats.Location = New System.Drawing.Point(19, 28)
        Me.dgStats.MultiSelect = False
        Me.dgStats.Name = "dgStats"
        Me.dgStats.ReadOnly = True
        Me.dgStats.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgStats.RowHeadersVisible = False
        Me.dgStats.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.dgStats.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dgStats.ShowCellErrors = False
        Me.dgStats.ShowCellToolTips = False
        Me.dgStats.ShowEditingIcon = False
        Me.dgStats.ShowRowErrors = False
        Me.dgStats.Size = New System.Drawing.Size(768, 172)
        Me.dgStats.TabIndex = 0
        '
        'colTitle
        '
        Me.colTitle.HeaderText = ""
        Me.colTitle.MaxInputLength = 32
        Me.colTitle.Name = "colTitle"
        Me.colTitle.ReadOnly = True
        '
        'colITotal
        '
        Me.colITotal.HeaderText = "Total"
        Me.colITotal.MaxInputLength = 32
        Me.colITotal.Name = "colITotal"
        Me.colITotal.ReadOnly = True
        Me.colITotal.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colITotal.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colITotal.Width = 60
        '
        'colInterval1
        '
        Me.colInterval1.HeaderText = "Interval (-1)"
        Me.colInterval1.MaxInputLength = 32
        Me.colInterval1.Name = "colInterval1"
        Me.colInterval1.ReadOnly = True
        Me.colInterval1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInterval1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInterval1.Width = 60
        '
        'colInterval2
        '
        Me.colInterval2.HeaderText = "Interval (-2)"
        Me.colInterval2.MaxInputLength = 32
        Me.colInterval2.Name = "colInterval2"
        Me.colInterval2.ReadOnly = True
        Me.colInterval2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInterval2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInterval2.Width = 60
        '
        'colInterval3
        '
        Me.colInterval3.HeaderText = "Interval (-3)"
        Me.colInterval3.MaxInputLength = 32
        Me.colInterval3.Name = "colInterval3"
        Me.colInterval3.ReadOnly = True
        Me.colInterval3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInterval3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInterval3.Width = 60
        '
        'colInterval4
        '
        Me.colInterval4.HeaderText = "Interval (-4)"
        Me.colInterval4.MaxInputLength = 32
        Me.colInterval4.Name = "colInterval4"
        Me.colInterval4.ReadOnly = True
        Me.colInterval4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInterval4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInterval4.Width = 60
        '
        'colInterval5
        '
        Me.colInterval5.HeaderText = "Interval (-5)"
        Me.colInterval5.MaxInputLength = 32
        Me.colInterval5.Name = "colInterval5"
        Me.colInterval5.ReadOnly = True
        Me.colInterval5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInterval5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInterval5.Width = 60
        '
        'colInterval6
        '
        Me.colInterval6.HeaderText = "Interval (-6)"
        Me.colInterval6.MaxInputLength = 32
        Me.colInterval6.Name = "colInterval6"
        Me.colInterval6.ReadOnly = True
        Me.colInterval6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInterval6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInterval6.Width = 60
        '
        'colInterval7
        '
        Me.colInterval7.HeaderText = "Interval (-7)"
        Me.colInterval7.MaxInputLength = 32
        Me.colInterval7.Name = "colInterval7"
        Me.colInterval7.ReadOnly = True
        Me.colInterval7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInterval7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInterval7.Width = 60
        '
        'colInterval8
        '
        Me.colInterval8.HeaderText = "Interval (-8)"
        Me.colInterval8.MaxInputLength = 32
        Me.colInterval8.Name = "colInterval8"
        Me.colInterval8.ReadOnly = True
        Me.colInterval8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInterval8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInterval8.Width = 60
        '
        'colInterval9
        '
        Me.colInterval9.HeaderText = "Interval (-9)"
        Me.colInterval9.MaxInputLength = 32
        Me.colInterval9.Name = "colInterval9"
        Me.colInterval9.ReadOnly = True
        Me.colInterval9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInterval9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInterval9.Width = 60
        '
        'colInterval10
        '
        Me.colInterval10.HeaderText = "Interval (-10)"
        Me.colInterval10.MaxInputLength = 32
        Me.colInterval10.Name = "colInterval10"
        Me.colInterval10.ReadOnly = True
        Me.colInterval10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colInterval10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colInterval10.Width = 60
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.checkLogEnabled)
        Me.GroupBox3.Controls.Add(Me.labelLinkToFolder)
        Me.GroupBox3.Controls.Add(Me.labelFileName)
        Me.GroupBox3.Controls.Add(Label9)
        Me.GroupBox3.Controls.Add(Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(47, 173)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(807, 108)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Logging Config"
        '
        'checkLogEnabled
        '
        Me.checkLogEnabled.AutoSize = True
        Me.checkLogEnabled.Checked = True
        Me.checkLogEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkLogEnabled.Location = New System.Drawing.Point(105, 25)
        Me.checkLogEnabled.Name = "checkLogEnabled"
        Me.checkLogEnabled.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.checkLogEnabled.Size = New System.Drawing.Size(65, 17)
        Me.checkLogEnabled.TabIndex = 0
        Me.checkLogEnabled.Text = "Enabled"
        Me.checkLogEnabled.UseVisualStyleBackColor = True
        '
        'labelLinkToFolder
        '
        Me.labelLinkToFolder.AutoSize = True
        Me.labelLinkToFolder.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLinkToFolder.LinkColor = System.Drawing.Color.Black
        Me.labelLinkToFolder.Location = New System.Drawing.Point(155, 52)
        Me.labelLinkToFolder.Name = "labelLinkToFolder"
        Me.labelLinkToFolder.Size = New System.Drawing.Size(130, 13)
        Me.labelLinkToFolder.TabIndex = 401
        Me.labelLinkToFolder.TabStop = True
        Me.labelLinkToFolder.Text = "C:/link_monitor/work/logs"
        Me.labelLinkToFolder.VisitedLinkColor = System.Drawing.Color.Blue
        '
        'labelFileName
        '
        Me.labelFileName.AutoSize = True
        Me.labelFileName.Location = New System.Drawing.Point(155, 77)
        Me.labelFileName.Name = "labelFileName"
        Me.labelFileName.Size = New System.Drawing.Size(151, 13)
        Me.labelFileName.TabIndex = 400
        Me.labelFileName.Text = """240220_120000 link log.csv"""
        '
        'formLinkMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(918, 695)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnBack)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 400)
        Me.Name = "formLinkMonitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "NEO+ Ethernet Link Monitor"
        CType(Me.numTestInterval, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.panetTestConfig.ResumeLayout(False)
        Me.panetTestConfig.PerformLayout()
        CType(Me.numPacketSize, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TimerRefresco As System.Windows.Forms.Timer
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents numTestInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents numPacketSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnStartStop As System.Windows.Forms.Button
    Friend WithEvents panetTestConfig As System.Windows.Forms.Panel
    Friend WithEvents labelSpeed As System.Windows.Forms.Label
    Friend WithEvents labelStatus As System.Windows.Forms.Label
    Friend WithEvents labelTestDuration As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents labelLinkToFolder As System.Windows.Forms.LinkLabel
    Friend WithEvents checkLogEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents labelFileName As System.Windows.Forms.Label
    Friend WithEvents dgStats As System.Windows.Forms.DataGridView
    Friend WithEvents colTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colITotal As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterval1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterval2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterval3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterval4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterval5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterval6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterval7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterval8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterval9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colInterval10 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

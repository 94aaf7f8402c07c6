<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formI2CMonitor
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formI2CMonitor))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.dgStats = New System.Windows.Forms.DataGridView()
        Me.btnResetStats = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.rbStatsRun = New System.Windows.Forms.RadioButton()
        Me.rbStatsStop = New System.Windows.Forms.RadioButton()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbViewGlobals = New System.Windows.Forms.RadioButton()
        Me.rbViewBranches = New System.Windows.Forms.RadioButton()
        Me.colTimestamp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTotalOps = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colRecover = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ic_tx_ok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ic_rx_ok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ic_tx_err = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_ic_rx_err = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_total_tx_ok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_total_rx_ok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_total_tx_err = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_total_rx_err = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_r0_ok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_r0_err = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_r1_ok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_r1_err = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_r2_ok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_r2_err = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_r3_ok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_r3_err = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_r4_ok = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.col_r4_err = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1.SuspendLayout()
        CType(Me.dgStats, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(1185, 384)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 28
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.dgStats)
        Me.Panel1.Location = New System.Drawing.Point(12, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1322, 361)
        Me.Panel1.TabIndex = 29
        '
        'dgStats
        '
        Me.dgStats.AllowUserToAddRows = False
        Me.dgStats.AllowUserToDeleteRows = False
        Me.dgStats.AllowUserToResizeRows = False
        Me.dgStats.BackgroundColor = System.Drawing.Color.Silver
        Me.dgStats.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgStats.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgStats.ColumnHeadersHeight = 26
        Me.dgStats.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgStats.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTimestamp, Me.colTotalOps, Me.colRecover, Me.col_ic_tx_ok, Me.col_ic_rx_ok, Me.col_ic_tx_err, Me.col_ic_rx_err, Me.col_total_tx_ok, Me.col_total_rx_ok, Me.col_total_tx_err, Me.col_total_rx_err, Me.col_r0_ok, Me.col_r0_err, Me.col_r1_ok, Me.col_r1_err, Me.col_r2_ok, Me.col_r2_err, Me.col_r3_ok, Me.col_r3_err, Me.col_r4_ok, Me.col_r4_err})
        Me.dgStats.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgStats.Location = New System.Drawing.Point(0, 0)
        Me.dgStats.MultiSelect = False
        Me.dgStats.Name = "dgStats"
        Me.dgStats.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgStats.RowHeadersVisible = False
        Me.dgStats.RowHeadersWidth = 47
        Me.dgStats.Size = New System.Drawing.Size(1322, 361)
        Me.dgStats.TabIndex = 32
        '
        'btnResetStats
        '
        Me.btnResetStats.Location = New System.Drawing.Point(289, 4)
        Me.btnResetStats.Name = "btnResetStats"
        Me.btnResetStats.Size = New System.Drawing.Size(138, 23)
        Me.btnResetStats.TabIndex = 30
        Me.btnResetStats.Text = "Reset Stats"
        Me.btnResetStats.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'rbStatsRun
        '
        Me.rbStatsRun.AutoSize = True
        Me.rbStatsRun.Checked = True
        Me.rbStatsRun.Location = New System.Drawing.Point(98, 7)
        Me.rbStatsRun.Name = "rbStatsRun"
        Me.rbStatsRun.Size = New System.Drawing.Size(45, 17)
        Me.rbStatsRun.TabIndex = 31
        Me.rbStatsRun.TabStop = True
        Me.rbStatsRun.Text = "Run"
        Me.rbStatsRun.UseVisualStyleBackColor = True
        '
        'rbStatsStop
        '
        Me.rbStatsStop.AutoSize = True
        Me.rbStatsStop.Location = New System.Drawing.Point(149, 7)
        Me.rbStatsStop.Name = "rbStatsStop"
        Me.rbStatsStop.Size = New System.Drawing.Size(47, 17)
        Me.rbStatsStop.TabIndex = 31
        Me.rbStatsStop.Text = "Stop"
        Me.rbStatsStop.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(23, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(69, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Stats control:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.btnResetStats)
        Me.Panel2.Controls.Add(Me.rbStatsStop)
        Me.Panel2.Controls.Add(Me.rbStatsRun)
        Me.Panel2.Location = New System.Drawing.Point(367, 12)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(447, 30)
        Me.Panel2.TabIndex = 33
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.Label2)
        Me.Panel3.Controls.Add(Me.rbViewGlobals)
        Me.Panel3.Controls.Add(Me.rbViewBranches)
        Me.Panel3.Location = New System.Drawing.Point(12, 12)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(349, 30)
        Me.Panel3.TabIndex = 34
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 13)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "View mode:"
        '
        'rbViewGlobals
        '
        Me.rbViewGlobals.AutoSize = True
        Me.rbViewGlobals.Checked = True
        Me.rbViewGlobals.Location = New System.Drawing.Point(87, 7)
        Me.rbViewGlobals.Name = "rbViewGlobals"
        Me.rbViewGlobals.Size = New System.Drawing.Size(99, 17)
        Me.rbViewGlobals.TabIndex = 33
        Me.rbViewGlobals.TabStop = True
        Me.rbViewGlobals.Text = "Global counters"
        Me.rbViewGlobals.UseVisualStyleBackColor = True
        '
        'rbViewBranches
        '
        Me.rbViewBranches.AutoSize = True
        Me.rbViewBranches.Location = New System.Drawing.Point(192, 7)
        Me.rbViewBranches.Name = "rbViewBranches"
        Me.rbViewBranches.Size = New System.Drawing.Size(119, 17)
        Me.rbViewBranches.TabIndex = 34
        Me.rbViewBranches.Text = "Per Branches Detail"
        Me.rbViewBranches.UseVisualStyleBackColor = True
        '
        'colTimestamp
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colTimestamp.DefaultCellStyle = DataGridViewCellStyle2
        Me.colTimestamp.HeaderText = "Timestamp (sec)"
        Me.colTimestamp.MaxInputLength = 10
        Me.colTimestamp.MinimumWidth = 6
        Me.colTimestamp.Name = "colTimestamp"
        Me.colTimestamp.ReadOnly = True
        Me.colTimestamp.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colTotalOps
        '
        Me.colTotalOps.HeaderText = "Total I2C Ops"
        Me.colTotalOps.Name = "colTotalOps"
        Me.colTotalOps.ReadOnly = True
        '
        'colRecover
        '
        Me.colRecover.HeaderText = "I2C Recovers"
        Me.colRecover.Name = "colRecover"
        Me.colRecover.ReadOnly = True
        Me.colRecover.Width = 80
        '
        'col_ic_tx_ok
        '
        Me.col_ic_tx_ok.HeaderText = "IC Tx Ok"
        Me.col_ic_tx_ok.Name = "col_ic_tx_ok"
        Me.col_ic_tx_ok.ReadOnly = True
        Me.col_ic_tx_ok.Width = 80
        '
        'col_ic_rx_ok
        '
        Me.col_ic_rx_ok.HeaderText = "IC Rx Ok"
        Me.col_ic_rx_ok.Name = "col_ic_rx_ok"
        Me.col_ic_rx_ok.ReadOnly = True
        Me.col_ic_rx_ok.Width = 80
        '
        'col_ic_tx_err
        '
        Me.col_ic_tx_err.HeaderText = "IC Tx Error"
        Me.col_ic_tx_err.Name = "col_ic_tx_err"
        Me.col_ic_tx_err.ReadOnly = True
        Me.col_ic_tx_err.Width = 80
        '
        'col_ic_rx_err
        '
        Me.col_ic_rx_err.HeaderText = "IC Rx Error"
        Me.col_ic_rx_err.Name = "col_ic_rx_err"
        Me.col_ic_rx_err.ReadOnly = True
        Me.col_ic_rx_err.Width = 80
        '
        'col_total_tx_ok
        '
        Me.col_total_tx_ok.HeaderText = "Tx Ok (all)"
        Me.col_total_tx_ok.Name = "col_total_tx_ok"
        Me.col_total_tx_ok.ReadOnly = True
        '
        'col_total_rx_ok
        '
        Me.col_total_rx_ok.HeaderText = "Rx Ok (all)"
        Me.col_total_rx_ok.Name = "col_total_rx_ok"
        Me.col_total_rx_ok.ReadOnly = True
        '
        'col_total_tx_err
        '
        Me.col_total_tx_err.HeaderText = "Tx Error (all)"
        Me.col_total_tx_err.Name = "col_total_tx_err"
        Me.col_total_tx_err.ReadOnly = True
        '
        'col_total_rx_err
        '
        Me.col_total_rx_err.HeaderText = "Rx Error (all)"
        Me.col_total_rx_err.Name = "col_total_rx_err"
        Me.col_total_rx_err.ReadOnly = True
        '
        'col_r0_ok
        '
        Me.col_r0_ok.HeaderText = "Rama 0 Ok"
        Me.col_r0_ok.Name = "col_r0_ok"
        Me.col_r0_ok.ReadOnly = True
        Me.col_r0_ok.Visible = False
        Me.col_r0_ok.Width = 80
        '
        'col_r0_err
        '
        Me.col_r0_err.HeaderText = "Rama 0 Error"
        Me.col_r0_err.Name = "col_r0_err"
        Me.col_r0_err.ReadOnly = True
        Me.col_r0_err.Visible = False
        Me.col_r0_err.Width = 80
        '
        'col_r1_ok
        '
        Me.col_r1_ok.HeaderText = "Rama 1 Ok"
        Me.col_r1_ok.Name = "col_r1_ok"
        Me.col_r1_ok.ReadOnly = True
        Me.col_r1_ok.Visible = False
        Me.col_r1_ok.Width = 80
        '
        'col_r1_err
        '
        Me.col_r1_err.HeaderText = "Rama 1 Error"
        Me.col_r1_err.Name = "col_r1_err"
        Me.col_r1_err.ReadOnly = True
        Me.col_r1_err.Visible = False
        Me.col_r1_err.Width = 80
        '
        'col_r2_ok
        '
        Me.col_r2_ok.HeaderText = "Rama 2 Ok"
        Me.col_r2_ok.Name = "col_r2_ok"
        Me.col_r2_ok.ReadOnly = True
        Me.col_r2_ok.Visible = False
        Me.col_r2_ok.Width = 80
        '
        'col_r2_err
        '
        Me.col_r2_err.HeaderText = "Rama 2 Error"
        Me.col_r2_err.Name = "col_r2_err"
        Me.col_r2_err.ReadOnly = True
        Me.col_r2_err.Visible = False
        Me.col_r2_err.Width = 80
        '
        'col_r3_ok
        '
        Me.col_r3_ok.HeaderText = "Rama 3 Ok"
        Me.col_r3_ok.Name = "col_r3_ok"
        Me.col_r3_ok.ReadOnly = True
        Me.col_r3_ok.Visible = False
        Me.col_r3_ok.Width = 80
        '
        'col_r3_err
        '
        Me.col_r3_err.HeaderText = "Rama 3 Error"
        Me.col_r3_err.Name = "col_r3_err"
        Me.col_r3_err.ReadOnly = True
        Me.col_r3_err.Visible = False
        Me.col_r3_err.Width = 80
        '
        'col_r4_ok
        '
        Me.col_r4_ok.HeaderText = "Rama 4 ok"
        Me.col_r4_ok.Name = "col_r4_ok"
        Me.col_r4_ok.ReadOnly = True
        Me.col_r4_ok.Visible = False
        Me.col_r4_ok.Width = 80
        '
        'col_r4_err
        '
        Me.col_r4_err.HeaderText = "Rama 4 Error"
        Me.col_r4_err.Name = "col_r4_err"
        Me.col_r4_err.ReadOnly = True
        Me.col_r4_err.Visible = False
        Me.col_r4_err.Width = 80
        '
        'formI2CMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1357, 423)
        Me.Controls.Add(Me.Panel3)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnBack)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(527, 361)
        Me.Name = "formI2CMonitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "I2C Monitor"
        Me.Panel1.ResumeLayout(False)
        CType(Me.dgStats, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents dgStats As System.Windows.Forms.DataGridView
    Friend WithEvents btnResetStats As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents rbStatsRun As System.Windows.Forms.RadioButton
    Friend WithEvents rbStatsStop As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents rbViewGlobals As System.Windows.Forms.RadioButton
    Friend WithEvents rbViewBranches As System.Windows.Forms.RadioButton
    Friend WithEvents colTimestamp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTotalOps As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRecover As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ic_tx_ok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ic_rx_ok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ic_tx_err As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_ic_rx_err As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_total_tx_ok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_total_rx_ok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_total_tx_err As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_total_rx_err As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r0_ok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r0_err As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r1_ok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r1_err As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r2_ok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r2_err As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r3_ok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r3_err As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r4_ok As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents col_r4_err As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

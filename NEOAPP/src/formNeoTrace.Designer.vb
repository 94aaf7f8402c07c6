<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formNeoTrace
    Inherits Form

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
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formNeoTrace))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnBack = New System.Windows.Forms.Button
        Me.groupBoxTraces = New System.Windows.Forms.GroupBox
        Me.dgTraces = New System.Windows.Forms.DataGridView
        Me.colTraceNum = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTimestamp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTraceIp = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTraceText = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnAddDevice = New System.Windows.Forms.Button
        Me.btnReset = New System.Windows.Forms.Button
        Me.btnPing = New System.Windows.Forms.Button
        Me.checkRxEnabled = New System.Windows.Forms.CheckBox
        Me.TimerSuscriptionReminder = New System.Windows.Forms.Timer(Me.components)
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer
        Me.SplitContainerDown = New System.Windows.Forms.SplitContainer
        Me.groupBoxTraces.SuspendLayout()
        CType(Me.dgTraces, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        CType(Me.SplitContainerDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDown.Panel1.SuspendLayout()
        Me.SplitContainerDown.Panel2.SuspendLayout()
        Me.SplitContainerDown.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(771, 13)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 29
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'groupBoxTraces
        '
        Me.groupBoxTraces.Controls.Add(Me.dgTraces)
        Me.groupBoxTraces.Dock = System.Windows.Forms.DockStyle.Fill
        Me.groupBoxTraces.Location = New System.Drawing.Point(0, 0)
        Me.groupBoxTraces.Name = "groupBoxTraces"
        Me.groupBoxTraces.Padding = New System.Windows.Forms.Padding(2, 10, 2, 2)
        Me.groupBoxTraces.Size = New System.Drawing.Size(869, 461)
        Me.groupBoxTraces.TabIndex = 34
        Me.groupBoxTraces.TabStop = False
        Me.groupBoxTraces.Text = "Received Traces"
        '
        'dgTraces
        '
        Me.dgTraces.AllowUserToAddRows = False
        Me.dgTraces.AllowUserToDeleteRows = False
        Me.dgTraces.AllowUserToResizeRows = False
        Me.dgTraces.BackgroundColor = System.Drawing.Color.Silver
        Me.dgTraces.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgTraces.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgTraces.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgTraces.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTraceNum, Me.colTimestamp, Me.colTraceIp, Me.colTraceText})
        Me.dgTraces.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTraces.Location = New System.Drawing.Point(2, 23)
        Me.dgTraces.Name = "dgTraces"
        Me.dgTraces.ReadOnly = True
        Me.dgTraces.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Single
        Me.dgTraces.RowHeadersVisible = False
        Me.dgTraces.Size = New System.Drawing.Size(865, 436)
        Me.dgTraces.TabIndex = 33
        '
        'colTraceNum
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colTraceNum.DefaultCellStyle = DataGridViewCellStyle1
        Me.colTraceNum.HeaderText = "Num"
        Me.colTraceNum.MaxInputLength = 10
        Me.colTraceNum.Name = "colTraceNum"
        Me.colTraceNum.ReadOnly = True
        Me.colTraceNum.Width = 60
        '
        'colTimestamp
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colTimestamp.DefaultCellStyle = DataGridViewCellStyle2
        Me.colTimestamp.HeaderText = "Timestamp"
        Me.colTimestamp.MaxInputLength = 60
        Me.colTimestamp.Name = "colTimestamp"
        Me.colTimestamp.ReadOnly = True
        Me.colTimestamp.Width = 120
        '
        'colTraceIp
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colTraceIp.DefaultCellStyle = DataGridViewCellStyle3
        Me.colTraceIp.HeaderText = "Device IP"
        Me.colTraceIp.MaxInputLength = 32
        Me.colTraceIp.Name = "colTraceIp"
        Me.colTraceIp.ReadOnly = True
        Me.colTraceIp.Width = 110
        '
        'colTraceText
        '
        Me.colTraceText.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colTraceText.HeaderText = "Trace"
        Me.colTraceText.MaxInputLength = 500
        Me.colTraceText.Name = "colTraceText"
        Me.colTraceText.ReadOnly = True
        '
        'btnAddDevice
        '
        Me.btnAddDevice.Enabled = False
        Me.btnAddDevice.Location = New System.Drawing.Point(768, 5)
        Me.btnAddDevice.Name = "btnAddDevice"
        Me.btnAddDevice.Size = New System.Drawing.Size(75, 23)
        Me.btnAddDevice.TabIndex = 35
        Me.btnAddDevice.Text = "Add Device"
        Me.btnAddDevice.UseVisualStyleBackColor = True
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnReset.ForeColor = System.Drawing.Color.Navy
        Me.btnReset.Location = New System.Drawing.Point(35, 8)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(75, 23)
        Me.btnReset.TabIndex = 35
        Me.btnReset.Text = "Clear table"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnPing
        '
        Me.btnPing.Location = New System.Drawing.Point(116, 8)
        Me.btnPing.Name = "btnPing"
        Me.btnPing.Size = New System.Drawing.Size(75, 23)
        Me.btnPing.TabIndex = 35
        Me.btnPing.Text = "Ping"
        Me.btnPing.UseVisualStyleBackColor = True
        '
        'checkRxEnabled
        '
        Me.checkRxEnabled.AutoSize = True
        Me.checkRxEnabled.Checked = True
        Me.checkRxEnabled.CheckState = System.Windows.Forms.CheckState.Checked
        Me.checkRxEnabled.Location = New System.Drawing.Point(203, 13)
        Me.checkRxEnabled.Name = "checkRxEnabled"
        Me.checkRxEnabled.Size = New System.Drawing.Size(142, 17)
        Me.checkRxEnabled.TabIndex = 36
        Me.checkRxEnabled.Text = "Trace reception enabled"
        Me.checkRxEnabled.UseVisualStyleBackColor = True
        '
        'TimerSuscriptionReminder
        '
        Me.TimerSuscriptionReminder.Enabled = True
        Me.TimerSuscriptionReminder.Interval = 5000
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerMain.IsSplitterFixed = True
        Me.SplitContainerMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerMain.Name = "SplitContainerMain"
        Me.SplitContainerMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.btnAddDevice)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SplitContainerDown)
        Me.SplitContainerMain.Size = New System.Drawing.Size(869, 541)
        Me.SplitContainerMain.SplitterDistance = 35
        Me.SplitContainerMain.SplitterWidth = 2
        Me.SplitContainerMain.TabIndex = 37
        '
        'SplitContainerDown
        '
        Me.SplitContainerDown.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerDown.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerDown.IsSplitterFixed = True
        Me.SplitContainerDown.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerDown.Name = "SplitContainerDown"
        Me.SplitContainerDown.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerDown.Panel1
        '
        Me.SplitContainerDown.Panel1.Controls.Add(Me.groupBoxTraces)
        '
        'SplitContainerDown.Panel2
        '
        Me.SplitContainerDown.Panel2.Controls.Add(Me.btnReset)
        Me.SplitContainerDown.Panel2.Controls.Add(Me.checkRxEnabled)
        Me.SplitContainerDown.Panel2.Controls.Add(Me.btnPing)
        Me.SplitContainerDown.Panel2.Controls.Add(Me.btnBack)
        Me.SplitContainerDown.Size = New System.Drawing.Size(869, 504)
        Me.SplitContainerDown.SplitterDistance = 461
        Me.SplitContainerDown.SplitterWidth = 2
        Me.SplitContainerDown.TabIndex = 0
        '
        'formNeoTrace
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(869, 541)
        Me.Controls.Add(Me.SplitContainerMain)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.SizableToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(600, 500)
        Me.Name = "formNeoTrace"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Neo debug trace"
        Me.groupBoxTraces.ResumeLayout(False)
        CType(Me.dgTraces, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.ResumeLayout(False)
        Me.SplitContainerDown.Panel1.ResumeLayout(False)
        Me.SplitContainerDown.Panel2.ResumeLayout(False)
        Me.SplitContainerDown.Panel2.PerformLayout()
        CType(Me.SplitContainerDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerDown.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents groupBoxTraces As System.Windows.Forms.GroupBox
    Friend WithEvents dgTraces As System.Windows.Forms.DataGridView
    Friend WithEvents btnAddDevice As System.Windows.Forms.Button
    Friend WithEvents btnReset As System.Windows.Forms.Button
    Friend WithEvents btnPing As System.Windows.Forms.Button
    Friend WithEvents colTraceNum As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTimestamp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTraceIp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTraceText As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents checkRxEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents TimerSuscriptionReminder As System.Windows.Forms.Timer
    Friend WithEvents SplitContainerMain As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerDown As System.Windows.Forms.SplitContainer
End Class

' View of formMeasurements (the amplifier measurements panel).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formMeasurements
    Inherits System.Windows.Forms.Form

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

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgMeasurements = New System.Windows.Forms.DataGridView()
        Me.colOutput = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colVoltage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colCurrent = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colImpedance = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgMeasurements, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgMeasurements)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(813, 498)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Amplifier Measurements"
        '
        'dgMeasurements
        '
        Me.dgMeasurements.AllowUserToAddRows = False
        Me.dgMeasurements.AllowUserToDeleteRows = False
        Me.dgMeasurements.AllowUserToResizeRows = False
        Me.dgMeasurements.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgMeasurements.BackgroundColor = System.Drawing.Color.Silver
        Me.dgMeasurements.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgMeasurements.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgMeasurements.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colOutput, Me.colVoltage, Me.colCurrent, Me.colImpedance})
        Me.dgMeasurements.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgMeasurements.Location = New System.Drawing.Point(3, 16)
        Me.dgMeasurements.MultiSelect = False
        Me.dgMeasurements.Name = "dgMeasurements"
        Me.dgMeasurements.ReadOnly = True
        Me.dgMeasurements.RowHeadersVisible = False
        Me.dgMeasurements.Size = New System.Drawing.Size(807, 479)
        Me.dgMeasurements.TabIndex = 0
        '
        'colOutput
        '
        Me.colOutput.HeaderText = "Output"
        Me.colOutput.Name = "colOutput"
        Me.colOutput.ReadOnly = True
        '
        'colVoltage
        '
        Me.colVoltage.HeaderText = "Voltage (V)"
        Me.colVoltage.Name = "colVoltage"
        Me.colVoltage.ReadOnly = True
        '
        'colCurrent
        '
        Me.colCurrent.HeaderText = "Current (A)"
        Me.colCurrent.Name = "colCurrent"
        Me.colCurrent.ReadOnly = True
        '
        'colImpedance
        '
        Me.colImpedance.HeaderText = "Impedance (Ohm)"
        Me.colImpedance.Name = "colImpedance"
        Me.colImpedance.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnBack)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 498)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(813, 46)
        Me.Panel1.TabIndex = 1
        '
        'btnBack
        '
        Me.btnBack.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(727, 10)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 0
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 500
        '
        'formMeasurements
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(813, 544)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(500, 300)
        Me.Name = "formMeasurements"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Measurements"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgMeasurements, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgMeasurements As System.Windows.Forms.DataGridView
    Friend WithEvents colOutput As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colVoltage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCurrent As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colImpedance As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class

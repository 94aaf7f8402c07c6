<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ptpConfigure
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbSlaveOnly = New System.Windows.Forms.CheckBox
        Me.numDomain = New System.Windows.Forms.NumericUpDown
        Me.numPriority1 = New System.Windows.Forms.NumericUpDown
        Me.numPriority2 = New System.Windows.Forms.NumericUpDown
        Me.numLogAnnounceInterval = New System.Windows.Forms.NumericUpDown
        Me.numLogSyncInterval = New System.Windows.Forms.NumericUpDown
        Me.numLogMinDelayReqInterval = New System.Windows.Forms.NumericUpDown
        Me.numAnnounceRxTimeout = New System.Windows.Forms.NumericUpDown
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnApply = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.numDomain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPriority1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPriority2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLogAnnounceInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLogSyncInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLogMinDelayReqInterval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAnnounceRxTimeout, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(103, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Slave Only:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(118, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(46, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Domain:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(114, 72)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(50, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Priority 1:"
        '
        'cbSlaveOnly
        '
        Me.cbSlaveOnly.AutoSize = True
        Me.cbSlaveOnly.Location = New System.Drawing.Point(166, 20)
        Me.cbSlaveOnly.Name = "cbSlaveOnly"
        Me.cbSlaveOnly.Size = New System.Drawing.Size(67, 17)
        Me.cbSlaveOnly.TabIndex = 3
        Me.cbSlaveOnly.Text = "Disabled"
        Me.cbSlaveOnly.UseVisualStyleBackColor = True
        '
        'numDomain
        '
        Me.numDomain.Location = New System.Drawing.Point(166, 43)
        Me.numDomain.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numDomain.Name = "numDomain"
        Me.numDomain.Size = New System.Drawing.Size(54, 20)
        Me.numDomain.TabIndex = 4
        '
        'numPriority1
        '
        Me.numPriority1.Location = New System.Drawing.Point(166, 69)
        Me.numPriority1.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numPriority1.Name = "numPriority1"
        Me.numPriority1.Size = New System.Drawing.Size(54, 20)
        Me.numPriority1.TabIndex = 5
        '
        'numPriority2
        '
        Me.numPriority2.Location = New System.Drawing.Point(166, 96)
        Me.numPriority2.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numPriority2.Name = "numPriority2"
        Me.numPriority2.Size = New System.Drawing.Size(54, 20)
        Me.numPriority2.TabIndex = 6
        '
        'numLogAnnounceInterval
        '
        Me.numLogAnnounceInterval.Location = New System.Drawing.Point(166, 123)
        Me.numLogAnnounceInterval.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.numLogAnnounceInterval.Minimum = New Decimal(New Integer() {128, 0, 0, System.Int32.MinValue})
        Me.numLogAnnounceInterval.Name = "numLogAnnounceInterval"
        Me.numLogAnnounceInterval.Size = New System.Drawing.Size(54, 20)
        Me.numLogAnnounceInterval.TabIndex = 7
        '
        'numLogSyncInterval
        '
        Me.numLogSyncInterval.Location = New System.Drawing.Point(166, 150)
        Me.numLogSyncInterval.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.numLogSyncInterval.Minimum = New Decimal(New Integer() {128, 0, 0, System.Int32.MinValue})
        Me.numLogSyncInterval.Name = "numLogSyncInterval"
        Me.numLogSyncInterval.Size = New System.Drawing.Size(54, 20)
        Me.numLogSyncInterval.TabIndex = 8
        '
        'numLogMinDelayReqInterval
        '
        Me.numLogMinDelayReqInterval.Location = New System.Drawing.Point(166, 177)
        Me.numLogMinDelayReqInterval.Maximum = New Decimal(New Integer() {127, 0, 0, 0})
        Me.numLogMinDelayReqInterval.Minimum = New Decimal(New Integer() {128, 0, 0, System.Int32.MinValue})
        Me.numLogMinDelayReqInterval.Name = "numLogMinDelayReqInterval"
        Me.numLogMinDelayReqInterval.Size = New System.Drawing.Size(54, 20)
        Me.numLogMinDelayReqInterval.TabIndex = 9
        '
        'numAnnounceRxTimeout
        '
        Me.numAnnounceRxTimeout.Location = New System.Drawing.Point(166, 204)
        Me.numAnnounceRxTimeout.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numAnnounceRxTimeout.Name = "numAnnounceRxTimeout"
        Me.numAnnounceRxTimeout.Size = New System.Drawing.Size(54, 20)
        Me.numAnnounceRxTimeout.TabIndex = 10
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(114, 99)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 11
        Me.Label4.Text = "Priority 2:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(46, 126)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(118, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "Log Announce Interval:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(71, 153)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 13)
        Me.Label6.TabIndex = 13
        Me.Label6.Text = "Log Sync Interval:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(25, 180)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(139, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Log Min Delay Req Interval:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(48, 207)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(116, 13)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Announce Rx Timeout:"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(194, 242)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(63, 23)
        Me.btnApply.TabIndex = 16
        Me.btnApply.Text = "Apply"
        Me.btnApply.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(125, 242)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(63, 23)
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Close"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'ptpConfigure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(269, 276)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numAnnounceRxTimeout)
        Me.Controls.Add(Me.numLogMinDelayReqInterval)
        Me.Controls.Add(Me.numLogSyncInterval)
        Me.Controls.Add(Me.numLogAnnounceInterval)
        Me.Controls.Add(Me.numPriority2)
        Me.Controls.Add(Me.numPriority1)
        Me.Controls.Add(Me.numDomain)
        Me.Controls.Add(Me.cbSlaveOnly)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MinimumSize = New System.Drawing.Size(285, 315)
        Me.Name = "ptpConfigure"
        Me.Text = "PTP Configuration"
        CType(Me.numDomain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPriority1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPriority2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLogAnnounceInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLogSyncInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLogMinDelayReqInterval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAnnounceRxTimeout, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cbSlaveOnly As System.Windows.Forms.CheckBox
    Friend WithEvents numDomain As System.Windows.Forms.NumericUpDown
    Friend WithEvents numPriority1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numPriority2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLogAnnounceInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLogSyncInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents numLogMinDelayReqInterval As System.Windows.Forms.NumericUpDown
    Friend WithEvents numAnnounceRxTimeout As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents btnApply As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class

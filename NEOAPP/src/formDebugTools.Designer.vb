<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formDebugTools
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formDebugTools))
        Me.chkRemoteMaintenance = New System.Windows.Forms.CheckBox()
        Me.ButtonDebug3 = New System.Windows.Forms.Button()
        Me.ButtonDebug2 = New System.Windows.Forms.Button()
        Me.ButtonDebug1 = New System.Windows.Forms.Button()
        Me.btnHercules = New System.Windows.Forms.Button()
        Me.btnPrintLogEntries = New System.Windows.Forms.Button()
        Me.btnTrace = New System.Windows.Forms.Button()
        Me.btnSimeTest = New System.Windows.Forms.Button()
        Me.btnCobranetInfo = New System.Windows.Forms.Button()
        Me.btnAdauTest = New System.Windows.Forms.Button()
        Me.numTestValue1 = New System.Windows.Forms.NumericUpDown()
        Me.btnPrioConfig = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnLinkMonitor = New System.Windows.Forms.Button()
        Me.btnI2CMonitor = New System.Windows.Forms.Button()
        CType(Me.numTestValue1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'chkRemoteMaintenance
        '
        Me.chkRemoteMaintenance.AutoSize = true
        Me.chkRemoteMaintenance.Location = New System.Drawing.Point(15, 217)
        Me.chkRemoteMaintenance.Name = "chkRemoteMaintenance"
        Me.chkRemoteMaintenance.Size = New System.Drawing.Size(107, 17)
        Me.chkRemoteMaintenance.TabIndex = 6
        Me.chkRemoteMaintenance.Text = "Remote Mainten."
        Me.chkRemoteMaintenance.UseVisualStyleBackColor = true
        '
        'ButtonDebug3
        '
        Me.ButtonDebug3.BackColor = System.Drawing.Color.Silver
        Me.ButtonDebug3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDebug3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDebug3.Location = New System.Drawing.Point(20, 114)
        Me.ButtonDebug3.Name = "ButtonDebug3"
        Me.ButtonDebug3.Size = New System.Drawing.Size(94, 24)
        Me.ButtonDebug3.TabIndex = 4
        Me.ButtonDebug3.Text = "Debug CMD 3"
        Me.ButtonDebug3.UseVisualStyleBackColor = false
        '
        'ButtonDebug2
        '
        Me.ButtonDebug2.BackColor = System.Drawing.Color.Silver
        Me.ButtonDebug2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDebug2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDebug2.Location = New System.Drawing.Point(20, 89)
        Me.ButtonDebug2.Name = "ButtonDebug2"
        Me.ButtonDebug2.Size = New System.Drawing.Size(94, 24)
        Me.ButtonDebug2.TabIndex = 3
        Me.ButtonDebug2.Text = "Debug CMD 2"
        Me.ButtonDebug2.UseVisualStyleBackColor = false
        '
        'ButtonDebug1
        '
        Me.ButtonDebug1.BackColor = System.Drawing.Color.Silver
        Me.ButtonDebug1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDebug1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ButtonDebug1.Location = New System.Drawing.Point(20, 64)
        Me.ButtonDebug1.Name = "ButtonDebug1"
        Me.ButtonDebug1.Size = New System.Drawing.Size(94, 24)
        Me.ButtonDebug1.TabIndex = 2
        Me.ButtonDebug1.Text = "Debug CMD 1"
        Me.ButtonDebug1.UseVisualStyleBackColor = false
        '
        'btnHercules
        '
        Me.btnHercules.BackColor = System.Drawing.Color.Silver
        Me.btnHercules.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHercules.Location = New System.Drawing.Point(12, 174)
        Me.btnHercules.Name = "btnHercules"
        Me.btnHercules.Size = New System.Drawing.Size(118, 24)
        Me.btnHercules.TabIndex = 5
        Me.btnHercules.Text = "UDP Socket Tool"
        Me.btnHercules.UseVisualStyleBackColor = false
        '
        'btnPrintLogEntries
        '
        Me.btnPrintLogEntries.BackColor = System.Drawing.Color.Silver
        Me.btnPrintLogEntries.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrintLogEntries.Location = New System.Drawing.Point(20, 167)
        Me.btnPrintLogEntries.Name = "btnPrintLogEntries"
        Me.btnPrintLogEntries.Size = New System.Drawing.Size(94, 24)
        Me.btnPrintLogEntries.TabIndex = 5
        Me.btnPrintLogEntries.Text = "Print Log Entries"
        Me.btnPrintLogEntries.UseVisualStyleBackColor = false
        '
        'btnTrace
        '
        Me.btnTrace.BackColor = System.Drawing.Color.Silver
        Me.btnTrace.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTrace.Location = New System.Drawing.Point(12, 147)
        Me.btnTrace.Name = "btnTrace"
        Me.btnTrace.Size = New System.Drawing.Size(118, 24)
        Me.btnTrace.TabIndex = 4
        Me.btnTrace.Text = "Debug Tracer"
        Me.btnTrace.UseVisualStyleBackColor = false
        '
        'btnSimeTest
        '
        Me.btnSimeTest.BackColor = System.Drawing.Color.Silver
        Me.btnSimeTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSimeTest.ForeColor = System.Drawing.Color.Black
        Me.btnSimeTest.Location = New System.Drawing.Point(12, 38)
        Me.btnSimeTest.Name = "btnSimeTest"
        Me.btnSimeTest.Size = New System.Drawing.Size(118, 24)
        Me.btnSimeTest.TabIndex = 0
        Me.btnSimeTest.Text = "SimeTest"
        Me.btnSimeTest.UseVisualStyleBackColor = false
        '
        'btnCobranetInfo
        '
        Me.btnCobranetInfo.BackColor = System.Drawing.Color.Silver
        Me.btnCobranetInfo.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCobranetInfo.Location = New System.Drawing.Point(12, 65)
        Me.btnCobranetInfo.Name = "btnCobranetInfo"
        Me.btnCobranetInfo.Size = New System.Drawing.Size(118, 24)
        Me.btnCobranetInfo.TabIndex = 1
        Me.btnCobranetInfo.Text = "Cobranet"
        Me.btnCobranetInfo.UseVisualStyleBackColor = false
        '
        'btnAdauTest
        '
        Me.btnAdauTest.BackColor = System.Drawing.Color.Silver
        Me.btnAdauTest.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdauTest.Location = New System.Drawing.Point(12, 92)
        Me.btnAdauTest.Name = "btnAdauTest"
        Me.btnAdauTest.Size = New System.Drawing.Size(118, 24)
        Me.btnAdauTest.TabIndex = 2
        Me.btnAdauTest.Text = "Adau Test"
        Me.btnAdauTest.UseVisualStyleBackColor = false
        '
        'numTestValue1
        '
        Me.numTestValue1.Location = New System.Drawing.Point(26, 41)
        Me.numTestValue1.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numTestValue1.Name = "numTestValue1"
        Me.numTestValue1.Size = New System.Drawing.Size(82, 20)
        Me.numTestValue1.TabIndex = 1
        Me.numTestValue1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTestValue1.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnPrioConfig
        '
        Me.btnPrioConfig.AutoSize = true
        Me.btnPrioConfig.BackColor = System.Drawing.Color.Silver
        Me.btnPrioConfig.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnPrioConfig.Location = New System.Drawing.Point(12, 119)
        Me.btnPrioConfig.Name = "btnPrioConfig"
        Me.btnPrioConfig.Size = New System.Drawing.Size(118, 25)
        Me.btnPrioConfig.TabIndex = 3
        Me.btnPrioConfig.Text = "PrioNet"
        Me.btnPrioConfig.UseVisualStyleBackColor = false
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(910, 600)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 82
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = true
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.Gray
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnI2CMonitor)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnSimeTest)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnPrioConfig)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnAdauTest)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnLinkMonitor)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnHercules)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnCobranetInfo)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnTrace)
        Me.SplitContainer1.Panel1.Padding = New System.Windows.Forms.Padding(5, 5, 5, 15)
        Me.SplitContainer1.Panel1MinSize = 120
        Me.SplitContainer1.Size = New System.Drawing.Size(996, 639)
        Me.SplitContainer1.SplitterDistance = 146
        Me.SplitContainer1.TabIndex = 83
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ButtonDebug3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.chkRemoteMaintenance)
        Me.Panel1.Controls.Add(Me.numTestValue1)
        Me.Panel1.Controls.Add(Me.ButtonDebug2)
        Me.Panel1.Controls.Add(Me.btnPrintLogEntries)
        Me.Panel1.Controls.Add(Me.ButtonDebug1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(5, 369)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(136, 255)
        Me.Panel1.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Location = New System.Drawing.Point(2, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(102, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Quick Debug Tools:"
        '
        'btnLinkMonitor
        '
        Me.btnLinkMonitor.BackColor = System.Drawing.Color.Silver
        Me.btnLinkMonitor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLinkMonitor.Location = New System.Drawing.Point(12, 201)
        Me.btnLinkMonitor.Name = "btnLinkMonitor"
        Me.btnLinkMonitor.Size = New System.Drawing.Size(118, 24)
        Me.btnLinkMonitor.TabIndex = 5
        Me.btnLinkMonitor.Text = "Link Monitor"
        Me.btnLinkMonitor.UseVisualStyleBackColor = false
        '
        'btnI2CMonitor
        '
        Me.btnI2CMonitor.BackColor = System.Drawing.Color.Silver
        Me.btnI2CMonitor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnI2CMonitor.Location = New System.Drawing.Point(12, 228)
        Me.btnI2CMonitor.Name = "btnI2CMonitor"
        Me.btnI2CMonitor.Size = New System.Drawing.Size(118, 24)
        Me.btnI2CMonitor.TabIndex = 8
        Me.btnI2CMonitor.Text = "I2C Monitor"
        Me.btnI2CMonitor.UseVisualStyleBackColor = false
        '
        'formDebugTools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(996, 639)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.btnBack)
        Me.ForeColor = System.Drawing.Color.Black
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(832, 522)
        Me.Name = "formDebugTools"
        Me.Text = "formDebugTools"
        CType(Me.numTestValue1, System.ComponentModel.ISupportInitialize).EndInit
        Me.SplitContainer1.Panel1.ResumeLayout(false)
        Me.SplitContainer1.Panel1.PerformLayout
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit
        Me.SplitContainer1.ResumeLayout(false)
        Me.Panel1.ResumeLayout(false)
        Me.Panel1.PerformLayout
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents chkRemoteMaintenance As CheckBox
    Friend WithEvents ButtonDebug3 As Button
    Friend WithEvents ButtonDebug2 As Button
    Friend WithEvents ButtonDebug1 As Button
    Friend WithEvents btnHercules As Button
    Friend WithEvents btnPrintLogEntries As Button
    Friend WithEvents btnTrace As Button
    Friend WithEvents btnSimeTest As Button
    Friend WithEvents btnCobranetInfo As Button
    Friend WithEvents btnAdauTest As Button
    Friend WithEvents numTestValue1 As NumericUpDown
    Friend WithEvents btnPrioConfig As Button
    Friend WithEvents btnBack As Button
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Label1 As Label
    Friend WithEvents btnLinkMonitor As Button
    Friend WithEvents btnI2CMonitor As Button
End Class

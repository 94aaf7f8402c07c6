<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formMonitorConfig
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
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formMonitorConfig))
        Me.scrollGainInput = New System.Windows.Forms.TrackBar()
        Me.labelVolume = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.checkMute = New System.Windows.Forms.CheckBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.numToneFreq = New System.Windows.Forms.NumericUpDown()
        Me.rbToneOFF = New System.Windows.Forms.RadioButton()
        Me.rbToneOn = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.numSoftClip = New System.Windows.Forms.NumericUpDown()
        Me.btnBack = New System.Windows.Forms.Button()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        CType(Me.scrollGainInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.numToneFreq, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numSoftClip, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.Location = New System.Drawing.Point(20, 54)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(41, 13)
        Label8.TabIndex = 319
        Label8.Text = "+12 dB"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.Location = New System.Drawing.Point(17, 167)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(44, 13)
        Label9.TabIndex = 320
        Label9.Text = "-100 dB"
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.ForeColor = System.Drawing.SystemColors.ControlText
        Label23.Location = New System.Drawing.Point(31, 28)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(79, 13)
        Label23.TabIndex = 348
        Label23.Text = "Frequency (Hz)"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Label1.Location = New System.Drawing.Point(31, 28)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(76, 13)
        Label1.TabIndex = 348
        Label1.Text = "Soft Clip Value"
        '
        'scrollGainInput
        '
        Me.scrollGainInput.Location = New System.Drawing.Point(61, 54)
        Me.scrollGainInput.Maximum = 12
        Me.scrollGainInput.Minimum = -100
        Me.scrollGainInput.Name = "scrollGainInput"
        Me.scrollGainInput.Orientation = System.Windows.Forms.Orientation.Vertical
        Me.scrollGainInput.Size = New System.Drawing.Size(45, 126)
        Me.scrollGainInput.TabIndex = 286
        Me.scrollGainInput.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'labelVolume
        '
        Me.labelVolume.AutoSize = True
        Me.labelVolume.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelVolume.Location = New System.Drawing.Point(75, 37)
        Me.labelVolume.Name = "labelVolume"
        Me.labelVolume.Size = New System.Drawing.Size(15, 15)
        Me.labelVolume.TabIndex = 287
        Me.labelVolume.Text = "0"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.checkMute)
        Me.GroupBox1.Controls.Add(Label9)
        Me.GroupBox1.Controls.Add(Label8)
        Me.GroupBox1.Controls.Add(Me.labelVolume)
        Me.GroupBox1.Controls.Add(Me.scrollGainInput)
        Me.GroupBox1.Location = New System.Drawing.Point(19, 85)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(129, 198)
        Me.GroupBox1.TabIndex = 290
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Volume"
        '
        'checkMute
        '
        Me.checkMute.AutoSize = True
        Me.checkMute.Location = New System.Drawing.Point(11, 19)
        Me.checkMute.Name = "checkMute"
        Me.checkMute.Size = New System.Drawing.Size(50, 17)
        Me.checkMute.TabIndex = 321
        Me.checkMute.Text = "Mute"
        Me.checkMute.UseVisualStyleBackColor = True
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Label23)
        Me.GroupBox7.Controls.Add(Me.numToneFreq)
        Me.GroupBox7.Location = New System.Drawing.Point(164, 85)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(141, 93)
        Me.GroupBox7.TabIndex = 335
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Tone Configuration"
        '
        'numToneFreq
        '
        Me.numToneFreq.BackColor = System.Drawing.SystemColors.Info
        Me.numToneFreq.DecimalPlaces = 2
        Me.numToneFreq.Location = New System.Drawing.Point(34, 44)
        Me.numToneFreq.Maximum = New Decimal(New Integer() {24000, 0, 0, 0})
        Me.numToneFreq.Minimum = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numToneFreq.Name = "numToneFreq"
        Me.numToneFreq.Size = New System.Drawing.Size(76, 20)
        Me.numToneFreq.TabIndex = 347
        Me.numToneFreq.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numToneFreq.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'rbToneOFF
        '
        Me.rbToneOFF.AutoSize = True
        Me.rbToneOFF.Checked = True
        Me.rbToneOFF.Location = New System.Drawing.Point(167, 29)
        Me.rbToneOFF.Name = "rbToneOFF"
        Me.rbToneOFF.Size = New System.Drawing.Size(85, 17)
        Me.rbToneOFF.TabIndex = 1
        Me.rbToneOFF.TabStop = True
        Me.rbToneOFF.Text = "Matrix Signal"
        Me.rbToneOFF.UseVisualStyleBackColor = True
        '
        'rbToneOn
        '
        Me.rbToneOn.AutoSize = True
        Me.rbToneOn.Location = New System.Drawing.Point(31, 29)
        Me.rbToneOn.Name = "rbToneOn"
        Me.rbToneOn.Size = New System.Drawing.Size(100, 17)
        Me.rbToneOn.TabIndex = 0
        Me.rbToneOn.Text = "Tone Generator"
        Me.rbToneOn.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbToneOFF)
        Me.GroupBox2.Controls.Add(Me.rbToneOn)
        Me.GroupBox2.Location = New System.Drawing.Point(19, 14)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(286, 63)
        Me.GroupBox2.TabIndex = 336
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Source"
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Interval = 500
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Label1)
        Me.GroupBox3.Controls.Add(Me.numSoftClip)
        Me.GroupBox3.Location = New System.Drawing.Point(164, 190)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(141, 93)
        Me.GroupBox3.TabIndex = 349
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Soft Clip"
        '
        'numSoftClip
        '
        Me.numSoftClip.BackColor = System.Drawing.SystemColors.Info
        Me.numSoftClip.DecimalPlaces = 1
        Me.numSoftClip.Location = New System.Drawing.Point(34, 44)
        Me.numSoftClip.Maximum = New Decimal(New Integer() {100, 0, 0, 65536})
        Me.numSoftClip.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.numSoftClip.Name = "numSoftClip"
        Me.numSoftClip.Size = New System.Drawing.Size(76, 20)
        Me.numSoftClip.TabIndex = 347
        Me.numSoftClip.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numSoftClip.Value = New Decimal(New Integer() {10, 0, 0, 65536})
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(231, 302)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 350
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'formMonitorConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(333, 341)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(349, 380)
        Me.Name = "formMonitorConfig"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Monitor Output Configuration"
        CType(Me.scrollGainInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.numToneFreq, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.numSoftClip, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents scrollGainInput As System.Windows.Forms.TrackBar
    Friend WithEvents labelVolume As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents rbToneOFF As System.Windows.Forms.RadioButton
    Friend WithEvents numToneFreq As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbToneOn As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TimerRefresco As System.Windows.Forms.Timer
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents numSoftClip As System.Windows.Forms.NumericUpDown
    Friend WithEvents checkMute As System.Windows.Forms.CheckBox
    Friend WithEvents btnBack As System.Windows.Forms.Button
End Class

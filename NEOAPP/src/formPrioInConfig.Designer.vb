<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formPrioInConfig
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
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formPrioInConfig))
        Me.scrollGainInput = New System.Windows.Forms.TrackBar()
        Me.labelVolume = New System.Windows.Forms.Label()
        Me.numLinearGain = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.rbPrioNetTX_Input8 = New System.Windows.Forms.RadioButton()
        Me.rbPrioNetTX_Input7 = New System.Windows.Forms.RadioButton()
        Me.rbPrioNetTX_Input6 = New System.Windows.Forms.RadioButton()
        Me.rbPrioNetTX_Input5 = New System.Windows.Forms.RadioButton()
        Me.rbPrioNetTX_Input4 = New System.Windows.Forms.RadioButton()
        Me.rbPrioNetTX_Input3 = New System.Windows.Forms.RadioButton()
        Me.rbPrioNetTX_Input2 = New System.Windows.Forms.RadioButton()
        Me.rbPrioNetTX_Input1 = New System.Windows.Forms.RadioButton()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.checkPrioActivate = New System.Windows.Forms.CheckBox()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.btnBack = New System.Windows.Forms.Button()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        CType(Me.scrollGainInput, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLinearGain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.ForeColor = System.Drawing.SystemColors.ControlText
        Label8.Location = New System.Drawing.Point(95, 117)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(41, 13)
        Label8.TabIndex = 319
        Label8.Text = "+12 dB"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Label9.Location = New System.Drawing.Point(95, 228)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(44, 13)
        Label9.TabIndex = 320
        Label9.Text = "-100 dB"
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.ForeColor = System.Drawing.SystemColors.ControlText
        Label1.Location = New System.Drawing.Point(12, 58)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(61, 13)
        Label1.TabIndex = 321
        Label1.Text = "Linear Gain"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.ForeColor = System.Drawing.SystemColors.ControlText
        Label2.Location = New System.Drawing.Point(17, 100)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(42, 13)
        Label2.TabIndex = 322
        Label2.Text = "Volume"
        '
        'scrollGainInput
        '
        Me.scrollGainInput.Location = New System.Drawing.Point(63, 115)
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
        Me.labelVolume.ForeColor = System.Drawing.SystemColors.ControlText
        Me.labelVolume.Location = New System.Drawing.Point(77, 98)
        Me.labelVolume.Name = "labelVolume"
        Me.labelVolume.Size = New System.Drawing.Size(15, 15)
        Me.labelVolume.TabIndex = 287
        Me.labelVolume.Text = "0"
        '
        'numLinearGain
        '
        Me.numLinearGain.BackColor = System.Drawing.SystemColors.Info
        Me.numLinearGain.DecimalPlaces = 2
        Me.numLinearGain.Increment = New Decimal(New Integer() {1, 0, 0, 131072})
        Me.numLinearGain.Location = New System.Drawing.Point(80, 54)
        Me.numLinearGain.Maximum = New Decimal(New Integer() {1599, 0, 0, 131072})
        Me.numLinearGain.Name = "numLinearGain"
        Me.numLinearGain.Size = New System.Drawing.Size(70, 20)
        Me.numLinearGain.TabIndex = 0
        Me.numLinearGain.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numLinearGain.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.rbPrioNetTX_Input8)
        Me.GroupBox3.Controls.Add(Me.rbPrioNetTX_Input7)
        Me.GroupBox3.Controls.Add(Me.rbPrioNetTX_Input6)
        Me.GroupBox3.Controls.Add(Me.rbPrioNetTX_Input5)
        Me.GroupBox3.Controls.Add(Me.rbPrioNetTX_Input4)
        Me.GroupBox3.Controls.Add(Me.rbPrioNetTX_Input3)
        Me.GroupBox3.Controls.Add(Me.rbPrioNetTX_Input2)
        Me.GroupBox3.Controls.Add(Me.rbPrioNetTX_Input1)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 13)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(168, 249)
        Me.GroupBox3.TabIndex = 292
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "PrioNet TX Source"
        '
        'rbPrioNetTX_Input8
        '
        Me.rbPrioNetTX_Input8.AutoSize = True
        Me.rbPrioNetTX_Input8.Location = New System.Drawing.Point(26, 207)
        Me.rbPrioNetTX_Input8.Name = "rbPrioNetTX_Input8"
        Me.rbPrioNetTX_Input8.Size = New System.Drawing.Size(96, 17)
        Me.rbPrioNetTX_Input8.TabIndex = 7
        Me.rbPrioNetTX_Input8.TabStop = True
        Me.rbPrioNetTX_Input8.Text = "Record Input 2"
        Me.rbPrioNetTX_Input8.UseVisualStyleBackColor = True
        '
        'rbPrioNetTX_Input7
        '
        Me.rbPrioNetTX_Input7.AutoSize = True
        Me.rbPrioNetTX_Input7.Location = New System.Drawing.Point(26, 182)
        Me.rbPrioNetTX_Input7.Name = "rbPrioNetTX_Input7"
        Me.rbPrioNetTX_Input7.Size = New System.Drawing.Size(96, 17)
        Me.rbPrioNetTX_Input7.TabIndex = 6
        Me.rbPrioNetTX_Input7.TabStop = True
        Me.rbPrioNetTX_Input7.Text = "Record Input 1"
        Me.rbPrioNetTX_Input7.UseVisualStyleBackColor = True
        '
        'rbPrioNetTX_Input6
        '
        Me.rbPrioNetTX_Input6.AutoSize = True
        Me.rbPrioNetTX_Input6.Location = New System.Drawing.Point(26, 157)
        Me.rbPrioNetTX_Input6.Name = "rbPrioNetTX_Input6"
        Me.rbPrioNetTX_Input6.Size = New System.Drawing.Size(71, 17)
        Me.rbPrioNetTX_Input6.TabIndex = 5
        Me.rbPrioNetTX_Input6.TabStop = True
        Me.rbPrioNetTX_Input6.Text = "MIC Input"
        Me.rbPrioNetTX_Input6.UseVisualStyleBackColor = True
        '
        'rbPrioNetTX_Input5
        '
        Me.rbPrioNetTX_Input5.AutoSize = True
        Me.rbPrioNetTX_Input5.Location = New System.Drawing.Point(26, 132)
        Me.rbPrioNetTX_Input5.Name = "rbPrioNetTX_Input5"
        Me.rbPrioNetTX_Input5.Size = New System.Drawing.Size(100, 17)
        Me.rbPrioNetTX_Input5.TabIndex = 4
        Me.rbPrioNetTX_Input5.TabStop = True
        Me.rbPrioNetTX_Input5.Text = "Physical Input 5"
        Me.rbPrioNetTX_Input5.UseVisualStyleBackColor = True
        '
        'rbPrioNetTX_Input4
        '
        Me.rbPrioNetTX_Input4.AutoSize = True
        Me.rbPrioNetTX_Input4.Location = New System.Drawing.Point(26, 107)
        Me.rbPrioNetTX_Input4.Name = "rbPrioNetTX_Input4"
        Me.rbPrioNetTX_Input4.Size = New System.Drawing.Size(100, 17)
        Me.rbPrioNetTX_Input4.TabIndex = 3
        Me.rbPrioNetTX_Input4.TabStop = True
        Me.rbPrioNetTX_Input4.Text = "Physical Input 4"
        Me.rbPrioNetTX_Input4.UseVisualStyleBackColor = True
        '
        'rbPrioNetTX_Input3
        '
        Me.rbPrioNetTX_Input3.AutoSize = True
        Me.rbPrioNetTX_Input3.Location = New System.Drawing.Point(26, 82)
        Me.rbPrioNetTX_Input3.Name = "rbPrioNetTX_Input3"
        Me.rbPrioNetTX_Input3.Size = New System.Drawing.Size(100, 17)
        Me.rbPrioNetTX_Input3.TabIndex = 2
        Me.rbPrioNetTX_Input3.TabStop = True
        Me.rbPrioNetTX_Input3.Text = "Physical Input 3"
        Me.rbPrioNetTX_Input3.UseVisualStyleBackColor = True
        '
        'rbPrioNetTX_Input2
        '
        Me.rbPrioNetTX_Input2.AutoSize = True
        Me.rbPrioNetTX_Input2.Location = New System.Drawing.Point(26, 57)
        Me.rbPrioNetTX_Input2.Name = "rbPrioNetTX_Input2"
        Me.rbPrioNetTX_Input2.Size = New System.Drawing.Size(100, 17)
        Me.rbPrioNetTX_Input2.TabIndex = 1
        Me.rbPrioNetTX_Input2.TabStop = True
        Me.rbPrioNetTX_Input2.Text = "Physical Input 2"
        Me.rbPrioNetTX_Input2.UseVisualStyleBackColor = True
        '
        'rbPrioNetTX_Input1
        '
        Me.rbPrioNetTX_Input1.AutoSize = True
        Me.rbPrioNetTX_Input1.Checked = True
        Me.rbPrioNetTX_Input1.Location = New System.Drawing.Point(26, 32)
        Me.rbPrioNetTX_Input1.Name = "rbPrioNetTX_Input1"
        Me.rbPrioNetTX_Input1.Size = New System.Drawing.Size(100, 17)
        Me.rbPrioNetTX_Input1.TabIndex = 0
        Me.rbPrioNetTX_Input1.TabStop = True
        Me.rbPrioNetTX_Input1.Text = "Physical Input 1"
        Me.rbPrioNetTX_Input1.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.checkPrioActivate)
        Me.GroupBox4.Controls.Add(Label2)
        Me.GroupBox4.Controls.Add(Label1)
        Me.GroupBox4.Controls.Add(Me.numLinearGain)
        Me.GroupBox4.Controls.Add(Label9)
        Me.GroupBox4.Controls.Add(Label8)
        Me.GroupBox4.Controls.Add(Me.scrollGainInput)
        Me.GroupBox4.Controls.Add(Me.labelVolume)
        Me.GroupBox4.Location = New System.Drawing.Point(203, 13)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(168, 249)
        Me.GroupBox4.TabIndex = 293
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Prio Physical Input"
        '
        'checkPrioActivate
        '
        Me.checkPrioActivate.AutoSize = True
        Me.checkPrioActivate.Location = New System.Drawing.Point(51, 24)
        Me.checkPrioActivate.Name = "checkPrioActivate"
        Me.checkPrioActivate.Size = New System.Drawing.Size(65, 17)
        Me.checkPrioActivate.TabIndex = 323
        Me.checkPrioActivate.Text = "Activate"
        Me.checkPrioActivate.UseVisualStyleBackColor = True
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Interval = 500
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(155, 289)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 294
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'formPrioInConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(384, 344)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 383)
        Me.Name = "formPrioInConfig"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  PrioNet Input Configuration"
        CType(Me.scrollGainInput, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLinearGain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents scrollGainInput As TrackBar
    Friend WithEvents labelVolume As Label
    Friend WithEvents numLinearGain As NumericUpDown
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents rbPrioNetTX_Input8 As RadioButton
    Friend WithEvents rbPrioNetTX_Input7 As RadioButton
    Friend WithEvents rbPrioNetTX_Input6 As RadioButton
    Friend WithEvents rbPrioNetTX_Input5 As RadioButton
    Friend WithEvents rbPrioNetTX_Input4 As RadioButton
    Friend WithEvents rbPrioNetTX_Input3 As RadioButton
    Friend WithEvents rbPrioNetTX_Input2 As RadioButton
    Friend WithEvents rbPrioNetTX_Input1 As RadioButton
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents checkPrioActivate As CheckBox
    Friend WithEvents TimerRefresco As Timer
    Friend WithEvents btnBack As Button
End Class

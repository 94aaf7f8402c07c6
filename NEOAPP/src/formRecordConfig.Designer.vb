<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formRecordConfig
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formRecordConfig))
        Me.scrollGainInput = New System.Windows.Forms.TrackBar()
        Me.labelVolume = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.rbMatrixSignalRouted = New System.Windows.Forms.RadioButton()
        Me.rbPrioInRouted = New System.Windows.Forms.RadioButton()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.btnBack = New System.Windows.Forms.Button()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        CType(Me.scrollGainInput, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label8
        '
        Label8.AutoSize = True
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.Location = New System.Drawing.Point(20, 37)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(41, 13)
        Label8.TabIndex = 319
        Label8.Text = "+12 dB"
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.Location = New System.Drawing.Point(17, 150)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(44, 13)
        Label9.TabIndex = 320
        Label9.Text = "-100 dB"
        '
        'scrollGainInput
        '
        Me.scrollGainInput.Location = New System.Drawing.Point(61, 37)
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
        Me.labelVolume.Location = New System.Drawing.Point(75, 20)
        Me.labelVolume.Name = "labelVolume"
        Me.labelVolume.Size = New System.Drawing.Size(15, 15)
        Me.labelVolume.TabIndex = 287
        Me.labelVolume.Text = "0"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Label9)
        Me.GroupBox1.Controls.Add(Label8)
        Me.GroupBox1.Controls.Add(Me.labelVolume)
        Me.GroupBox1.Controls.Add(Me.scrollGainInput)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 78)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(130, 170)
        Me.GroupBox1.TabIndex = 290
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Volume"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbMatrixSignalRouted)
        Me.GroupBox2.Controls.Add(Me.rbPrioInRouted)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(320, 60)
        Me.GroupBox2.TabIndex = 291
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Source"
        '
        'rbMatrixSignalRouted
        '
        Me.rbMatrixSignalRouted.AutoSize = True
        Me.rbMatrixSignalRouted.Checked = True
        Me.rbMatrixSignalRouted.Location = New System.Drawing.Point(192, 28)
        Me.rbMatrixSignalRouted.Name = "rbMatrixSignalRouted"
        Me.rbMatrixSignalRouted.Size = New System.Drawing.Size(85, 17)
        Me.rbMatrixSignalRouted.TabIndex = 1
        Me.rbMatrixSignalRouted.TabStop = True
        Me.rbMatrixSignalRouted.Text = "Matrix Signal"
        Me.rbMatrixSignalRouted.UseVisualStyleBackColor = True
        '
        'rbPrioInRouted
        '
        Me.rbPrioInRouted.AutoSize = True
        Me.rbPrioInRouted.Location = New System.Drawing.Point(29, 28)
        Me.rbPrioInRouted.Name = "rbPrioInRouted"
        Me.rbPrioInRouted.Size = New System.Drawing.Size(102, 17)
        Me.rbPrioInRouted.TabIndex = 0
        Me.rbPrioInRouted.TabStop = True
        Me.rbPrioInRouted.Text = "Prio Input Signal"
        Me.rbPrioInRouted.UseVisualStyleBackColor = True
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Interval = 500
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(258, 223)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 292
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'formRecordConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(344, 262)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(360, 301)
        Me.Name = "formRecordConfig"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "  Record Output Configuration"
        CType(Me.scrollGainInput, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents scrollGainInput As System.Windows.Forms.TrackBar
    Friend WithEvents labelVolume As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents rbMatrixSignalRouted As System.Windows.Forms.RadioButton
    Friend WithEvents rbPrioInRouted As System.Windows.Forms.RadioButton
    Friend WithEvents TimerRefresco As System.Windows.Forms.Timer
    Friend WithEvents btnBack As System.Windows.Forms.Button
End Class

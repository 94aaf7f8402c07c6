<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formPowerSharing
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
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Me.cbChCount = New System.Windows.Forms.ComboBox()
        Me.cbChLoad = New System.Windows.Forms.ComboBox()
        Me.btnSendConfig = New System.Windows.Forms.Button()
        Me.txtInfo = New System.Windows.Forms.TextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.labelConfigUpdated = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(83, 33)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(173, 13)
        Label1.TabIndex = 2
        Label1.Text = "Step 1: Select Number of Channels"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(83, 78)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(184, 13)
        Label2.TabIndex = 2
        Label2.Text = "Step 2: Select Max Load per Channel"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(83, 120)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(171, 13)
        Label3.TabIndex = 2
        Label3.Text = "Step 3: Send configuration to NEO"
        '
        'cbChCount
        '
        Me.cbChCount.FormattingEnabled = True
        Me.cbChCount.Items.AddRange(New Object() {"1 channel", "2 channels", "3 channels", "4 channels"})
        Me.cbChCount.Location = New System.Drawing.Point(103, 49)
        Me.cbChCount.Name = "cbChCount"
        Me.cbChCount.Size = New System.Drawing.Size(206, 21)
        Me.cbChCount.TabIndex = 0
        '
        'cbChLoad
        '
        Me.cbChLoad.FormattingEnabled = True
        Me.cbChLoad.Items.AddRange(New Object() {"166 W or less (>= 60 ohms)", "250 W (40 ohms)", "500 W (20 ohms)", "625 W (16 ohms)"})
        Me.cbChLoad.Location = New System.Drawing.Point(103, 92)
        Me.cbChLoad.Name = "cbChLoad"
        Me.cbChLoad.Size = New System.Drawing.Size(206, 21)
        Me.cbChLoad.TabIndex = 1
        '
        'btnSendConfig
        '
        Me.btnSendConfig.Enabled = False
        Me.btnSendConfig.Location = New System.Drawing.Point(103, 135)
        Me.btnSendConfig.Name = "btnSendConfig"
        Me.btnSendConfig.Size = New System.Drawing.Size(206, 23)
        Me.btnSendConfig.TabIndex = 2
        Me.btnSendConfig.Text = "Send Configuration"
        Me.btnSendConfig.UseVisualStyleBackColor = True
        '
        'txtInfo
        '
        Me.txtInfo.Location = New System.Drawing.Point(16, 30)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.Size = New System.Drawing.Size(361, 183)
        Me.txtInfo.TabIndex = 3
        Me.txtInfo.Text = "<not available>"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnSendConfig)
        Me.GroupBox1.Controls.Add(Label3)
        Me.GroupBox1.Controls.Add(Label2)
        Me.GroupBox1.Controls.Add(Label1)
        Me.GroupBox1.Controls.Add(Me.cbChLoad)
        Me.GroupBox1.Controls.Add(Me.cbChCount)
        Me.GroupBox1.Location = New System.Drawing.Point(28, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(392, 180)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Edit Configuration"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.txtInfo)
        Me.GroupBox2.Controls.Add(Me.labelConfigUpdated)
        Me.GroupBox2.Location = New System.Drawing.Point(28, 212)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(392, 243)
        Me.GroupBox2.TabIndex = 6
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Limiter Configuration Viewer"
        '
        'labelConfigUpdated
        '
        Me.labelConfigUpdated.AutoSize = True
        Me.labelConfigUpdated.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.labelConfigUpdated.ForeColor = System.Drawing.Color.Navy
        Me.labelConfigUpdated.Location = New System.Drawing.Point(329, 214)
        Me.labelConfigUpdated.Name = "labelConfigUpdated"
        Me.labelConfigUpdated.Size = New System.Drawing.Size(48, 13)
        Me.labelConfigUpdated.TabIndex = 2
        Me.labelConfigUpdated.Text = "Updated"
        Me.labelConfigUpdated.Visible = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'formPowerSharing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(449, 496)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "formPowerSharing"
        Me.Text = "Advanced Power Configuration"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cbChCount As System.Windows.Forms.ComboBox
    Friend WithEvents cbChLoad As System.Windows.Forms.ComboBox
    Friend WithEvents btnSendConfig As System.Windows.Forms.Button
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents labelConfigUpdated As System.Windows.Forms.Label
End Class

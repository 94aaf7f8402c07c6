<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formAesMonitor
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
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.btnIp = New System.Windows.Forms.Button()
        Me.textBoxIp = New System.Windows.Forms.TextBox()
        Me.labelIp = New System.Windows.Forms.Label()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnIp)
        Me.SplitContainer1.Panel1.Controls.Add(Me.textBoxIp)
        Me.SplitContainer1.Panel1.Controls.Add(Me.labelIp)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.AutoScroll = True
        Me.SplitContainer1.Size = New System.Drawing.Size(815, 510)
        Me.SplitContainer1.SplitterDistance = 39
        Me.SplitContainer1.TabIndex = 0
        '
        'btnIp
        '
        Me.btnIp.Enabled = False
        Me.btnIp.Location = New System.Drawing.Point(162, 10)
        Me.btnIp.Name = "btnIp"
        Me.btnIp.Size = New System.Drawing.Size(75, 23)
        Me.btnIp.TabIndex = 2
        Me.btnIp.Text = "Add monitor"
        Me.btnIp.UseVisualStyleBackColor = True
        '
        'textBoxIp
        '
        Me.textBoxIp.ForeColor = System.Drawing.Color.OrangeRed
        Me.textBoxIp.Location = New System.Drawing.Point(35, 11)
        Me.textBoxIp.Name = "textBoxIp"
        Me.textBoxIp.Size = New System.Drawing.Size(121, 20)
        Me.textBoxIp.TabIndex = 1
        '
        'labelIp
        '
        Me.labelIp.AutoSize = True
        Me.labelIp.Location = New System.Drawing.Point(9, 14)
        Me.labelIp.Name = "labelIp"
        Me.labelIp.Size = New System.Drawing.Size(20, 13)
        Me.labelIp.TabIndex = 0
        Me.labelIp.Text = "IP:"
        '
        'formAesMonitor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(815, 510)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "formAesMonitor"
        Me.Text = "AES Monitor"
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents labelIp As System.Windows.Forms.Label
    Friend WithEvents btnIp As System.Windows.Forms.Button
    Friend WithEvents textBoxIp As System.Windows.Forms.TextBox
End Class

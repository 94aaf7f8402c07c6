<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formEtxCommSinglePort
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBoxTop = New System.Windows.Forms.GroupBox()
        Me.labelLink = New System.Windows.Forms.Label()
        Me.chkEnabled = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.comboDefVlan = New System.Windows.Forms.ComboBox()
        Me.GroupBoxTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxTop
        '
        Me.GroupBoxTop.BackColor = System.Drawing.Color.LightGray
        Me.GroupBoxTop.Controls.Add(Me.labelLink)
        Me.GroupBoxTop.Controls.Add(Me.chkEnabled)
        Me.GroupBoxTop.Controls.Add(Me.Label1)
        Me.GroupBoxTop.Controls.Add(Me.comboDefVlan)
        Me.GroupBoxTop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBoxTop.ForeColor = System.Drawing.Color.Navy
        Me.GroupBoxTop.Name = "GroupBoxTop"
        Me.GroupBoxTop.TabIndex = 0
        Me.GroupBoxTop.TabStop = False
        Me.GroupBoxTop.Text = "PORT NAME"
        '
        'labelLink
        '
        Me.labelLink.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.labelLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLink.ForeColor = System.Drawing.Color.DarkRed
        Me.labelLink.Location = New System.Drawing.Point(420, 0)
        Me.labelLink.Name = "labelLink"
        Me.labelLink.Size = New System.Drawing.Size(100, 17)
        Me.labelLink.TabIndex = 3
        Me.labelLink.Text = "NO LINK"
        Me.labelLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'chkEnabled
        '
        Me.chkEnabled.AutoSize = True
        Me.chkEnabled.ForeColor = System.Drawing.Color.Black
        Me.chkEnabled.Location = New System.Drawing.Point(20, 30)
        Me.chkEnabled.Name = "chkEnabled"
        Me.chkEnabled.TabIndex = 0
        Me.chkEnabled.Text = "Port enabled"
        Me.chkEnabled.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(20, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Default VLAN:"
        '
        'comboDefVlan
        '
        Me.comboDefVlan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.comboDefVlan.Location = New System.Drawing.Point(130, 60)
        Me.comboDefVlan.Name = "comboDefVlan"
        Me.comboDefVlan.Size = New System.Drawing.Size(100, 24)
        Me.comboDefVlan.TabIndex = 2
        '
        'formEtxCommSinglePort
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(530, 110)
        Me.Controls.Add(Me.GroupBoxTop)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "formEtxCommSinglePort"
        Me.Text = "formEtxCommSinglePort"
        Me.GroupBoxTop.ResumeLayout(False)
        Me.GroupBoxTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxTop As System.Windows.Forms.GroupBox
    Friend WithEvents labelLink As System.Windows.Forms.Label
    Friend WithEvents chkEnabled As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboDefVlan As System.Windows.Forms.ComboBox
End Class

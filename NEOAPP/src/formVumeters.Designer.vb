' View of formVumeters (the signal level meters panel).
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formVumeters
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
        Me.groupInputs = New System.Windows.Forms.GroupBox()
        Me.tlpInputs = New System.Windows.Forms.TableLayoutPanel()
        Me.groupOutputs = New System.Windows.Forms.GroupBox()
        Me.tlpOutputs = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.groupInputs.SuspendLayout()
        Me.groupOutputs.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupInputs
        '
        Me.groupInputs.Controls.Add(Me.tlpInputs)
        Me.groupInputs.Location = New System.Drawing.Point(12, 12)
        Me.groupInputs.Name = "groupInputs"
        Me.groupInputs.Size = New System.Drawing.Size(385, 270)
        Me.groupInputs.TabIndex = 0
        Me.groupInputs.TabStop = False
        Me.groupInputs.Text = "Inputs"
        '
        'tlpInputs
        '
        Me.tlpInputs.ColumnCount = 3
        Me.tlpInputs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpInputs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpInputs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpInputs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpInputs.Location = New System.Drawing.Point(3, 16)
        Me.tlpInputs.Name = "tlpInputs"
        Me.tlpInputs.RowCount = 1
        Me.tlpInputs.Size = New System.Drawing.Size(379, 251)
        Me.tlpInputs.TabIndex = 0
        '
        'groupOutputs
        '
        Me.groupOutputs.Controls.Add(Me.tlpOutputs)
        Me.groupOutputs.Location = New System.Drawing.Point(413, 12)
        Me.groupOutputs.Name = "groupOutputs"
        Me.groupOutputs.Size = New System.Drawing.Size(385, 270)
        Me.groupOutputs.TabIndex = 1
        Me.groupOutputs.TabStop = False
        Me.groupOutputs.Text = "Outputs"
        '
        'tlpOutputs
        '
        Me.tlpOutputs.ColumnCount = 3
        Me.tlpOutputs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpOutputs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpOutputs.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpOutputs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlpOutputs.Location = New System.Drawing.Point(3, 16)
        Me.tlpOutputs.Name = "tlpOutputs"
        Me.tlpOutputs.RowCount = 1
        Me.tlpOutputs.Size = New System.Drawing.Size(379, 251)
        Me.tlpOutputs.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnBack)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 498)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(813, 46)
        Me.Panel1.TabIndex = 2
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
        Me.Timer1.Interval = 200
        '
        'formVumeters
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(813, 544)
        Me.Controls.Add(Me.groupInputs)
        Me.Controls.Add(Me.groupOutputs)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(829, 372)
        Me.Name = "formVumeters"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Vumeters"
        Me.groupInputs.ResumeLayout(False)
        Me.groupOutputs.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents groupInputs As System.Windows.Forms.GroupBox
    Friend WithEvents tlpInputs As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents groupOutputs As System.Windows.Forms.GroupBox
    Friend WithEvents tlpOutputs As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class

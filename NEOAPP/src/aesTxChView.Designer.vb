<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class aesTxChView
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
        Me.txLabel = New System.Windows.Forms.Label()
        Me.lblTxEnable = New System.Windows.Forms.Label()
        Me.lblTxCount = New System.Windows.Forms.Label()
        Me.lblTxOutOfTime = New System.Windows.Forms.Label()
        Me.lblTxFails = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txLabel
        '
        Me.txLabel.AutoSize = True
        Me.txLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txLabel.Location = New System.Drawing.Point(6, 6)
        Me.txLabel.Name = "txLabel"
        Me.txLabel.TabIndex = 0
        Me.txLabel.Text = "Tx Slot 0"
        '
        'lblTxEnable
        '
        Me.lblTxEnable.AutoSize = True
        Me.lblTxEnable.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxEnable.Location = New System.Drawing.Point(6, 30)
        Me.lblTxEnable.Name = "lblTxEnable"
        Me.lblTxEnable.TabIndex = 1
        Me.lblTxEnable.Text = "ENABLE"
        '
        'lblTxCount
        '
        Me.lblTxCount.AutoSize = True
        Me.lblTxCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxCount.Location = New System.Drawing.Point(6, 45)
        Me.lblTxCount.Name = "lblTxCount"
        Me.lblTxCount.TabIndex = 2
        Me.lblTxCount.Text = "0"
        '
        'lblTxOutOfTime
        '
        Me.lblTxOutOfTime.AutoSize = True
        Me.lblTxOutOfTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxOutOfTime.Location = New System.Drawing.Point(6, 60)
        Me.lblTxOutOfTime.Name = "lblTxOutOfTime"
        Me.lblTxOutOfTime.TabIndex = 3
        Me.lblTxOutOfTime.Text = "0"
        '
        'lblTxFails
        '
        Me.lblTxFails.AutoSize = True
        Me.lblTxFails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxFails.Location = New System.Drawing.Point(6, 75)
        Me.lblTxFails.Name = "lblTxFails"
        Me.lblTxFails.TabIndex = 4
        Me.lblTxFails.Text = "0"
        '
        'aesTxChView
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(117, 100)
        Me.Controls.Add(Me.txLabel)
        Me.Controls.Add(Me.lblTxEnable)
        Me.Controls.Add(Me.lblTxCount)
        Me.Controls.Add(Me.lblTxOutOfTime)
        Me.Controls.Add(Me.lblTxFails)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "aesTxChView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "aesTxChView"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txLabel As Label
    Friend WithEvents lblTxEnable As Label
    Friend WithEvents lblTxCount As Label
    Friend WithEvents lblTxOutOfTime As Label
    Friend WithEvents lblTxFails As Label
End Class

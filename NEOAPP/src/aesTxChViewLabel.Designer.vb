<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class aesTxChViewLabel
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
        Me.lblTx = New System.Windows.Forms.Label()
        Me.lblTxCountCaption = New System.Windows.Forms.Label()
        Me.lblTxOutOfTimeCaption = New System.Windows.Forms.Label()
        Me.lblTxFailsCaption = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblTx
        '
        Me.lblTx.AutoSize = True
        Me.lblTx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTx.Location = New System.Drawing.Point(6, 30)
        Me.lblTx.Name = "lblTx"
        Me.lblTx.TabIndex = 0
        Me.lblTx.Text = "AES67 Tx:"
        '
        'lblTxCountCaption
        '
        Me.lblTxCountCaption.AutoSize = True
        Me.lblTxCountCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxCountCaption.Location = New System.Drawing.Point(6, 45)
        Me.lblTxCountCaption.Name = "lblTxCountCaption"
        Me.lblTxCountCaption.TabIndex = 1
        Me.lblTxCountCaption.Text = "Tx Count:"
        '
        'lblTxOutOfTimeCaption
        '
        Me.lblTxOutOfTimeCaption.AutoSize = True
        Me.lblTxOutOfTimeCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxOutOfTimeCaption.Location = New System.Drawing.Point(6, 60)
        Me.lblTxOutOfTimeCaption.Name = "lblTxOutOfTimeCaption"
        Me.lblTxOutOfTimeCaption.TabIndex = 2
        Me.lblTxOutOfTimeCaption.Text = "Out of time:"
        '
        'lblTxFailsCaption
        '
        Me.lblTxFailsCaption.AutoSize = True
        Me.lblTxFailsCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxFailsCaption.Location = New System.Drawing.Point(6, 75)
        Me.lblTxFailsCaption.Name = "lblTxFailsCaption"
        Me.lblTxFailsCaption.TabIndex = 3
        Me.lblTxFailsCaption.Text = "Tx Fails:"
        '
        'aesTxChViewLabel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(95, 100)
        Me.Controls.Add(Me.lblTx)
        Me.Controls.Add(Me.lblTxCountCaption)
        Me.Controls.Add(Me.lblTxOutOfTimeCaption)
        Me.Controls.Add(Me.lblTxFailsCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "aesTxChViewLabel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "aesTxChViewLabel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTx As Label
    Friend WithEvents lblTxCountCaption As Label
    Friend WithEvents lblTxOutOfTimeCaption As Label
    Friend WithEvents lblTxFailsCaption As Label
End Class

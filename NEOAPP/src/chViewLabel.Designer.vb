<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chViewLabel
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
        Me.lblAes = New System.Windows.Forms.Label()
        Me.lblStreamCaption = New System.Windows.Forms.Label()
        Me.lblAesCountCaption = New System.Windows.Forms.Label()
        Me.lblAesSLostCaption = New System.Windows.Forms.Label()
        Me.lblAesTLostCaption = New System.Windows.Forms.Label()
        Me.lblAesQors1Caption = New System.Windows.Forms.Label()
        Me.lblAesQors2Caption = New System.Windows.Forms.Label()
        Me.lblAesQors3Caption = New System.Windows.Forms.Label()
        Me.lblAesPushFailCaption = New System.Windows.Forms.Label()
        Me.lblSound = New System.Windows.Forms.Label()
        Me.lblSoundCountCaption = New System.Windows.Forms.Label()
        Me.lblSoundEmptyCaption = New System.Windows.Forms.Label()
        Me.lblSoundOverflowCaption = New System.Windows.Forms.Label()
        Me.lblSoundAdvanceCaption = New System.Windows.Forms.Label()
        Me.lblSoundLateCaption = New System.Windows.Forms.Label()
        Me.lblSoundOutAdvanceCaption = New System.Windows.Forms.Label()
        Me.lblSoundOutLateCaption = New System.Windows.Forms.Label()
        Me.lblSoundSyncCountCaption = New System.Windows.Forms.Label()
        Me.lblSoundSyncFailCaption = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblAes
        '
        Me.lblAes.AutoSize = True
        Me.lblAes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAes.Location = New System.Drawing.Point(6, 30)
        Me.lblAes.Name = "lblAes"
        Me.lblAes.TabIndex = 0
        Me.lblAes.Text = "AES67:"
        '
        'lblStreamCaption
        '
        Me.lblStreamCaption.AutoSize = True
        Me.lblStreamCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStreamCaption.Location = New System.Drawing.Point(6, 45)
        Me.lblStreamCaption.Name = "lblStreamCaption"
        Me.lblStreamCaption.TabIndex = 1
        Me.lblStreamCaption.Text = "Stream:"
        '
        'lblAesCountCaption
        '
        Me.lblAesCountCaption.AutoSize = True
        Me.lblAesCountCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesCountCaption.Location = New System.Drawing.Point(6, 60)
        Me.lblAesCountCaption.Name = "lblAesCountCaption"
        Me.lblAesCountCaption.TabIndex = 2
        Me.lblAesCountCaption.Text = "Count:"
        '
        'lblAesSLostCaption
        '
        Me.lblAesSLostCaption.AutoSize = True
        Me.lblAesSLostCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesSLostCaption.Location = New System.Drawing.Point(6, 75)
        Me.lblAesSLostCaption.Name = "lblAesSLostCaption"
        Me.lblAesSLostCaption.TabIndex = 3
        Me.lblAesSLostCaption.Text = "SkipLost:"
        '
        'lblAesTLostCaption
        '
        Me.lblAesTLostCaption.AutoSize = True
        Me.lblAesTLostCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesTLostCaption.Location = New System.Drawing.Point(6, 90)
        Me.lblAesTLostCaption.Name = "lblAesTLostCaption"
        Me.lblAesTLostCaption.TabIndex = 4
        Me.lblAesTLostCaption.Text = "Total lost:"
        '
        'lblAesQors1Caption
        '
        Me.lblAesQors1Caption.AutoSize = True
        Me.lblAesQors1Caption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesQors1Caption.Location = New System.Drawing.Point(6, 105)
        Me.lblAesQors1Caption.Name = "lblAesQors1Caption"
        Me.lblAesQors1Caption.TabIndex = 5
        Me.lblAesQors1Caption.Text = "QoRS 1:"
        '
        'lblAesQors2Caption
        '
        Me.lblAesQors2Caption.AutoSize = True
        Me.lblAesQors2Caption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesQors2Caption.Location = New System.Drawing.Point(6, 120)
        Me.lblAesQors2Caption.Name = "lblAesQors2Caption"
        Me.lblAesQors2Caption.TabIndex = 6
        Me.lblAesQors2Caption.Text = "QoRS 2:"
        '
        'lblAesQors3Caption
        '
        Me.lblAesQors3Caption.AutoSize = True
        Me.lblAesQors3Caption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesQors3Caption.Location = New System.Drawing.Point(6, 135)
        Me.lblAesQors3Caption.Name = "lblAesQors3Caption"
        Me.lblAesQors3Caption.TabIndex = 7
        Me.lblAesQors3Caption.Text = "QoRS 3:"
        '
        'lblAesPushFailCaption
        '
        Me.lblAesPushFailCaption.AutoSize = True
        Me.lblAesPushFailCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesPushFailCaption.Location = New System.Drawing.Point(6, 150)
        Me.lblAesPushFailCaption.Name = "lblAesPushFailCaption"
        Me.lblAesPushFailCaption.TabIndex = 8
        Me.lblAesPushFailCaption.Text = "PushFails:"
        '
        'lblSound
        '
        Me.lblSound.AutoSize = True
        Me.lblSound.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSound.Location = New System.Drawing.Point(6, 175)
        Me.lblSound.Name = "lblSound"
        Me.lblSound.TabIndex = 9
        Me.lblSound.Text = "Sound:"
        '
        'lblSoundCountCaption
        '
        Me.lblSoundCountCaption.AutoSize = True
        Me.lblSoundCountCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundCountCaption.Location = New System.Drawing.Point(6, 190)
        Me.lblSoundCountCaption.Name = "lblSoundCountCaption"
        Me.lblSoundCountCaption.TabIndex = 10
        Me.lblSoundCountCaption.Text = "Count:"
        '
        'lblSoundEmptyCaption
        '
        Me.lblSoundEmptyCaption.AutoSize = True
        Me.lblSoundEmptyCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundEmptyCaption.Location = New System.Drawing.Point(6, 205)
        Me.lblSoundEmptyCaption.Name = "lblSoundEmptyCaption"
        Me.lblSoundEmptyCaption.TabIndex = 11
        Me.lblSoundEmptyCaption.Text = "Empty:"
        '
        'lblSoundOverflowCaption
        '
        Me.lblSoundOverflowCaption.AutoSize = True
        Me.lblSoundOverflowCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundOverflowCaption.Location = New System.Drawing.Point(6, 220)
        Me.lblSoundOverflowCaption.Name = "lblSoundOverflowCaption"
        Me.lblSoundOverflowCaption.TabIndex = 12
        Me.lblSoundOverflowCaption.Text = "Overflow:"
        '
        'lblSoundAdvanceCaption
        '
        Me.lblSoundAdvanceCaption.AutoSize = True
        Me.lblSoundAdvanceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundAdvanceCaption.Location = New System.Drawing.Point(6, 235)
        Me.lblSoundAdvanceCaption.Name = "lblSoundAdvanceCaption"
        Me.lblSoundAdvanceCaption.TabIndex = 13
        Me.lblSoundAdvanceCaption.Text = "Advance:"
        '
        'lblSoundLateCaption
        '
        Me.lblSoundLateCaption.AutoSize = True
        Me.lblSoundLateCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundLateCaption.Location = New System.Drawing.Point(6, 250)
        Me.lblSoundLateCaption.Name = "lblSoundLateCaption"
        Me.lblSoundLateCaption.TabIndex = 14
        Me.lblSoundLateCaption.Text = "Late:"
        '
        'lblSoundOutAdvanceCaption
        '
        Me.lblSoundOutAdvanceCaption.AutoSize = True
        Me.lblSoundOutAdvanceCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundOutAdvanceCaption.Location = New System.Drawing.Point(6, 265)
        Me.lblSoundOutAdvanceCaption.Name = "lblSoundOutAdvanceCaption"
        Me.lblSoundOutAdvanceCaption.TabIndex = 15
        Me.lblSoundOutAdvanceCaption.Text = "Out Advance:"
        '
        'lblSoundOutLateCaption
        '
        Me.lblSoundOutLateCaption.AutoSize = True
        Me.lblSoundOutLateCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundOutLateCaption.Location = New System.Drawing.Point(6, 280)
        Me.lblSoundOutLateCaption.Name = "lblSoundOutLateCaption"
        Me.lblSoundOutLateCaption.TabIndex = 16
        Me.lblSoundOutLateCaption.Text = "Out Late:"
        '
        'lblSoundSyncCountCaption
        '
        Me.lblSoundSyncCountCaption.AutoSize = True
        Me.lblSoundSyncCountCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundSyncCountCaption.Location = New System.Drawing.Point(6, 295)
        Me.lblSoundSyncCountCaption.Name = "lblSoundSyncCountCaption"
        Me.lblSoundSyncCountCaption.TabIndex = 17
        Me.lblSoundSyncCountCaption.Text = "Sync Count:"
        '
        'lblSoundSyncFailCaption
        '
        Me.lblSoundSyncFailCaption.AutoSize = True
        Me.lblSoundSyncFailCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundSyncFailCaption.Location = New System.Drawing.Point(6, 310)
        Me.lblSoundSyncFailCaption.Name = "lblSoundSyncFailCaption"
        Me.lblSoundSyncFailCaption.TabIndex = 18
        Me.lblSoundSyncFailCaption.Text = "Sync Fails:"
        '
        'chViewLabel
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(95, 332)
        Me.Controls.Add(Me.lblAes)
        Me.Controls.Add(Me.lblStreamCaption)
        Me.Controls.Add(Me.lblAesCountCaption)
        Me.Controls.Add(Me.lblAesSLostCaption)
        Me.Controls.Add(Me.lblAesTLostCaption)
        Me.Controls.Add(Me.lblAesQors1Caption)
        Me.Controls.Add(Me.lblAesQors2Caption)
        Me.Controls.Add(Me.lblAesQors3Caption)
        Me.Controls.Add(Me.lblAesPushFailCaption)
        Me.Controls.Add(Me.lblSound)
        Me.Controls.Add(Me.lblSoundCountCaption)
        Me.Controls.Add(Me.lblSoundEmptyCaption)
        Me.Controls.Add(Me.lblSoundOverflowCaption)
        Me.Controls.Add(Me.lblSoundAdvanceCaption)
        Me.Controls.Add(Me.lblSoundLateCaption)
        Me.Controls.Add(Me.lblSoundOutAdvanceCaption)
        Me.Controls.Add(Me.lblSoundOutLateCaption)
        Me.Controls.Add(Me.lblSoundSyncCountCaption)
        Me.Controls.Add(Me.lblSoundSyncFailCaption)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "chViewLabel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "chViewLabel"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblAes As Label
    Friend WithEvents lblStreamCaption As Label
    Friend WithEvents lblAesCountCaption As Label
    Friend WithEvents lblAesSLostCaption As Label
    Friend WithEvents lblAesTLostCaption As Label
    Friend WithEvents lblAesQors1Caption As Label
    Friend WithEvents lblAesQors2Caption As Label
    Friend WithEvents lblAesQors3Caption As Label
    Friend WithEvents lblAesPushFailCaption As Label
    Friend WithEvents lblSound As Label
    Friend WithEvents lblSoundCountCaption As Label
    Friend WithEvents lblSoundEmptyCaption As Label
    Friend WithEvents lblSoundOverflowCaption As Label
    Friend WithEvents lblSoundAdvanceCaption As Label
    Friend WithEvents lblSoundLateCaption As Label
    Friend WithEvents lblSoundOutAdvanceCaption As Label
    Friend WithEvents lblSoundOutLateCaption As Label
    Friend WithEvents lblSoundSyncCountCaption As Label
    Friend WithEvents lblSoundSyncFailCaption As Label
End Class

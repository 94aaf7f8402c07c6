<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chView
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
        Me.lblStream = New System.Windows.Forms.Label()
        Me.lblAesLink = New System.Windows.Forms.Label()
        Me.lblAesQors3 = New System.Windows.Forms.Label()
        Me.lblAesQors2 = New System.Windows.Forms.Label()
        Me.lblAesCount = New System.Windows.Forms.Label()
        Me.lblAesSLost = New System.Windows.Forms.Label()
        Me.lblAesTLost = New System.Windows.Forms.Label()
        Me.lblAesQors1 = New System.Windows.Forms.Label()
        Me.lblSoundActive = New System.Windows.Forms.Label()
        Me.lblSoundSyncFail = New System.Windows.Forms.Label()
        Me.lblSoundLate = New System.Windows.Forms.Label()
        Me.lblSoundCount = New System.Windows.Forms.Label()
        Me.lblSoundEmpty = New System.Windows.Forms.Label()
        Me.lblSoundSyncCount = New System.Windows.Forms.Label()
        Me.lblSoundOutLate = New System.Windows.Forms.Label()
        Me.lblSoundAdvance = New System.Windows.Forms.Label()
        Me.lblSoundOutAdvance = New System.Windows.Forms.Label()
        Me.lblSoundOverflow = New System.Windows.Forms.Label()
        Me.chLabel = New System.Windows.Forms.Label()
        Me.lblAesPushFail = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'lblStream
        '
        Me.lblStream.AutoSize = True
        Me.lblStream.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStream.Location = New System.Drawing.Point(6, 45)
        Me.lblStream.Name = "lblStream"
        Me.lblStream.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStream.Size = New System.Drawing.Size(16, 17)
        Me.lblStream.TabIndex = 2
        Me.lblStream.Text = "0"
        '
        'lblAesLink
        '
        Me.lblAesLink.AutoSize = True
        Me.lblAesLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesLink.Location = New System.Drawing.Point(6, 30)
        Me.lblAesLink.Name = "lblAesLink"
        Me.lblAesLink.Size = New System.Drawing.Size(42, 17)
        Me.lblAesLink.TabIndex = 1
        Me.lblAesLink.Text = "LINK"
        '
        'lblAesQors3
        '
        Me.lblAesQors3.AutoSize = True
        Me.lblAesQors3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesQors3.Location = New System.Drawing.Point(6, 135)
        Me.lblAesQors3.Name = "lblAesQors3"
        Me.lblAesQors3.Size = New System.Drawing.Size(16, 17)
        Me.lblAesQors3.TabIndex = 2
        Me.lblAesQors3.Text = "0"
        '
        'lblAesQors2
        '
        Me.lblAesQors2.AutoSize = True
        Me.lblAesQors2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesQors2.Location = New System.Drawing.Point(6, 120)
        Me.lblAesQors2.Name = "lblAesQors2"
        Me.lblAesQors2.Size = New System.Drawing.Size(16, 17)
        Me.lblAesQors2.TabIndex = 2
        Me.lblAesQors2.Text = "0"
        '
        'lblAesCount
        '
        Me.lblAesCount.AutoSize = True
        Me.lblAesCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesCount.Location = New System.Drawing.Point(6, 60)
        Me.lblAesCount.Name = "lblAesCount"
        Me.lblAesCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAesCount.Size = New System.Drawing.Size(16, 17)
        Me.lblAesCount.TabIndex = 2
        Me.lblAesCount.Text = "0"
        '
        'lblAesSLost
        '
        Me.lblAesSLost.AutoSize = True
        Me.lblAesSLost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesSLost.Location = New System.Drawing.Point(6, 75)
        Me.lblAesSLost.Name = "lblAesSLost"
        Me.lblAesSLost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAesSLost.Size = New System.Drawing.Size(16, 17)
        Me.lblAesSLost.TabIndex = 2
        Me.lblAesSLost.Text = "0"
        '
        'lblAesTLost
        '
        Me.lblAesTLost.AutoSize = True
        Me.lblAesTLost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesTLost.Location = New System.Drawing.Point(6, 90)
        Me.lblAesTLost.Name = "lblAesTLost"
        Me.lblAesTLost.Size = New System.Drawing.Size(16, 17)
        Me.lblAesTLost.TabIndex = 2
        Me.lblAesTLost.Text = "0"
        '
        'lblAesQors1
        '
        Me.lblAesQors1.AutoSize = True
        Me.lblAesQors1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesQors1.Location = New System.Drawing.Point(6, 105)
        Me.lblAesQors1.Name = "lblAesQors1"
        Me.lblAesQors1.Size = New System.Drawing.Size(16, 17)
        Me.lblAesQors1.TabIndex = 2
        Me.lblAesQors1.Text = "0"
        '
        'lblSoundActive
        '
        Me.lblSoundActive.AutoSize = True
        Me.lblSoundActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundActive.Location = New System.Drawing.Point(6, 175)
        Me.lblSoundActive.Name = "lblSoundActive"
        Me.lblSoundActive.Size = New System.Drawing.Size(62, 17)
        Me.lblSoundActive.TabIndex = 1
        Me.lblSoundActive.Text = "ACTIVE"
        '
        'lblSoundSyncFail
        '
        Me.lblSoundSyncFail.AutoSize = True
        Me.lblSoundSyncFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundSyncFail.Location = New System.Drawing.Point(6, 310)
        Me.lblSoundSyncFail.Name = "lblSoundSyncFail"
        Me.lblSoundSyncFail.Size = New System.Drawing.Size(16, 17)
        Me.lblSoundSyncFail.TabIndex = 2
        Me.lblSoundSyncFail.Text = "0"
        '
        'lblSoundLate
        '
        Me.lblSoundLate.AutoSize = True
        Me.lblSoundLate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundLate.Location = New System.Drawing.Point(6, 250)
        Me.lblSoundLate.Name = "lblSoundLate"
        Me.lblSoundLate.Size = New System.Drawing.Size(16, 17)
        Me.lblSoundLate.TabIndex = 2
        Me.lblSoundLate.Text = "0"
        '
        'lblSoundCount
        '
        Me.lblSoundCount.AutoSize = True
        Me.lblSoundCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundCount.Location = New System.Drawing.Point(6, 190)
        Me.lblSoundCount.Name = "lblSoundCount"
        Me.lblSoundCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSoundCount.Size = New System.Drawing.Size(16, 17)
        Me.lblSoundCount.TabIndex = 2
        Me.lblSoundCount.Text = "0"
        '
        'lblSoundEmpty
        '
        Me.lblSoundEmpty.AutoSize = True
        Me.lblSoundEmpty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundEmpty.Location = New System.Drawing.Point(6, 205)
        Me.lblSoundEmpty.Name = "lblSoundEmpty"
        Me.lblSoundEmpty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSoundEmpty.Size = New System.Drawing.Size(16, 17)
        Me.lblSoundEmpty.TabIndex = 2
        Me.lblSoundEmpty.Text = "0"
        '
        'lblSoundSyncCount
        '
        Me.lblSoundSyncCount.AutoSize = True
        Me.lblSoundSyncCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundSyncCount.Location = New System.Drawing.Point(6, 295)
        Me.lblSoundSyncCount.Name = "lblSoundSyncCount"
        Me.lblSoundSyncCount.Size = New System.Drawing.Size(16, 17)
        Me.lblSoundSyncCount.TabIndex = 2
        Me.lblSoundSyncCount.Text = "0"
        '
        'lblSoundOutLate
        '
        Me.lblSoundOutLate.AutoSize = True
        Me.lblSoundOutLate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundOutLate.Location = New System.Drawing.Point(6, 280)
        Me.lblSoundOutLate.Name = "lblSoundOutLate"
        Me.lblSoundOutLate.Size = New System.Drawing.Size(16, 17)
        Me.lblSoundOutLate.TabIndex = 2
        Me.lblSoundOutLate.Text = "0"
        '
        'lblSoundAdvance
        '
        Me.lblSoundAdvance.AutoSize = True
        Me.lblSoundAdvance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundAdvance.Location = New System.Drawing.Point(6, 235)
        Me.lblSoundAdvance.Name = "lblSoundAdvance"
        Me.lblSoundAdvance.Size = New System.Drawing.Size(16, 17)
        Me.lblSoundAdvance.TabIndex = 2
        Me.lblSoundAdvance.Text = "0"
        '
        'lblSoundOutAdvance
        '
        Me.lblSoundOutAdvance.AutoSize = True
        Me.lblSoundOutAdvance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundOutAdvance.Location = New System.Drawing.Point(6, 265)
        Me.lblSoundOutAdvance.Name = "lblSoundOutAdvance"
        Me.lblSoundOutAdvance.Size = New System.Drawing.Size(16, 17)
        Me.lblSoundOutAdvance.TabIndex = 2
        Me.lblSoundOutAdvance.Text = "0"
        '
        'lblSoundOverflow
        '
        Me.lblSoundOverflow.AutoSize = True
        Me.lblSoundOverflow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundOverflow.Location = New System.Drawing.Point(6, 220)
        Me.lblSoundOverflow.Name = "lblSoundOverflow"
        Me.lblSoundOverflow.Size = New System.Drawing.Size(16, 17)
        Me.lblSoundOverflow.TabIndex = 2
        Me.lblSoundOverflow.Text = "0"
        '
        'chLabel
        '
        Me.chLabel.AutoSize = True
        Me.chLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chLabel.Location = New System.Drawing.Point(6, 6)
        Me.chLabel.Name = "chLabel"
        Me.chLabel.Size = New System.Drawing.Size(75, 16)
        Me.chLabel.TabIndex = 5
        Me.chLabel.Text = "Channel 0"
        '
        'lblAesPushFail
        '
        Me.lblAesPushFail.AutoSize = True
        Me.lblAesPushFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesPushFail.Location = New System.Drawing.Point(6, 150)
        Me.lblAesPushFail.Name = "lblAesPushFail"
        Me.lblAesPushFail.Size = New System.Drawing.Size(16, 17)
        Me.lblAesPushFail.TabIndex = 6
        Me.lblAesPushFail.Text = "0"
        '
        'chView
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(117, 332)
        Me.Controls.Add(Me.lblAesPushFail)
        Me.Controls.Add(Me.chLabel)
        Me.Controls.Add(Me.lblSoundActive)
        Me.Controls.Add(Me.lblSoundSyncFail)
        Me.Controls.Add(Me.lblAesLink)
        Me.Controls.Add(Me.lblSoundLate)
        Me.Controls.Add(Me.lblAesQors3)
        Me.Controls.Add(Me.lblAesQors2)
        Me.Controls.Add(Me.lblSoundCount)
        Me.Controls.Add(Me.lblStream)
        Me.Controls.Add(Me.lblAesCount)
        Me.Controls.Add(Me.lblSoundEmpty)
        Me.Controls.Add(Me.lblSoundSyncCount)
        Me.Controls.Add(Me.lblAesSLost)
        Me.Controls.Add(Me.lblSoundOutLate)
        Me.Controls.Add(Me.lblSoundAdvance)
        Me.Controls.Add(Me.lblSoundOutAdvance)
        Me.Controls.Add(Me.lblSoundOverflow)
        Me.Controls.Add(Me.lblAesQors1)
        Me.Controls.Add(Me.lblAesTLost)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.Name = "chView"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "chView"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblStream As Label
    Friend WithEvents lblAesLink As Label
    Friend WithEvents lblAesQors2 As Label
    Friend WithEvents lblAesCount As Label
    Friend WithEvents lblAesSLost As Label
    Friend WithEvents lblAesTLost As Label
    Friend WithEvents lblAesQors1 As Label
    Friend WithEvents lblSoundActive As Label
    Friend WithEvents lblSoundSyncFail As Label
    Friend WithEvents lblSoundLate As Label
    Friend WithEvents lblSoundCount As Label
    Friend WithEvents lblSoundEmpty As Label
    Friend WithEvents lblSoundSyncCount As Label
    Friend WithEvents lblSoundOutLate As Label
    Friend WithEvents lblSoundAdvance As Label
    Friend WithEvents lblSoundOutAdvance As Label
    Friend WithEvents lblSoundOverflow As Label
    Friend WithEvents lblAesQors3 As Label
    Friend WithEvents chLabel As Label
    Friend WithEvents lblAesPushFail As Label
End Class

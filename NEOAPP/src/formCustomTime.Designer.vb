<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formCustomTime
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formCustomTime))
        Me.customTime = New System.Windows.Forms.DateTimePicker()
        Me.labelCustomDateTime = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.calendar = New System.Windows.Forms.MonthCalendar()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'customTime
        '
        Me.customTime.Format = System.Windows.Forms.DateTimePickerFormat.Time
        Me.customTime.Location = New System.Drawing.Point(272, 130)
        Me.customTime.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.customTime.MinDate = New Date(2025, 1, 1, 0, 0, 0, 0)
        Me.customTime.Name = "customTime"
        Me.customTime.ShowUpDown = True
        Me.customTime.Size = New System.Drawing.Size(92, 20)
        Me.customTime.TabIndex = 0
        Me.customTime.Value = New Date(2025, 2, 6, 13, 31, 36, 0)
        '
        'labelCustomDateTime
        '
        Me.labelCustomDateTime.AutoSize = True
        Me.labelCustomDateTime.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.25!)
        Me.labelCustomDateTime.Location = New System.Drawing.Point(100, 21)
        Me.labelCustomDateTime.Name = "labelCustomDateTime"
        Me.labelCustomDateTime.Size = New System.Drawing.Size(198, 16)
        Me.labelCustomDateTime.TabIndex = 8
        Me.labelCustomDateTime.Text = "Choose a custom date and time:"
        '
        'btnOK
        '
        Me.btnOK.BackColor = System.Drawing.SystemColors.Control
        Me.btnOK.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.Location = New System.Drawing.Point(282, 245)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(100, 23)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "Confirm Changes"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'calendar
        '
        Me.calendar.Location = New System.Drawing.Point(28, 58)
        Me.calendar.MaxDate = New Date(2050, 1, 1, 0, 0, 0, 0)
        Me.calendar.MaxSelectionCount = 1
        Me.calendar.MinDate = New Date(2025, 1, 1, 0, 0, 0, 0)
        Me.calendar.Name = "calendar"
        Me.calendar.ShowWeekNumbers = True
        Me.calendar.TabIndex = 10
        '
        'btnCancel
        '
        Me.btnCancel.BackColor = System.Drawing.SystemColors.Control
        Me.btnCancel.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.Location = New System.Drawing.Point(176, 245)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(100, 23)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'formCustomTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(394, 279)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.customTime)
        Me.Controls.Add(Me.labelCustomDateTime)
        Me.Controls.Add(Me.calendar)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(500, 500)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(353, 214)
        Me.Name = "formCustomTime"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Update Custom Time"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Timer2 As Timer
    Friend WithEvents labelCustomDateTime As Label
    Friend WithEvents calendar As MonthCalendar
    Friend WithEvents customTime As DateTimePicker
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
End Class

' Layout of formAcsiButtonsEdit (the ACSI profile button editor), written for the missing form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formAcsiButtonsEdit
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
        Me.labelTitle = New System.Windows.Forms.Label()
        Me.dgButtons = New System.Windows.Forms.DataGridView()
        Me.colButton = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAssignation = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colGroupMode = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.btnOk = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.dgButtons, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'labelTitle
        '
        Me.labelTitle.AutoSize = True
        Me.labelTitle.Location = New System.Drawing.Point(12, 12)
        Me.labelTitle.Name = "labelTitle"
        Me.labelTitle.Size = New System.Drawing.Size(100, 13)
        Me.labelTitle.TabIndex = 0
        Me.labelTitle.Text = "Buttons"
        '
        'dgButtons
        '
        Me.dgButtons.AllowUserToAddRows = False
        Me.dgButtons.AllowUserToDeleteRows = False
        Me.dgButtons.AllowUserToResizeRows = False
        Me.dgButtons.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgButtons.BackgroundColor = System.Drawing.Color.Silver
        Me.dgButtons.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgButtons.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colButton, Me.colAssignation, Me.colGroupMode})
        Me.dgButtons.Location = New System.Drawing.Point(15, 35)
        Me.dgButtons.MultiSelect = False
        Me.dgButtons.Name = "dgButtons"
        Me.dgButtons.RowHeadersVisible = False
        Me.dgButtons.Size = New System.Drawing.Size(330, 240)
        Me.dgButtons.TabIndex = 1
        '
        'colButton
        '
        Me.colButton.HeaderText = "Button"
        Me.colButton.Name = "colButton"
        Me.colButton.ReadOnly = True
        Me.colButton.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colAssignation
        '
        Me.colAssignation.HeaderText = "Assignation"
        Me.colAssignation.MaxInputLength = 3
        Me.colAssignation.Name = "colAssignation"
        Me.colAssignation.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colGroupMode
        '
        Me.colGroupMode.HeaderText = "Group mode"
        Me.colGroupMode.Name = "colGroupMode"
        '
        'btnOk
        '
        Me.btnOk.Location = New System.Drawing.Point(189, 285)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 25)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(270, 285)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 25)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'formAcsiButtonsEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(360, 322)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.dgButtons)
        Me.Controls.Add(Me.labelTitle)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formAcsiButtonsEdit"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "ACSI Buttons"
        CType(Me.dgButtons, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents labelTitle As System.Windows.Forms.Label
    Friend WithEvents dgButtons As System.Windows.Forms.DataGridView
    Friend WithEvents colButton As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAssignation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colGroupMode As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formAcsinetAddr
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dataGridTitleLabel = New System.Windows.Forms.Label()
        Me.dataGridViewAddr = New System.Windows.Forms.DataGridView()
        Me.colUsage = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.dataGridViewAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dataGridTitleLabel
        '
        Me.dataGridTitleLabel.AutoSize = True
        Me.dataGridTitleLabel.Location = New System.Drawing.Point(25, 22)
        Me.dataGridTitleLabel.Name = "dataGridTitleLabel"
        Me.dataGridTitleLabel.Size = New System.Drawing.Size(261, 13)
        Me.dataGridTitleLabel.TabIndex = 0
        Me.dataGridTitleLabel.Text = "Multicast Addresses for ACSINet Domain/Cluster ID: x"
        '
        'dataGridViewAddr
        '
        Me.dataGridViewAddr.AllowUserToAddRows = False
        Me.dataGridViewAddr.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.dataGridViewAddr.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dataGridViewAddr.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dataGridViewAddr.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.dataGridViewAddr.BackgroundColor = System.Drawing.Color.Silver
        Me.dataGridViewAddr.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dataGridViewAddr.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dataGridViewAddr.ColumnHeadersHeight = 34
        Me.dataGridViewAddr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dataGridViewAddr.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUsage, Me.colAddr})
        Me.dataGridViewAddr.GridColor = System.Drawing.Color.Silver
        Me.dataGridViewAddr.Location = New System.Drawing.Point(28, 51)
        Me.dataGridViewAddr.Name = "dataGridViewAddr"
        Me.dataGridViewAddr.ReadOnly = True
        Me.dataGridViewAddr.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dataGridViewAddr.RowHeadersVisible = False
        Me.dataGridViewAddr.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dataGridViewAddr.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.dataGridViewAddr.Size = New System.Drawing.Size(318, 390)
        Me.dataGridViewAddr.TabIndex = 1
        '
        'colUsage
        '
        Me.colUsage.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colUsage.DefaultCellStyle = DataGridViewCellStyle2
        Me.colUsage.HeaderText = "Usage"
        Me.colUsage.Name = "colUsage"
        Me.colUsage.ReadOnly = True
        Me.colUsage.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colUsage.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colAddr
        '
        Me.colAddr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colAddr.DefaultCellStyle = DataGridViewCellStyle3
        Me.colAddr.HeaderText = "Multicast IP Address"
        Me.colAddr.Name = "colAddr"
        Me.colAddr.ReadOnly = True
        Me.colAddr.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'formAcsinetAddr
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(376, 441)
        Me.Controls.Add(Me.dataGridViewAddr)
        Me.Controls.Add(Me.dataGridTitleLabel)
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(392, 480)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(392, 480)
        Me.Name = "formAcsinetAddr"
        Me.ShowIcon = False
        Me.Text = "ACSINet Multicast Addressing"
        CType(Me.dataGridViewAddr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents dataGridTitleLabel As System.Windows.Forms.Label
    Friend WithEvents dataGridViewAddr As System.Windows.Forms.DataGridView
    Friend WithEvents colUsage As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAddr As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

' CobraNet information panel of the debug tools (layout): the CM2 slots and the CM2 status.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formCobranetInfo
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBoxSlots = New System.Windows.Forms.GroupBox()
        Me.dgSlots = New System.Windows.Forms.DataGridView()
        Me.colSlot = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBundle = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSubmap = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBoxStatus = New System.Windows.Forms.GroupBox()
        Me.dgStatus = New System.Windows.Forms.DataGridView()
        Me.colItem = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colValue = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBoxSlots.SuspendLayout()
        CType(Me.dgSlots, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxStatus.SuspendLayout()
        CType(Me.dgStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxSlots
        '
        Me.GroupBoxSlots.Controls.Add(Me.dgSlots)
        Me.GroupBoxSlots.Location = New System.Drawing.Point(12, 12)
        Me.GroupBoxSlots.Name = "GroupBoxSlots"
        Me.GroupBoxSlots.Size = New System.Drawing.Size(400, 345)
        Me.GroupBoxSlots.TabIndex = 0
        Me.GroupBoxSlots.TabStop = False
        Me.GroupBoxSlots.Text = "CobraNet slots"
        '
        'dgSlots
        '
        Me.dgSlots.AllowUserToAddRows = False
        Me.dgSlots.AllowUserToDeleteRows = False
        Me.dgSlots.AllowUserToResizeRows = False
        Me.dgSlots.BackgroundColor = System.Drawing.Color.Silver
        Me.dgSlots.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgSlots.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colSlot, Me.colBundle, Me.colSubmap})
        Me.dgSlots.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgSlots.Name = "dgSlots"
        Me.dgSlots.ReadOnly = True
        Me.dgSlots.RowHeadersVisible = False
        Me.dgSlots.TabIndex = 0
        '
        'colSlot
        '
        Me.colSlot.HeaderText = "Slot"
        Me.colSlot.Name = "colSlot"
        Me.colSlot.ReadOnly = True
        Me.colSlot.Width = 70
        '
        'colBundle
        '
        Me.colBundle.HeaderText = "Bundle"
        Me.colBundle.Name = "colBundle"
        Me.colBundle.ReadOnly = True
        Me.colBundle.Width = 70
        '
        'colSubmap
        '
        Me.colSubmap.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colSubmap.HeaderText = "Submap (channel of each position)"
        Me.colSubmap.Name = "colSubmap"
        Me.colSubmap.ReadOnly = True
        '
        'GroupBoxStatus
        '
        Me.GroupBoxStatus.Controls.Add(Me.dgStatus)
        Me.GroupBoxStatus.Location = New System.Drawing.Point(424, 12)
        Me.GroupBoxStatus.Name = "GroupBoxStatus"
        Me.GroupBoxStatus.Size = New System.Drawing.Size(260, 260)
        Me.GroupBoxStatus.TabIndex = 1
        Me.GroupBoxStatus.TabStop = False
        Me.GroupBoxStatus.Text = "CM2 status"
        '
        'dgStatus
        '
        Me.dgStatus.AllowUserToAddRows = False
        Me.dgStatus.AllowUserToDeleteRows = False
        Me.dgStatus.AllowUserToResizeRows = False
        Me.dgStatus.BackgroundColor = System.Drawing.Color.Silver
        Me.dgStatus.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgStatus.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colItem, Me.colValue})
        Me.dgStatus.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgStatus.Name = "dgStatus"
        Me.dgStatus.ReadOnly = True
        Me.dgStatus.RowHeadersVisible = False
        Me.dgStatus.TabIndex = 0
        '
        'colItem
        '
        Me.colItem.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colItem.HeaderText = "Item"
        Me.colItem.Name = "colItem"
        Me.colItem.ReadOnly = True
        '
        'colValue
        '
        Me.colValue.HeaderText = "Value"
        Me.colValue.Name = "colValue"
        Me.colValue.ReadOnly = True
        Me.colValue.Width = 80
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(610, 330)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 2
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Interval = 500
        '
        'formCobranetInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(696, 369)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.GroupBoxStatus)
        Me.Controls.Add(Me.GroupBoxSlots)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "formCobranetInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "CobraNet Info"
        Me.GroupBoxSlots.ResumeLayout(False)
        CType(Me.dgSlots, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxStatus.ResumeLayout(False)
        CType(Me.dgStatus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxSlots As GroupBox
    Friend WithEvents dgSlots As DataGridView
    Friend WithEvents colSlot As DataGridViewTextBoxColumn
    Friend WithEvents colBundle As DataGridViewTextBoxColumn
    Friend WithEvents colSubmap As DataGridViewTextBoxColumn
    Friend WithEvents GroupBoxStatus As GroupBox
    Friend WithEvents dgStatus As DataGridView
    Friend WithEvents colItem As DataGridViewTextBoxColumn
    Friend WithEvents colValue As DataGridViewTextBoxColumn
    Friend WithEvents btnBack As Button
    Friend WithEvents TimerRefresco As Timer
End Class

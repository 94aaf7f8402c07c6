<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formUdpClientsInfo
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formUdpClientsInfo))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.dgUdpInfo = New System.Windows.Forms.DataGridView()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLevelAccess = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colWorkingMode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colExclusive = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colStart = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLastCom = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTag = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblCount = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkExclusive = New System.Windows.Forms.CheckBox()
        Me.chkRuntime = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        CType(Me.dgUdpInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(698, 9)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 0
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'dgUdpInfo
        '
        Me.dgUdpInfo.AllowUserToAddRows = False
        Me.dgUdpInfo.AllowUserToDeleteRows = False
        Me.dgUdpInfo.AllowUserToResizeColumns = False
        Me.dgUdpInfo.AllowUserToResizeRows = False
        Me.dgUdpInfo.BackgroundColor = System.Drawing.Color.Silver
        Me.dgUdpInfo.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgUdpInfo.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgUdpInfo.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgUdpInfo.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colIp, Me.colPort, Me.colLevelAccess, Me.colWorkingMode, Me.colExclusive, Me.colStart, Me.colLastCom, Me.colTag})
        Me.dgUdpInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgUdpInfo.Location = New System.Drawing.Point(3, 39)
        Me.dgUdpInfo.MultiSelect = False
        Me.dgUdpInfo.Name = "dgUdpInfo"
        Me.dgUdpInfo.ReadOnly = True
        Me.dgUdpInfo.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgUdpInfo.RowHeadersVisible = False
        Me.dgUdpInfo.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgUdpInfo.ShowCellToolTips = False
        Me.dgUdpInfo.ShowEditingIcon = False
        Me.dgUdpInfo.Size = New System.Drawing.Size(801, 200)
        Me.dgUdpInfo.TabIndex = 1
        '
        'colId
        '
        Me.colId.HeaderText = "Id"
        Me.colId.Name = "colId"
        Me.colId.ReadOnly = True
        Me.colId.Width = 30
        '
        'colIp
        '
        Me.colIp.HeaderText = "IP"
        Me.colIp.Name = "colIp"
        Me.colIp.ReadOnly = True
        Me.colIp.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'colPort
        '
        Me.colPort.HeaderText = "Port"
        Me.colPort.Name = "colPort"
        Me.colPort.ReadOnly = True
        Me.colPort.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colPort.Width = 60
        '
        'colLevelAccess
        '
        Me.colLevelAccess.HeaderText = "L.Access"
        Me.colLevelAccess.Name = "colLevelAccess"
        Me.colLevelAccess.ReadOnly = True
        Me.colLevelAccess.Width = 60
        '
        'colWorkingMode
        '
        Me.colWorkingMode.HeaderText = "Working Mode"
        Me.colWorkingMode.Name = "colWorkingMode"
        Me.colWorkingMode.ReadOnly = True
        Me.colWorkingMode.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colWorkingMode.Width = 90
        '
        'colExclusive
        '
        Me.colExclusive.HeaderText = "Exclusive"
        Me.colExclusive.Name = "colExclusive"
        Me.colExclusive.ReadOnly = True
        Me.colExclusive.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colExclusive.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colExclusive.Width = 60
        '
        'colStart
        '
        Me.colStart.HeaderText = "Connection start"
        Me.colStart.Name = "colStart"
        Me.colStart.ReadOnly = True
        Me.colStart.Width = 130
        '
        'colLastCom
        '
        Me.colLastCom.HeaderText = "Last com.(s)"
        Me.colLastCom.Name = "colLastCom"
        Me.colLastCom.ReadOnly = True
        Me.colLastCom.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colLastCom.Width = 70
        '
        'colTag
        '
        Me.colTag.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colTag.HeaderText = "Tag"
        Me.colTag.Name = "colTag"
        Me.colTag.ReadOnly = True
        Me.colTag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Timer1
        '
        Me.Timer1.Interval = 2000
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblCount)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(3, 16)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(801, 23)
        Me.Panel1.TabIndex = 0
        '
        'lblCount
        '
        Me.lblCount.Location = New System.Drawing.Point(16, 4)
        Me.lblCount.Name = "lblCount"
        Me.lblCount.Size = New System.Drawing.Size(100, 17)
        Me.lblCount.TabIndex = 0
        Me.lblCount.Text = "Count = 0"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 251)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(807, 238)
        Me.Panel2.TabIndex = 1
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.chkExclusive)
        Me.GroupBox1.Controls.Add(Me.chkRuntime)
        Me.GroupBox1.Location = New System.Drawing.Point(22, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(200, 67)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Working Mode"
        '
        'chkExclusive
        '
        Me.chkExclusive.AutoSize = True
        Me.chkExclusive.Location = New System.Drawing.Point(6, 42)
        Me.chkExclusive.Name = "chkExclusive"
        Me.chkExclusive.Size = New System.Drawing.Size(144, 17)
        Me.chkExclusive.TabIndex = 1
        Me.chkExclusive.Text = "Exclusive Mode Request"
        Me.chkExclusive.UseVisualStyleBackColor = True
        '
        'chkRuntime
        '
        Me.chkRuntime.AutoSize = True
        Me.chkRuntime.Location = New System.Drawing.Point(6, 19)
        Me.chkRuntime.Name = "chkRuntime"
        Me.chkRuntime.Size = New System.Drawing.Size(138, 17)
        Me.chkRuntime.TabIndex = 0
        Me.chkRuntime.Text = "Runtime Mode Request"
        Me.chkRuntime.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgUdpInfo)
        Me.GroupBox2.Controls.Add(Me.Panel1)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(807, 242)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Connected Clients"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel3, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.MinimumSize = New System.Drawing.Size(813, 544)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.40651!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 49.59349!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 51.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(813, 544)
        Me.TableLayoutPanel1.TabIndex = 41
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.btnBack)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(3, 495)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(807, 46)
        Me.Panel3.TabIndex = 2
        '
        'formUdpClientsInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(813, 544)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(829, 372)
        Me.Name = "formUdpClientsInfo"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UDP Clients Info"
        CType(Me.dgUdpInfo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnBack As Button
    Friend WithEvents dgUdpInfo As DataGridView
    Friend WithEvents Timer1 As Timer
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblCount As Label
    Friend WithEvents Panel2 As Panel
    Friend WithEvents chkExclusive As CheckBox
    Friend WithEvents chkRuntime As CheckBox
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents colId As DataGridViewTextBoxColumn
    Friend WithEvents colIp As DataGridViewTextBoxColumn
    Friend WithEvents colPort As DataGridViewTextBoxColumn
    Friend WithEvents colLevelAccess As DataGridViewTextBoxColumn
    Friend WithEvents colWorkingMode As DataGridViewTextBoxColumn
    Friend WithEvents colExclusive As DataGridViewCheckBoxColumn
    Friend WithEvents colStart As DataGridViewTextBoxColumn
    Friend WithEvents colLastCom As DataGridViewTextBoxColumn
    Friend WithEvents colTag As DataGridViewTextBoxColumn
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel3 As Panel
End Class

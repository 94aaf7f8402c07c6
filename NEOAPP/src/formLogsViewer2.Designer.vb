<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formLogsViewer2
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
		Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formLogsViewer2))
		Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
		Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
		Me.GroupBox1 = New System.Windows.Forms.GroupBox()
		Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
		Me.dgViewer = New System.Windows.Forms.DataGridView()
		Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.Panel1 = New System.Windows.Forms.Panel()
		Me.comboLogPagination = New System.Windows.Forms.ComboBox()
		Me.lblShowingLog = New System.Windows.Forms.Label()
		Me.GroupBox2 = New System.Windows.Forms.GroupBox()
		Me.btnReadErrorLog = New System.Windows.Forms.Button()
		Me.btnClearErrorLog = New System.Windows.Forms.Button()
		Me.btnSaveErrorLog = New System.Windows.Forms.Button()
		Me.btnBack = New System.Windows.Forms.Button()
		Me.TabControl1 = New System.Windows.Forms.TabControl()
		Me.TabPage1 = New System.Windows.Forms.TabPage()
		Me.TabPage2 = New System.Windows.Forms.TabPage()
		Me.Panel2 = New System.Windows.Forms.Panel()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.listBoxErrors = New System.Windows.Forms.ListBox()
		Me.TableLayoutPanel1.SuspendLayout()
		Me.GroupBox1.SuspendLayout()
		Me.TableLayoutPanel2.SuspendLayout()
		CType(Me.dgViewer, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.Panel1.SuspendLayout()
		Me.GroupBox2.SuspendLayout()
		Me.TabControl1.SuspendLayout()
		Me.TabPage1.SuspendLayout()
		Me.TabPage2.SuspendLayout()
		Me.Panel2.SuspendLayout()
		Me.SuspendLayout()
		'
		'Timer1
		'
		Me.Timer1.Enabled = True
		Me.Timer1.Interval = 500
		'
		'TableLayoutPanel1
		'
		Me.TableLayoutPanel1.BackColor = System.Drawing.Color.Silver
		Me.TableLayoutPanel1.ColumnCount = 1
		Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 1)
		Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 2)
		Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel1.Location = New System.Drawing.Point(3, 3)
		Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
		Me.TableLayoutPanel1.RowCount = 4
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 15.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
		Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
		Me.TableLayoutPanel1.Size = New System.Drawing.Size(752, 531)
		Me.TableLayoutPanel1.TabIndex = 3
		'
		'GroupBox1
		'
		Me.GroupBox1.Controls.Add(Me.TableLayoutPanel2)
		Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GroupBox1.Location = New System.Drawing.Point(3, 18)
		Me.GroupBox1.Name = "GroupBox1"
		Me.GroupBox1.Size = New System.Drawing.Size(746, 437)
		Me.GroupBox1.TabIndex = 0
		Me.GroupBox1.TabStop = False
		Me.GroupBox1.Text = "Log Viewer"
		'
		'TableLayoutPanel2
		'
		Me.TableLayoutPanel2.ColumnCount = 1
		Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
		Me.TableLayoutPanel2.Controls.Add(Me.dgViewer, 0, 1)
		Me.TableLayoutPanel2.Controls.Add(Me.Panel1, 0, 0)
		Me.TableLayoutPanel2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TableLayoutPanel2.Location = New System.Drawing.Point(3, 17)
		Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
		Me.TableLayoutPanel2.RowCount = 2
		Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
		Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle())
		Me.TableLayoutPanel2.Size = New System.Drawing.Size(740, 417)
		Me.TableLayoutPanel2.TabIndex = 1
		'
		'dgViewer
		'
		Me.dgViewer.AllowDrop = True
		Me.dgViewer.AllowUserToAddRows = False
		Me.dgViewer.AllowUserToDeleteRows = False
		Me.dgViewer.AllowUserToResizeColumns = False
		Me.dgViewer.AllowUserToResizeRows = False
		Me.dgViewer.BackgroundColor = System.Drawing.Color.Silver
		Me.dgViewer.BorderStyle = System.Windows.Forms.BorderStyle.None
		Me.dgViewer.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
		Me.dgViewer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.dgViewer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colId, Me.colDate, Me.colType, Me.colDescription})
		Me.dgViewer.Dock = System.Windows.Forms.DockStyle.Fill
		Me.dgViewer.EnableHeadersVisualStyles = False
		Me.dgViewer.Location = New System.Drawing.Point(3, 33)
		Me.dgViewer.Name = "dgViewer"
		Me.dgViewer.ReadOnly = True
		Me.dgViewer.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
		Me.dgViewer.RowHeadersVisible = False
		Me.dgViewer.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.dgViewer.Size = New System.Drawing.Size(734, 381)
		Me.dgViewer.TabIndex = 0
		'
		'colId
		'
		Me.colId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
		DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
		Me.colId.DefaultCellStyle = DataGridViewCellStyle1
		Me.colId.FillWeight = 114.2132!
		Me.colId.Frozen = True
		Me.colId.HeaderText = "ID"
		Me.colId.MaxInputLength = 32
		Me.colId.MinimumWidth = 50
		Me.colId.Name = "colId"
		Me.colId.ReadOnly = True
		Me.colId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.colId.Width = 50
		'
		'colDate
		'
		Me.colDate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
		Me.colDate.FillWeight = 9.189941!
		Me.colDate.HeaderText = "Date"
		Me.colDate.MaxInputLength = 128
		Me.colDate.MinimumWidth = 200
		Me.colDate.Name = "colDate"
		Me.colDate.ReadOnly = True
		Me.colDate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.colDate.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colDate.Width = 200
		'
		'colType
		'
		Me.colType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
		Me.colType.HeaderText = "Type"
		Me.colType.MaxInputLength = 100
		Me.colType.MinimumWidth = 50
		Me.colType.Name = "colType"
		Me.colType.ReadOnly = True
		Me.colType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		Me.colType.Visible = False
		Me.colType.Width = 50
		'
		'colDescription
		'
		Me.colDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.colDescription.FillWeight = 176.5969!
		Me.colDescription.HeaderText = "Description"
		Me.colDescription.MaxInputLength = 1000
		Me.colDescription.MinimumWidth = 300
		Me.colDescription.Name = "colDescription"
		Me.colDescription.ReadOnly = True
		Me.colDescription.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'Panel1
		'
		Me.Panel1.Controls.Add(Me.comboLogPagination)
		Me.Panel1.Controls.Add(Me.lblShowingLog)
		Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel1.Location = New System.Drawing.Point(3, 3)
		Me.Panel1.Name = "Panel1"
		Me.Panel1.Size = New System.Drawing.Size(734, 24)
		Me.Panel1.TabIndex = 1
		'
		'comboLogPagination
		'
		Me.comboLogPagination.FormattingEnabled = True
		Me.comboLogPagination.Location = New System.Drawing.Point(457, 0)
		Me.comboLogPagination.Name = "comboLogPagination"
		Me.comboLogPagination.Size = New System.Drawing.Size(242, 23)
		Me.comboLogPagination.TabIndex = 3
		Me.comboLogPagination.Visible = False
		'
		'lblShowingLog
		'
		Me.lblShowingLog.AutoSize = True
		Me.lblShowingLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.lblShowingLog.Location = New System.Drawing.Point(71, 5)
		Me.lblShowingLog.Name = "lblShowingLog"
		Me.lblShowingLog.Size = New System.Drawing.Size(175, 13)
		Me.lblShowingLog.TabIndex = 2
		Me.lblShowingLog.Text = "Showing log: FLT     Total entries: 0"
		Me.lblShowingLog.Visible = False
		'
		'GroupBox2
		'
		Me.GroupBox2.Controls.Add(Me.btnReadErrorLog)
		Me.GroupBox2.Controls.Add(Me.btnClearErrorLog)
		Me.GroupBox2.Controls.Add(Me.btnSaveErrorLog)
		Me.GroupBox2.Controls.Add(Me.btnBack)
		Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.GroupBox2.Location = New System.Drawing.Point(3, 461)
		Me.GroupBox2.Name = "GroupBox2"
		Me.GroupBox2.Size = New System.Drawing.Size(746, 54)
		Me.GroupBox2.TabIndex = 30
		Me.GroupBox2.TabStop = False
		'
		'btnReadErrorLog
		'
		Me.btnReadErrorLog.Anchor = System.Windows.Forms.AnchorStyles.Top
		Me.btnReadErrorLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.btnReadErrorLog.Location = New System.Drawing.Point(320, 20)
		Me.btnReadErrorLog.Name = "btnReadErrorLog"
		Me.btnReadErrorLog.Size = New System.Drawing.Size(94, 22)
		Me.btnReadErrorLog.TabIndex = 1
		Me.btnReadErrorLog.Text = "Read Log"
		Me.btnReadErrorLog.UseVisualStyleBackColor = True
		'
		'btnClearErrorLog
		'
		Me.btnClearErrorLog.Anchor = System.Windows.Forms.AnchorStyles.Top
		Me.btnClearErrorLog.Enabled = False
		Me.btnClearErrorLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.btnClearErrorLog.ForeColor = System.Drawing.Color.Red
		Me.btnClearErrorLog.Location = New System.Drawing.Point(210, 20)
		Me.btnClearErrorLog.Name = "btnClearErrorLog"
		Me.btnClearErrorLog.Size = New System.Drawing.Size(94, 22)
		Me.btnClearErrorLog.TabIndex = 0
		Me.btnClearErrorLog.Text = "Clear Log"
		Me.btnClearErrorLog.UseVisualStyleBackColor = True
		'
		'btnSaveErrorLog
		'
		Me.btnSaveErrorLog.Anchor = System.Windows.Forms.AnchorStyles.Top
		Me.btnSaveErrorLog.Enabled = False
		Me.btnSaveErrorLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.btnSaveErrorLog.Location = New System.Drawing.Point(430, 20)
		Me.btnSaveErrorLog.Name = "btnSaveErrorLog"
		Me.btnSaveErrorLog.Size = New System.Drawing.Size(94, 22)
		Me.btnSaveErrorLog.TabIndex = 2
		Me.btnSaveErrorLog.Text = "Save To File"
		Me.btnSaveErrorLog.UseVisualStyleBackColor = True
		'
		'btnBack
		'
		Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
		Me.btnBack.ForeColor = System.Drawing.Color.Red
		Me.btnBack.Location = New System.Drawing.Point(574, 18)
		Me.btnBack.Name = "btnBack"
		Me.btnBack.Size = New System.Drawing.Size(74, 27)
		Me.btnBack.TabIndex = 3
		Me.btnBack.Text = "BACK"
		Me.btnBack.UseVisualStyleBackColor = True
		'
		'TabControl1
		'
		Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
		Me.TabControl1.Controls.Add(Me.TabPage1)
		Me.TabControl1.Controls.Add(Me.TabPage2)
		Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
		Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
		Me.TabControl1.ItemSize = New System.Drawing.Size(120, 27)
		Me.TabControl1.Location = New System.Drawing.Point(0, 0)
		Me.TabControl1.Name = "TabControl1"
		Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
		Me.TabControl1.SelectedIndex = 0
		Me.TabControl1.Size = New System.Drawing.Size(766, 572)
		Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
		Me.TabControl1.TabIndex = 4
		'
		'TabPage1
		'
		Me.TabPage1.Controls.Add(Me.TableLayoutPanel1)
		Me.TabPage1.Location = New System.Drawing.Point(4, 31)
		Me.TabPage1.Name = "TabPage1"
		Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage1.Size = New System.Drawing.Size(758, 537)
		Me.TabPage1.TabIndex = 0
		Me.TabPage1.Text = "Log Viewer"
		Me.TabPage1.UseVisualStyleBackColor = True
		'
		'TabPage2
		'
		Me.TabPage2.Controls.Add(Me.Panel2)
		Me.TabPage2.Location = New System.Drawing.Point(4, 31)
		Me.TabPage2.Name = "TabPage2"
		Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
		Me.TabPage2.Size = New System.Drawing.Size(758, 537)
		Me.TabPage2.TabIndex = 1
		Me.TabPage2.Text = "Live Errors"
		Me.TabPage2.UseVisualStyleBackColor = True
		'
		'Panel2
		'
		Me.Panel2.BackColor = System.Drawing.Color.Silver
		Me.Panel2.Controls.Add(Me.Label1)
		Me.Panel2.Controls.Add(Me.listBoxErrors)
		Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
		Me.Panel2.Location = New System.Drawing.Point(3, 3)
		Me.Panel2.Name = "Panel2"
		Me.Panel2.Size = New System.Drawing.Size(752, 531)
		Me.Panel2.TabIndex = 0
		'
		'Label1
		'
		Me.Label1.AutoSize = True
		Me.Label1.Location = New System.Drawing.Point(41, 25)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(114, 15)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Current live errors:"
		'
		'listBoxErrors
		'
		Me.listBoxErrors.FormattingEnabled = True
		Me.listBoxErrors.ItemHeight = 15
		Me.listBoxErrors.Location = New System.Drawing.Point(44, 44)
		Me.listBoxErrors.Name = "listBoxErrors"
		Me.listBoxErrors.Size = New System.Drawing.Size(313, 454)
		Me.listBoxErrors.TabIndex = 0
		'
		'formLogsViewer2
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.AutoSize = True
		Me.BackColor = System.Drawing.Color.Silver
		Me.ClientSize = New System.Drawing.Size(766, 572)
		Me.Controls.Add(Me.TabControl1)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.KeyPreview = True
		Me.MinimizeBox = False
		Me.MinimumSize = New System.Drawing.Size(782, 500)
		Me.Name = "formLogsViewer2"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Logs"
		Me.TableLayoutPanel1.ResumeLayout(False)
		Me.GroupBox1.ResumeLayout(False)
		Me.TableLayoutPanel2.ResumeLayout(False)
		CType(Me.dgViewer, System.ComponentModel.ISupportInitialize).EndInit()
		Me.Panel1.ResumeLayout(False)
		Me.Panel1.PerformLayout()
		Me.GroupBox2.ResumeLayout(False)
		Me.TabControl1.ResumeLayout(False)
		Me.TabPage1.ResumeLayout(False)
		Me.TabPage2.ResumeLayout(False)
		Me.Panel2.ResumeLayout(False)
		Me.Panel2.PerformLayout()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Timer1 As System.Windows.Forms.Timer
	Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
	Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents dgViewer As System.Windows.Forms.DataGridView
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnReadErrorLog As System.Windows.Forms.Button
    Friend WithEvents btnClearErrorLog As System.Windows.Forms.Button
    Friend WithEvents btnSaveErrorLog As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents listBoxErrors As System.Windows.Forms.ListBox
    Friend WithEvents lblShowingLog As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents comboLogPagination As System.Windows.Forms.ComboBox
    Friend WithEvents colId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

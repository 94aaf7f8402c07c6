<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formAesLocalMonitor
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
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.dgRxSlots = New System.Windows.Forms.DataGridView()
        Me.colLink = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStreamId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIP = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colChannel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEncrypted = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colCounter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQorj1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQorj24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQors1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colQors24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colLost = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOutOfTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TimerAesMonitorRequest = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.dgTxSlots = New System.Windows.Forms.DataGridView()
        Me.colTxLink = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTxStreamId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTxIp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTxPort = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTxEncrypted = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTxSap = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colTxChNum = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ColTxCounter = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTxOutOfTime = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTxSendFails = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.dgPtp = New System.Windows.Forms.DataGridView()
        Me.ColPtpStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIdentity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMasterIdentity = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOffset = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDelay = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colPtpResetCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnHwReset = New System.Windows.Forms.Button()
        Me.btnResetStats = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.lblErrorsValue = New System.Windows.Forms.Label()
        Me.lblDroppedValue = New System.Windows.Forms.Label()
        Me.lblErrors = New System.Windows.Forms.Label()
        Me.lblRxValue = New System.Windows.Forms.Label()
        Me.lblDropped = New System.Windows.Forms.Label()
        Me.lblRx = New System.Windows.Forms.Label()
        Me.txtErrors = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgRxSlots, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.dgTxSlots, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgPtp, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.dgRxSlots)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(3, 167)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(874, 245)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "AES67 Rx Slots Monitor"
        '
        'dgRxSlots
        '
        Me.dgRxSlots.AllowUserToAddRows = False
        Me.dgRxSlots.AllowUserToDeleteRows = False
        Me.dgRxSlots.AllowUserToResizeColumns = False
        Me.dgRxSlots.AllowUserToResizeRows = False
        Me.dgRxSlots.BackgroundColor = System.Drawing.Color.Silver
        Me.dgRxSlots.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgRxSlots.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgRxSlots.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgRxSlots.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colLink, Me.colId, Me.colStreamId, Me.colIP, Me.colPort, Me.colChannel, Me.colEncrypted, Me.colCounter, Me.colQorj1, Me.colQorj24, Me.colQors1, Me.colQors24, Me.colLost, Me.colOutOfTime})
        Me.dgRxSlots.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgRxSlots.EnableHeadersVisualStyles = False
        Me.dgRxSlots.GridColor = System.Drawing.Color.Silver
        Me.dgRxSlots.Location = New System.Drawing.Point(3, 16)
        Me.dgRxSlots.Name = "dgRxSlots"
        Me.dgRxSlots.ReadOnly = True
        Me.dgRxSlots.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgRxSlots.RowHeadersVisible = False
        Me.dgRxSlots.RowHeadersWidth = 47
        Me.dgRxSlots.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgRxSlots.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgRxSlots.Size = New System.Drawing.Size(868, 226)
        Me.dgRxSlots.TabIndex = 0
        '
        'colLink
        '
        Me.colLink.HeaderText = "Link"
        Me.colLink.MinimumWidth = 10
        Me.colLink.Name = "colLink"
        Me.colLink.ReadOnly = True
        Me.colLink.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colLink.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Automatic
        Me.colLink.Width = 30
        '
        'colId
        '
        Me.colId.HeaderText = "ID"
        Me.colId.MinimumWidth = 30
        Me.colId.Name = "colId"
        Me.colId.ReadOnly = True
        Me.colId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colId.Width = 30
        '
        'colStreamId
        '
        Me.colStreamId.HeaderText = "Stream Id"
        Me.colStreamId.MinimumWidth = 30
        Me.colStreamId.Name = "colStreamId"
        Me.colStreamId.ReadOnly = True
        Me.colStreamId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colStreamId.Width = 60
        '
        'colIP
        '
        Me.colIP.HeaderText = "Stream Ip"
        Me.colIP.MinimumWidth = 30
        Me.colIP.Name = "colIP"
        Me.colIP.ReadOnly = True
        Me.colIP.Width = 120
        '
        'colPort
        '
        Me.colPort.HeaderText = "Stream Port"
        Me.colPort.MinimumWidth = 30
        Me.colPort.Name = "colPort"
        Me.colPort.ReadOnly = True
        Me.colPort.Width = 60
        '
        'colChannel
        '
        Me.colChannel.HeaderText = "Channel"
        Me.colChannel.MinimumWidth = 30
        Me.colChannel.Name = "colChannel"
        Me.colChannel.ReadOnly = True
        Me.colChannel.Width = 60
        '
        'colEncrypted
        '
        Me.colEncrypted.HeaderText = "Encrypted"
        Me.colEncrypted.MinimumWidth = 10
        Me.colEncrypted.Name = "colEncrypted"
        Me.colEncrypted.ReadOnly = True
        Me.colEncrypted.Width = 60
        '
        'colCounter
        '
        Me.colCounter.HeaderText = "Rx Count"
        Me.colCounter.MinimumWidth = 30
        Me.colCounter.Name = "colCounter"
        Me.colCounter.ReadOnly = True
        Me.colCounter.Visible = False
        Me.colCounter.Width = 60
        '
        'colQorj1
        '
        Me.colQorj1.HeaderText = "QOR-J (1s)"
        Me.colQorj1.MinimumWidth = 30
        Me.colQorj1.Name = "colQorj1"
        Me.colQorj1.ReadOnly = True
        Me.colQorj1.Width = 60
        '
        'colQorj24
        '
        Me.colQorj24.HeaderText = "QOR-J (24s)"
        Me.colQorj24.MinimumWidth = 30
        Me.colQorj24.Name = "colQorj24"
        Me.colQorj24.ReadOnly = True
        Me.colQorj24.Width = 60
        '
        'colQors1
        '
        Me.colQors1.HeaderText = "QOR-S (1s)"
        Me.colQors1.MinimumWidth = 30
        Me.colQors1.Name = "colQors1"
        Me.colQors1.ReadOnly = True
        Me.colQors1.Width = 60
        '
        'colQors24
        '
        Me.colQors24.HeaderText = "QOR-S (24s)"
        Me.colQors24.MinimumWidth = 30
        Me.colQors24.Name = "colQors24"
        Me.colQors24.ReadOnly = True
        Me.colQors24.Width = 60
        '
        'colLost
        '
        Me.colLost.HeaderText = "Lost (RTP seq)"
        Me.colLost.MinimumWidth = 80
        Me.colLost.Name = "colLost"
        Me.colLost.ReadOnly = True
        Me.colLost.Width = 80
        '
        'colOutOfTime
        '
        Me.colOutOfTime.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colOutOfTime.HeaderText = "Drops (out of time)"
        Me.colOutOfTime.MinimumWidth = 80
        Me.colOutOfTime.Name = "colOutOfTime"
        Me.colOutOfTime.ReadOnly = True
        '
        'TimerAesMonitorRequest
        '
        Me.TimerAesMonitorRequest.Enabled = True
        Me.TimerAesMonitorRequest.Interval = 1000
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox3, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox1, 0, 2)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 5
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 76.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 88.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 165.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 53.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(880, 633)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.dgTxSlots)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(3, 79)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(874, 82)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "AES67 Tx Slots Monitor"
        '
        'dgTxSlots
        '
        Me.dgTxSlots.AllowUserToAddRows = False
        Me.dgTxSlots.AllowUserToDeleteRows = False
        Me.dgTxSlots.AllowUserToResizeColumns = False
        Me.dgTxSlots.AllowUserToResizeRows = False
        Me.dgTxSlots.BackgroundColor = System.Drawing.Color.Silver
        Me.dgTxSlots.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgTxSlots.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgTxSlots.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgTxSlots.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colTxLink, Me.colTxStreamId, Me.colTxIp, Me.colTxPort, Me.colTxEncrypted, Me.colTxSap, Me.colTxChNum, Me.ColTxCounter, Me.colTxOutOfTime, Me.colTxSendFails})
        Me.dgTxSlots.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgTxSlots.EnableHeadersVisualStyles = False
        Me.dgTxSlots.GridColor = System.Drawing.Color.Silver
        Me.dgTxSlots.Location = New System.Drawing.Point(3, 16)
        Me.dgTxSlots.Name = "dgTxSlots"
        Me.dgTxSlots.ReadOnly = True
        Me.dgTxSlots.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgTxSlots.RowHeadersVisible = False
        Me.dgTxSlots.RowHeadersWidth = 47
        Me.dgTxSlots.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgTxSlots.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgTxSlots.Size = New System.Drawing.Size(868, 63)
        Me.dgTxSlots.TabIndex = 0
        '
        'colTxLink
        '
        Me.colTxLink.HeaderText = "Transmit"
        Me.colTxLink.MinimumWidth = 30
        Me.colTxLink.Name = "colTxLink"
        Me.colTxLink.ReadOnly = True
        Me.colTxLink.Width = 50
        '
        'colTxStreamId
        '
        Me.colTxStreamId.HeaderText = "Stream Id"
        Me.colTxStreamId.MinimumWidth = 30
        Me.colTxStreamId.Name = "colTxStreamId"
        Me.colTxStreamId.ReadOnly = True
        Me.colTxStreamId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colTxStreamId.Width = 60
        '
        'colTxIp
        '
        Me.colTxIp.HeaderText = "Stream IP"
        Me.colTxIp.MinimumWidth = 30
        Me.colTxIp.Name = "colTxIp"
        Me.colTxIp.ReadOnly = True
        Me.colTxIp.Width = 120
        '
        'colTxPort
        '
        Me.colTxPort.HeaderText = "Stream Port"
        Me.colTxPort.MinimumWidth = 30
        Me.colTxPort.Name = "colTxPort"
        Me.colTxPort.ReadOnly = True
        Me.colTxPort.Width = 60
        '
        'colTxEncrypted
        '
        Me.colTxEncrypted.HeaderText = "Encrypted"
        Me.colTxEncrypted.MinimumWidth = 10
        Me.colTxEncrypted.Name = "colTxEncrypted"
        Me.colTxEncrypted.ReadOnly = True
        Me.colTxEncrypted.Width = 60
        '
        'colTxSap
        '
        Me.colTxSap.HeaderText = "SAP Announce"
        Me.colTxSap.MinimumWidth = 10
        Me.colTxSap.Name = "colTxSap"
        Me.colTxSap.ReadOnly = True
        Me.colTxSap.Width = 60
        '
        'colTxChNum
        '
        Me.colTxChNum.HeaderText = "Tx Channels"
        Me.colTxChNum.MinimumWidth = 30
        Me.colTxChNum.Name = "colTxChNum"
        Me.colTxChNum.ReadOnly = True
        Me.colTxChNum.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colTxChNum.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTxChNum.Width = 60
        '
        'ColTxCounter
        '
        Me.ColTxCounter.HeaderText = "Tx Count"
        Me.ColTxCounter.MinimumWidth = 30
        Me.ColTxCounter.Name = "ColTxCounter"
        Me.ColTxCounter.ReadOnly = True
        Me.ColTxCounter.Visible = False
        Me.ColTxCounter.Width = 60
        '
        'colTxOutOfTime
        '
        Me.colTxOutOfTime.HeaderText = "Out Of Time"
        Me.colTxOutOfTime.MinimumWidth = 30
        Me.colTxOutOfTime.Name = "colTxOutOfTime"
        Me.colTxOutOfTime.ReadOnly = True
        Me.colTxOutOfTime.Visible = False
        Me.colTxOutOfTime.Width = 115
        '
        'colTxSendFails
        '
        Me.colTxSendFails.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colTxSendFails.HeaderText = "Send Fails"
        Me.colTxSendFails.MinimumWidth = 30
        Me.colTxSendFails.Name = "colTxSendFails"
        Me.colTxSendFails.ReadOnly = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.dgPtp)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox3.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(874, 70)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "PTPv2 Runtime Status"
        '
        'dgPtp
        '
        Me.dgPtp.AllowUserToAddRows = False
        Me.dgPtp.AllowUserToDeleteRows = False
        Me.dgPtp.AllowUserToResizeColumns = False
        Me.dgPtp.AllowUserToResizeRows = False
        Me.dgPtp.BackgroundColor = System.Drawing.Color.Silver
        Me.dgPtp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgPtp.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgPtp.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgPtp.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColPtpStatus, Me.colIdentity, Me.colMasterIdentity, Me.colOffset, Me.colDelay, Me.colPtpResetCount})
        Me.dgPtp.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgPtp.EnableHeadersVisualStyles = False
        Me.dgPtp.GridColor = System.Drawing.Color.Silver
        Me.dgPtp.Location = New System.Drawing.Point(3, 16)
        Me.dgPtp.Name = "dgPtp"
        Me.dgPtp.ReadOnly = True
        Me.dgPtp.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgPtp.RowHeadersVisible = False
        Me.dgPtp.RowHeadersWidth = 47
        Me.dgPtp.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgPtp.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgPtp.Size = New System.Drawing.Size(868, 51)
        Me.dgPtp.TabIndex = 1
        '
        'ColPtpStatus
        '
        Me.ColPtpStatus.HeaderText = "Status"
        Me.ColPtpStatus.MinimumWidth = 80
        Me.ColPtpStatus.Name = "ColPtpStatus"
        Me.ColPtpStatus.ReadOnly = True
        '
        'colIdentity
        '
        Me.colIdentity.HeaderText = "Identity"
        Me.colIdentity.MinimumWidth = 100
        Me.colIdentity.Name = "colIdentity"
        Me.colIdentity.ReadOnly = True
        Me.colIdentity.Width = 140
        '
        'colMasterIdentity
        '
        Me.colMasterIdentity.HeaderText = "Master Identity"
        Me.colMasterIdentity.MinimumWidth = 100
        Me.colMasterIdentity.Name = "colMasterIdentity"
        Me.colMasterIdentity.ReadOnly = True
        Me.colMasterIdentity.Width = 140
        '
        'colOffset
        '
        Me.colOffset.HeaderText = "Offset (ns)"
        Me.colOffset.MinimumWidth = 30
        Me.colOffset.Name = "colOffset"
        Me.colOffset.ReadOnly = True
        Me.colOffset.Width = 80
        '
        'colDelay
        '
        Me.colDelay.HeaderText = "Delay (ns)"
        Me.colDelay.MinimumWidth = 30
        Me.colDelay.Name = "colDelay"
        Me.colDelay.ReadOnly = True
        Me.colDelay.Width = 80
        '
        'colPtpResetCount
        '
        Me.colPtpResetCount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colPtpResetCount.HeaderText = "Reset Count"
        Me.colPtpResetCount.MinimumWidth = 15
        Me.colPtpResetCount.Name = "colPtpResetCount"
        Me.colPtpResetCount.ReadOnly = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnBack)
        Me.Panel1.Controls.Add(Me.btnHwReset)
        Me.Panel1.Controls.Add(Me.btnResetStats)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 583)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(874, 47)
        Me.Panel1.TabIndex = 6
        '
        'btnBack
        '
        Me.btnBack.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(791, 8)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 7
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnHwReset
        '
        Me.btnHwReset.Location = New System.Drawing.Point(152, 11)
        Me.btnHwReset.Name = "btnHwReset"
        Me.btnHwReset.Size = New System.Drawing.Size(137, 27)
        Me.btnHwReset.TabIndex = 5
        Me.btnHwReset.Text = "AES67 Module Restart"
        Me.btnHwReset.UseVisualStyleBackColor = True
        '
        'btnResetStats
        '
        Me.btnResetStats.Location = New System.Drawing.Point(9, 11)
        Me.btnResetStats.Name = "btnResetStats"
        Me.btnResetStats.Size = New System.Drawing.Size(137, 27)
        Me.btnResetStats.TabIndex = 5
        Me.btnResetStats.Text = "Reset AES67 Stats"
        Me.btnResetStats.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.GroupBox5)
        Me.GroupBox4.Controls.Add(Me.txtErrors)
        Me.GroupBox4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox4.Location = New System.Drawing.Point(3, 418)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(874, 159)
        Me.GroupBox4.TabIndex = 7
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "AES67 Module Live Errors"
        '
        'lblErrorsValue
        '
        Me.lblErrorsValue.AutoSize = True
        Me.lblErrorsValue.Location = New System.Drawing.Point(84, 72)
        Me.lblErrorsValue.Name = "lblErrorsValue"
        Me.lblErrorsValue.Size = New System.Drawing.Size(10, 13)
        Me.lblErrorsValue.TabIndex = 1
        Me.lblErrorsValue.Text = "-"
        '
        'lblDroppedValue
        '
        Me.lblDroppedValue.AutoSize = True
        Me.lblDroppedValue.Location = New System.Drawing.Point(84, 47)
        Me.lblDroppedValue.Name = "lblDroppedValue"
        Me.lblDroppedValue.Size = New System.Drawing.Size(10, 13)
        Me.lblDroppedValue.TabIndex = 1
        Me.lblDroppedValue.Text = "-"
        '
        'lblErrors
        '
        Me.lblErrors.AutoSize = True
        Me.lblErrors.Location = New System.Drawing.Point(6, 72)
        Me.lblErrors.Name = "lblErrors"
        Me.lblErrors.Size = New System.Drawing.Size(47, 13)
        Me.lblErrors.TabIndex = 1
        Me.lblErrors.Text = "Errors/s:"
        '
        'lblRxValue
        '
        Me.lblRxValue.AutoSize = True
        Me.lblRxValue.Location = New System.Drawing.Point(84, 24)
        Me.lblRxValue.Name = "lblRxValue"
        Me.lblRxValue.Size = New System.Drawing.Size(10, 13)
        Me.lblRxValue.TabIndex = 1
        Me.lblRxValue.Text = "-"
        '
        'lblDropped
        '
        Me.lblDropped.AutoSize = True
        Me.lblDropped.Location = New System.Drawing.Point(6, 47)
        Me.lblDropped.Name = "lblDropped"
        Me.lblDropped.Size = New System.Drawing.Size(61, 13)
        Me.lblDropped.TabIndex = 1
        Me.lblDropped.Text = "Dropped/s:"
        '
        'lblRx
        '
        Me.lblRx.AutoSize = True
        Me.lblRx.Location = New System.Drawing.Point(6, 24)
        Me.lblRx.Name = "lblRx"
        Me.lblRx.Size = New System.Drawing.Size(33, 13)
        Me.lblRx.TabIndex = 1
        Me.lblRx.Text = "Rx/s:"
        '
        'txtErrors
        '
        Me.txtErrors.Location = New System.Drawing.Point(9, 19)
        Me.txtErrors.Multiline = True
        Me.txtErrors.Name = "txtErrors"
        Me.txtErrors.Size = New System.Drawing.Size(314, 134)
        Me.txtErrors.TabIndex = 0
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.lblRx)
        Me.GroupBox5.Controls.Add(Me.lblErrorsValue)
        Me.GroupBox5.Controls.Add(Me.lblDropped)
        Me.GroupBox5.Controls.Add(Me.lblDroppedValue)
        Me.GroupBox5.Controls.Add(Me.lblRxValue)
        Me.GroupBox5.Controls.Add(Me.lblErrors)
        Me.GroupBox5.Location = New System.Drawing.Point(342, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(203, 134)
        Me.GroupBox5.TabIndex = 2
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Ethernet Rx Monitor"
        '
        'formAesLocalMonitor
        '
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(880, 633)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "formAesLocalMonitor"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgRxSlots, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.dgTxSlots, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgPtp, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents dgRxSlots As DataGridView
    Friend WithEvents TimerAesMonitorRequest As Timer
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents Panel1 As Panel
    Friend WithEvents btnResetStats As Button
    Friend WithEvents btnBack As Button
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents txtErrors As TextBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents dgTxSlots As DataGridView
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents dgPtp As DataGridView
    Friend WithEvents lblRx As Label
    Friend WithEvents lblRxValue As Label
    Friend WithEvents btnHwReset As Button
    Friend WithEvents lblDroppedValue As Label
    Friend WithEvents lblDropped As Label
    Friend WithEvents lblErrorsValue As Label
    Friend WithEvents lblErrors As Label
    Friend WithEvents ColPtpStatus As DataGridViewTextBoxColumn
    Friend WithEvents colIdentity As DataGridViewTextBoxColumn
    Friend WithEvents colMasterIdentity As DataGridViewTextBoxColumn
    Friend WithEvents colOffset As DataGridViewTextBoxColumn
    Friend WithEvents colDelay As DataGridViewTextBoxColumn
    Friend WithEvents colPtpResetCount As DataGridViewTextBoxColumn
    Friend WithEvents colTxLink As DataGridViewCheckBoxColumn
    Friend WithEvents colTxStreamId As DataGridViewTextBoxColumn
    Friend WithEvents colTxIp As DataGridViewTextBoxColumn
    Friend WithEvents colTxPort As DataGridViewTextBoxColumn
    Friend WithEvents colTxEncrypted As DataGridViewCheckBoxColumn
    Friend WithEvents colTxSap As DataGridViewCheckBoxColumn
    Friend WithEvents colTxChNum As DataGridViewTextBoxColumn
    Friend WithEvents ColTxCounter As DataGridViewTextBoxColumn
    Friend WithEvents colTxOutOfTime As DataGridViewTextBoxColumn
    Friend WithEvents colTxSendFails As DataGridViewTextBoxColumn
    Friend WithEvents colLink As DataGridViewCheckBoxColumn
    Friend WithEvents colId As DataGridViewTextBoxColumn
    Friend WithEvents colStreamId As DataGridViewTextBoxColumn
    Friend WithEvents colIP As DataGridViewTextBoxColumn
    Friend WithEvents colPort As DataGridViewTextBoxColumn
    Friend WithEvents colChannel As DataGridViewTextBoxColumn
    Friend WithEvents colEncrypted As DataGridViewCheckBoxColumn
    Friend WithEvents colCounter As DataGridViewTextBoxColumn
    Friend WithEvents colQorj1 As DataGridViewTextBoxColumn
    Friend WithEvents colQorj24 As DataGridViewTextBoxColumn
    Friend WithEvents colQors1 As DataGridViewTextBoxColumn
    Friend WithEvents colQors24 As DataGridViewTextBoxColumn
    Friend WithEvents colLost As DataGridViewTextBoxColumn
    Friend WithEvents colOutOfTime As DataGridViewTextBoxColumn
    Friend WithEvents GroupBox5 As GroupBox
End Class

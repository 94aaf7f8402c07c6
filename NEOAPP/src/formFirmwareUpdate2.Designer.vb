<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formFirmwareUpdate2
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
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formFirmwareUpdate2))
        Me.textFirmName = New System.Windows.Forms.TextBox()
        Me.btnSendFwFile = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.btnBrowseFile = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBoxFrontal = New System.Windows.Forms.GroupBox()
        Me.btnCheckExistsFr = New System.Windows.Forms.Button()
        Me.btnFormatFrSD = New System.Windows.Forms.Button()
        Me.btnDeletePIC = New System.Windows.Forms.Button()
        Me.btnReadFilePIC = New System.Windows.Forms.Button()
        Me.btnSendFilePIC = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnFormatEtxSD = New System.Windows.Forms.Button()
        Me.btnCheckExistsETX = New System.Windows.Forms.Button()
        Me.btnDeleteETX = New System.Windows.Forms.Button()
        Me.btnReadFileETX = New System.Windows.Forms.Button()
        Me.btnSendFileETX = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.LabelTime = New System.Windows.Forms.Label()
        Me.btnFwUpdateDontSend = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.labelInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.panelTransferStatus = New System.Windows.Forms.Panel()
        Me.LabelFileName = New System.Windows.Forms.Label()
        Me.GroupOthers = New System.Windows.Forms.GroupBox()
        Me.btnReadNEOcBackup = New System.Windows.Forms.Button()
        Me.dgFirmwareList = New System.Windows.Forms.DataGridView()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFwVersion = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFwType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFwFileName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFwFileSize = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupFileTransfer = New System.Windows.Forms.GroupBox()
        Me.GroupFwUpdate = New System.Windows.Forms.GroupBox()
        Me.labelUpdateFileName = New System.Windows.Forms.Label()
        Me.btnAdvMode = New System.Windows.Forms.Button()
        Me.btnUpdateFirmware = New System.Windows.Forms.Button()
        Me.labelDatagridText = New System.Windows.Forms.Label()
        Me.pbFwProgress = New System.Windows.Forms.ProgressBar()
        Me.panelAdvMode = New System.Windows.Forms.Panel()
        Me.rbFwOEM = New System.Windows.Forms.RadioButton()
        Me.chkAnyModel = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rbFwMELDAREL = New System.Windows.Forms.RadioButton()
        Me.GroupBoxFrontal.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.panelTransferStatus.SuspendLayout()
        Me.GroupOthers.SuspendLayout()
        CType(Me.dgFirmwareList, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupFileTransfer.SuspendLayout()
        Me.GroupFwUpdate.SuspendLayout()
        Me.panelAdvMode.SuspendLayout()
        Me.SuspendLayout()
        '
        'textFirmName
        '
        Me.textFirmName.AllowDrop = True
        Me.textFirmName.Location = New System.Drawing.Point(87, 31)
        Me.textFirmName.Name = "textFirmName"
        Me.textFirmName.Size = New System.Drawing.Size(333, 20)
        Me.textFirmName.TabIndex = 1
        '
        'btnSendFwFile
        '
        Me.btnSendFwFile.AllowDrop = True
        Me.btnSendFwFile.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnSendFwFile.ForeColor = System.Drawing.Color.Black
        Me.btnSendFwFile.Location = New System.Drawing.Point(6, 137)
        Me.btnSendFwFile.Name = "btnSendFwFile"
        Me.btnSendFwFile.Size = New System.Drawing.Size(150, 21)
        Me.btnSendFwFile.TabIndex = 3
        Me.btnSendFwFile.Text = "Update From Local File"
        Me.btnSendFwFile.UseVisualStyleBackColor = True
        Me.btnSendFwFile.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(89, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(106, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "File Path / File Name"
        '
        'btnAbort
        '
        Me.btnAbort.Location = New System.Drawing.Point(26, 3)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(122, 20)
        Me.btnAbort.TabIndex = 0
        Me.btnAbort.Text = "Abort"
        Me.btnAbort.UseVisualStyleBackColor = True
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(26, 23)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(122, 15)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 1
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 200
        '
        'btnBrowseFile
        '
        Me.btnBrowseFile.Location = New System.Drawing.Point(422, 30)
        Me.btnBrowseFile.Name = "btnBrowseFile"
        Me.btnBrowseFile.Size = New System.Drawing.Size(28, 21)
        Me.btnBrowseFile.TabIndex = 2
        Me.btnBrowseFile.Text = "..."
        Me.btnBrowseFile.UseVisualStyleBackColor = True
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.AddExtension = False
        '
        'GroupBoxFrontal
        '
        Me.GroupBoxFrontal.Controls.Add(Me.btnCheckExistsFr)
        Me.GroupBoxFrontal.Controls.Add(Me.btnFormatFrSD)
        Me.GroupBoxFrontal.Controls.Add(Me.btnDeletePIC)
        Me.GroupBoxFrontal.Controls.Add(Me.btnReadFilePIC)
        Me.GroupBoxFrontal.Controls.Add(Me.btnSendFilePIC)
        Me.GroupBoxFrontal.Location = New System.Drawing.Point(280, 64)
        Me.GroupBoxFrontal.Name = "GroupBoxFrontal"
        Me.GroupBoxFrontal.Size = New System.Drawing.Size(166, 167)
        Me.GroupBoxFrontal.TabIndex = 4
        Me.GroupBoxFrontal.TabStop = False
        Me.GroupBoxFrontal.Text = "Frontal SD card"
        '
        'btnCheckExistsFr
        '
        Me.btnCheckExistsFr.Location = New System.Drawing.Point(13, 73)
        Me.btnCheckExistsFr.Name = "btnCheckExistsFr"
        Me.btnCheckExistsFr.Size = New System.Drawing.Size(140, 21)
        Me.btnCheckExistsFr.TabIndex = 2
        Me.btnCheckExistsFr.Text = "Check Exists"
        Me.btnCheckExistsFr.UseVisualStyleBackColor = True
        '
        'btnFormatFrSD
        '
        Me.btnFormatFrSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFormatFrSD.ForeColor = System.Drawing.Color.Maroon
        Me.btnFormatFrSD.Location = New System.Drawing.Point(13, 137)
        Me.btnFormatFrSD.Name = "btnFormatFrSD"
        Me.btnFormatFrSD.Size = New System.Drawing.Size(140, 21)
        Me.btnFormatFrSD.TabIndex = 4
        Me.btnFormatFrSD.Text = "Format SD"
        Me.btnFormatFrSD.UseVisualStyleBackColor = True
        '
        'btnDeletePIC
        '
        Me.btnDeletePIC.ForeColor = System.Drawing.Color.Red
        Me.btnDeletePIC.Location = New System.Drawing.Point(13, 100)
        Me.btnDeletePIC.Name = "btnDeletePIC"
        Me.btnDeletePIC.Size = New System.Drawing.Size(140, 21)
        Me.btnDeletePIC.TabIndex = 3
        Me.btnDeletePIC.Text = "Delete File"
        Me.btnDeletePIC.UseVisualStyleBackColor = True
        '
        'btnReadFilePIC
        '
        Me.btnReadFilePIC.Location = New System.Drawing.Point(13, 46)
        Me.btnReadFilePIC.Name = "btnReadFilePIC"
        Me.btnReadFilePIC.Size = New System.Drawing.Size(140, 21)
        Me.btnReadFilePIC.TabIndex = 1
        Me.btnReadFilePIC.Text = "Read File"
        Me.btnReadFilePIC.UseVisualStyleBackColor = True
        '
        'btnSendFilePIC
        '
        Me.btnSendFilePIC.Location = New System.Drawing.Point(13, 19)
        Me.btnSendFilePIC.Name = "btnSendFilePIC"
        Me.btnSendFilePIC.Size = New System.Drawing.Size(140, 21)
        Me.btnSendFilePIC.TabIndex = 0
        Me.btnSendFilePIC.Text = "Send File"
        Me.btnSendFilePIC.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnFormatEtxSD)
        Me.GroupBox3.Controls.Add(Me.btnCheckExistsETX)
        Me.GroupBox3.Controls.Add(Me.btnDeleteETX)
        Me.GroupBox3.Controls.Add(Me.btnReadFileETX)
        Me.GroupBox3.Controls.Add(Me.btnSendFileETX)
        Me.GroupBox3.Location = New System.Drawing.Point(87, 64)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(166, 167)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "ETX SD card"
        '
        'btnFormatEtxSD
        '
        Me.btnFormatEtxSD.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFormatEtxSD.ForeColor = System.Drawing.Color.Maroon
        Me.btnFormatEtxSD.Location = New System.Drawing.Point(13, 137)
        Me.btnFormatEtxSD.Name = "btnFormatEtxSD"
        Me.btnFormatEtxSD.Size = New System.Drawing.Size(140, 21)
        Me.btnFormatEtxSD.TabIndex = 4
        Me.btnFormatEtxSD.Text = "Format SD"
        Me.btnFormatEtxSD.UseVisualStyleBackColor = True
        '
        'btnCheckExistsETX
        '
        Me.btnCheckExistsETX.Location = New System.Drawing.Point(13, 73)
        Me.btnCheckExistsETX.Name = "btnCheckExistsETX"
        Me.btnCheckExistsETX.Size = New System.Drawing.Size(140, 21)
        Me.btnCheckExistsETX.TabIndex = 2
        Me.btnCheckExistsETX.Text = "Check Exists"
        Me.btnCheckExistsETX.UseVisualStyleBackColor = True
        '
        'btnDeleteETX
        '
        Me.btnDeleteETX.ForeColor = System.Drawing.Color.Red
        Me.btnDeleteETX.Location = New System.Drawing.Point(13, 100)
        Me.btnDeleteETX.Name = "btnDeleteETX"
        Me.btnDeleteETX.Size = New System.Drawing.Size(140, 21)
        Me.btnDeleteETX.TabIndex = 3
        Me.btnDeleteETX.Text = "Delete File"
        Me.btnDeleteETX.UseVisualStyleBackColor = True
        '
        'btnReadFileETX
        '
        Me.btnReadFileETX.Location = New System.Drawing.Point(13, 46)
        Me.btnReadFileETX.Name = "btnReadFileETX"
        Me.btnReadFileETX.Size = New System.Drawing.Size(140, 21)
        Me.btnReadFileETX.TabIndex = 1
        Me.btnReadFileETX.Text = "Read File"
        Me.btnReadFileETX.UseVisualStyleBackColor = True
        '
        'btnSendFileETX
        '
        Me.btnSendFileETX.Location = New System.Drawing.Point(13, 19)
        Me.btnSendFileETX.Name = "btnSendFileETX"
        Me.btnSendFileETX.Size = New System.Drawing.Size(140, 21)
        Me.btnSendFileETX.TabIndex = 0
        Me.btnSendFileETX.Text = "Send File"
        Me.btnSendFileETX.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(484, 557)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 5
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'LabelTime
        '
        Me.LabelTime.AutoSize = True
        Me.LabelTime.Location = New System.Drawing.Point(26, 41)
        Me.LabelTime.Name = "LabelTime"
        Me.LabelTime.Size = New System.Drawing.Size(122, 13)
        Me.LabelTime.TabIndex = 2
        Me.LabelTime.Text = "RX Elapsed Time: 00:00"
        '
        'btnFwUpdateDontSend
        '
        Me.btnFwUpdateDontSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnFwUpdateDontSend.ForeColor = System.Drawing.Color.Black
        Me.btnFwUpdateDontSend.Location = New System.Drawing.Point(372, 209)
        Me.btnFwUpdateDontSend.Name = "btnFwUpdateDontSend"
        Me.btnFwUpdateDontSend.Size = New System.Drawing.Size(140, 21)
        Me.btnFwUpdateDontSend.TabIndex = 7
        Me.btnFwUpdateDontSend.Text = "Use Existing File on NEO"
        Me.btnFwUpdateDontSend.UseVisualStyleBackColor = True
        Me.btnFwUpdateDontSend.Visible = False
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.Silver
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.labelInfo})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 645)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.StatusStrip1.Size = New System.Drawing.Size(801, 22)
        Me.StatusStrip1.TabIndex = 32
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'labelInfo
        '
        Me.labelInfo.Name = "labelInfo"
        Me.labelInfo.Size = New System.Drawing.Size(119, 17)
        Me.labelInfo.Text = "ToolStripStatusLabel1"
        Me.labelInfo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelInfo.Visible = False
        '
        'panelTransferStatus
        '
        Me.panelTransferStatus.Controls.Add(Me.btnAbort)
        Me.panelTransferStatus.Controls.Add(Me.LabelFileName)
        Me.panelTransferStatus.Controls.Add(Me.LabelTime)
        Me.panelTransferStatus.Controls.Add(Me.ProgressBar1)
        Me.panelTransferStatus.Location = New System.Drawing.Point(162, 564)
        Me.panelTransferStatus.Name = "panelTransferStatus"
        Me.panelTransferStatus.Size = New System.Drawing.Size(163, 78)
        Me.panelTransferStatus.TabIndex = 4
        Me.panelTransferStatus.Visible = False
        '
        'LabelFileName
        '
        Me.LabelFileName.AutoSize = True
        Me.LabelFileName.Location = New System.Drawing.Point(26, 58)
        Me.LabelFileName.Name = "LabelFileName"
        Me.LabelFileName.Size = New System.Drawing.Size(49, 13)
        Me.LabelFileName.TabIndex = 3
        Me.LabelFileName.Text = "Filename"
        '
        'GroupOthers
        '
        Me.GroupOthers.Controls.Add(Me.btnReadNEOcBackup)
        Me.GroupOthers.Location = New System.Drawing.Point(22, 498)
        Me.GroupOthers.Name = "GroupOthers"
        Me.GroupOthers.Size = New System.Drawing.Size(536, 53)
        Me.GroupOthers.TabIndex = 3
        Me.GroupOthers.TabStop = False
        Me.GroupOthers.Text = "Others"
        '
        'btnReadNEOcBackup
        '
        Me.btnReadNEOcBackup.AllowDrop = True
        Me.btnReadNEOcBackup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.btnReadNEOcBackup.ForeColor = System.Drawing.Color.Black
        Me.btnReadNEOcBackup.Location = New System.Drawing.Point(147, 20)
        Me.btnReadNEOcBackup.Name = "btnReadNEOcBackup"
        Me.btnReadNEOcBackup.Size = New System.Drawing.Size(169, 21)
        Me.btnReadNEOcBackup.TabIndex = 0
        Me.btnReadNEOcBackup.Text = "Get NEOc Backup"
        Me.btnReadNEOcBackup.UseVisualStyleBackColor = True
        '
        'dgFirmwareList
        '
        Me.dgFirmwareList.AllowUserToAddRows = False
        Me.dgFirmwareList.AllowUserToDeleteRows = False
        Me.dgFirmwareList.AllowUserToResizeRows = False
        Me.dgFirmwareList.BackgroundColor = System.Drawing.Color.Silver
        Me.dgFirmwareList.BorderStyle = System.Windows.Forms.BorderStyle.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgFirmwareList.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.dgFirmwareList.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgFirmwareList.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colModel, Me.colFwVersion, Me.colFwType, Me.colFwFileName, Me.colFwFileSize})
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle13.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgFirmwareList.DefaultCellStyle = DataGridViewCellStyle13
        Me.dgFirmwareList.EnableHeadersVisualStyles = False
        Me.dgFirmwareList.Location = New System.Drawing.Point(5, 34)
        Me.dgFirmwareList.Margin = New System.Windows.Forms.Padding(0)
        Me.dgFirmwareList.MultiSelect = False
        Me.dgFirmwareList.Name = "dgFirmwareList"
        Me.dgFirmwareList.ReadOnly = True
        Me.dgFirmwareList.RowHeadersVisible = False
        Me.dgFirmwareList.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgFirmwareList.Size = New System.Drawing.Size(511, 41)
        Me.dgFirmwareList.TabIndex = 1
        '
        'colModel
        '
        Me.colModel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colModel.FillWeight = 11.49425!
        Me.colModel.HeaderText = "Model"
        Me.colModel.MaxInputLength = 128
        Me.colModel.MinimumWidth = 50
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        Me.colModel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colFwVersion
        '
        Me.colFwVersion.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colFwVersion.DefaultCellStyle = DataGridViewCellStyle14
        Me.colFwVersion.HeaderText = "FW Version"
        Me.colFwVersion.MaxInputLength = 32
        Me.colFwVersion.MinimumWidth = 50
        Me.colFwVersion.Name = "colFwVersion"
        Me.colFwVersion.ReadOnly = True
        Me.colFwVersion.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFwVersion.Width = 130
        '
        'colFwType
        '
        Me.colFwType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colFwType.HeaderText = "FW Type"
        Me.colFwType.MaxInputLength = 64
        Me.colFwType.MinimumWidth = 50
        Me.colFwType.Name = "colFwType"
        Me.colFwType.ReadOnly = True
        Me.colFwType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFwType.Visible = False
        '
        'colFwFileName
        '
        Me.colFwFileName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colFwFileName.HeaderText = "File Name"
        Me.colFwFileName.MaxInputLength = 256
        Me.colFwFileName.MinimumWidth = 50
        Me.colFwFileName.Name = "colFwFileName"
        Me.colFwFileName.ReadOnly = True
        Me.colFwFileName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFwFileName.Visible = False
        Me.colFwFileName.Width = 300
        '
        'colFwFileSize
        '
        Me.colFwFileSize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colFwFileSize.DefaultCellStyle = DataGridViewCellStyle15
        Me.colFwFileSize.FillWeight = 188.5058!
        Me.colFwFileSize.HeaderText = "Size"
        Me.colFwFileSize.MaxInputLength = 32
        Me.colFwFileSize.MinimumWidth = 50
        Me.colFwFileSize.Name = "colFwFileSize"
        Me.colFwFileSize.ReadOnly = True
        Me.colFwFileSize.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colFwFileSize.Visible = False
        Me.colFwFileSize.Width = 80
        '
        'GroupFileTransfer
        '
        Me.GroupFileTransfer.Controls.Add(Me.GroupBox3)
        Me.GroupFileTransfer.Controls.Add(Me.GroupBoxFrontal)
        Me.GroupFileTransfer.Controls.Add(Me.btnBrowseFile)
        Me.GroupFileTransfer.Controls.Add(Me.Label1)
        Me.GroupFileTransfer.Controls.Add(Me.textFirmName)
        Me.GroupFileTransfer.Location = New System.Drawing.Point(22, 249)
        Me.GroupFileTransfer.Name = "GroupFileTransfer"
        Me.GroupFileTransfer.Size = New System.Drawing.Size(536, 243)
        Me.GroupFileTransfer.TabIndex = 2
        Me.GroupFileTransfer.TabStop = False
        Me.GroupFileTransfer.Text = "File Transfer"
        '
        'GroupFwUpdate
        '
        Me.GroupFwUpdate.Controls.Add(Me.labelUpdateFileName)
        Me.GroupFwUpdate.Controls.Add(Me.btnAdvMode)
        Me.GroupFwUpdate.Controls.Add(Me.btnSendFwFile)
        Me.GroupFwUpdate.Controls.Add(Me.btnUpdateFirmware)
        Me.GroupFwUpdate.Controls.Add(Me.btnFwUpdateDontSend)
        Me.GroupFwUpdate.Controls.Add(Me.labelDatagridText)
        Me.GroupFwUpdate.Controls.Add(Me.dgFirmwareList)
        Me.GroupFwUpdate.Controls.Add(Me.pbFwProgress)
        Me.GroupFwUpdate.Location = New System.Drawing.Point(22, 6)
        Me.GroupFwUpdate.Name = "GroupFwUpdate"
        Me.GroupFwUpdate.Size = New System.Drawing.Size(536, 236)
        Me.GroupFwUpdate.TabIndex = 1
        Me.GroupFwUpdate.TabStop = False
        Me.GroupFwUpdate.Text = "Firmware Update"
        '
        'labelUpdateFileName
        '
        Me.labelUpdateFileName.AutoSize = True
        Me.labelUpdateFileName.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.5!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelUpdateFileName.Location = New System.Drawing.Point(7, 161)
        Me.labelUpdateFileName.Name = "labelUpdateFileName"
        Me.labelUpdateFileName.Size = New System.Drawing.Size(190, 13)
        Me.labelUpdateFileName.TabIndex = 5
        Me.labelUpdateFileName.Text = "Sending NEO_update_v02.xx.xx.xx.bin"
        Me.labelUpdateFileName.Visible = False
        '
        'btnAdvMode
        '
        Me.btnAdvMode.FlatAppearance.BorderColor = System.Drawing.Color.DarkGray
        Me.btnAdvMode.FlatAppearance.BorderSize = 0
        Me.btnAdvMode.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Silver
        Me.btnAdvMode.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAdvMode.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdvMode.ForeColor = System.Drawing.Color.DimGray
        Me.btnAdvMode.Location = New System.Drawing.Point(393, 11)
        Me.btnAdvMode.Name = "btnAdvMode"
        Me.btnAdvMode.Size = New System.Drawing.Size(119, 20)
        Me.btnAdvMode.TabIndex = 2
        Me.btnAdvMode.Text = "Switch to Advanced"
        Me.btnAdvMode.UseVisualStyleBackColor = True
        '
        'btnUpdateFirmware
        '
        Me.btnUpdateFirmware.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.btnUpdateFirmware.ForeColor = System.Drawing.Color.Black
        Me.btnUpdateFirmware.Location = New System.Drawing.Point(363, 137)
        Me.btnUpdateFirmware.Name = "btnUpdateFirmware"
        Me.btnUpdateFirmware.Size = New System.Drawing.Size(150, 21)
        Me.btnUpdateFirmware.TabIndex = 4
        Me.btnUpdateFirmware.Text = "Update to Selected Version"
        Me.btnUpdateFirmware.UseVisualStyleBackColor = True
        '
        'labelDatagridText
        '
        Me.labelDatagridText.AutoSize = True
        Me.labelDatagridText.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelDatagridText.Location = New System.Drawing.Point(7, 19)
        Me.labelDatagridText.Name = "labelDatagridText"
        Me.labelDatagridText.Size = New System.Drawing.Size(151, 13)
        Me.labelDatagridText.TabIndex = 0
        Me.labelDatagridText.Text = "Select which version to update"
        '
        'pbFwProgress
        '
        Me.pbFwProgress.Location = New System.Drawing.Point(367, 148)
        Me.pbFwProgress.Name = "pbFwProgress"
        Me.pbFwProgress.Size = New System.Drawing.Size(142, 15)
        Me.pbFwProgress.Step = 1
        Me.pbFwProgress.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.pbFwProgress.TabIndex = 6
        Me.pbFwProgress.Visible = False
        '
        'panelAdvMode
        '
        Me.panelAdvMode.BackColor = System.Drawing.Color.Transparent
        Me.panelAdvMode.Controls.Add(Me.rbFwOEM)
        Me.panelAdvMode.Controls.Add(Me.chkAnyModel)
        Me.panelAdvMode.Controls.Add(Me.Label3)
        Me.panelAdvMode.Controls.Add(Me.Label2)
        Me.panelAdvMode.Controls.Add(Me.rbFwMELDAREL)
        Me.panelAdvMode.Location = New System.Drawing.Point(536, 46)
        Me.panelAdvMode.Name = "panelAdvMode"
        Me.panelAdvMode.Size = New System.Drawing.Size(478, 25)
        Me.panelAdvMode.TabIndex = 37
        Me.panelAdvMode.Visible = False
        '
        'rbFwOEM
        '
        Me.rbFwOEM.AutoSize = True
        Me.rbFwOEM.Location = New System.Drawing.Point(118, 5)
        Me.rbFwOEM.Name = "rbFwOEM"
        Me.rbFwOEM.Size = New System.Drawing.Size(49, 17)
        Me.rbFwOEM.TabIndex = 1
        Me.rbFwOEM.Text = "SELVEVIK"
        Me.rbFwOEM.UseVisualStyleBackColor = True
        '
        'chkAnyModel
        '
        Me.chkAnyModel.AutoSize = True
        Me.chkAnyModel.Location = New System.Drawing.Point(175, 6)
        Me.chkAnyModel.Name = "chkAnyModel"
        Me.chkAnyModel.Size = New System.Drawing.Size(76, 17)
        Me.chkAnyModel.TabIndex = 3
        Me.chkAnyModel.Text = "Any Model"
        Me.chkAnyModel.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.RoyalBlue
        Me.Label3.Location = New System.Drawing.Point(388, 7)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(86, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Advanced Mode"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Filters -->"
        '
        'rbFwMELDAREL
        '
        Me.rbFwMELDAREL.AutoSize = True
        Me.rbFwMELDAREL.Checked = True
        Me.rbFwMELDAREL.Location = New System.Drawing.Point(66, 5)
        Me.rbFwMELDAREL.Name = "rbFwMELDAREL"
        Me.rbFwMELDAREL.Size = New System.Drawing.Size(46, 17)
        Me.rbFwMELDAREL.TabIndex = 0
        Me.rbFwMELDAREL.TabStop = True
        Me.rbFwMELDAREL.Text = "MELDAREL"
        Me.rbFwMELDAREL.UseVisualStyleBackColor = True
        '
        'formFirmwareUpdate2
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(801, 667)
        Me.Controls.Add(Me.GroupFwUpdate)
        Me.Controls.Add(Me.GroupFileTransfer)
        Me.Controls.Add(Me.GroupOthers)
        Me.Controls.Add(Me.panelTransferStatus)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.panelAdvMode)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(519, 706)
        Me.Name = "formFirmwareUpdate2"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "File Transfer"
        Me.GroupBoxFrontal.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.panelTransferStatus.ResumeLayout(False)
        Me.panelTransferStatus.PerformLayout()
        Me.GroupOthers.ResumeLayout(False)
        CType(Me.dgFirmwareList, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupFileTransfer.ResumeLayout(False)
        Me.GroupFileTransfer.PerformLayout()
        Me.GroupFwUpdate.ResumeLayout(False)
        Me.GroupFwUpdate.PerformLayout()
        Me.panelAdvMode.ResumeLayout(False)
        Me.panelAdvMode.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents textFirmName As System.Windows.Forms.TextBox
    Friend WithEvents btnSendFwFile As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAbort As System.Windows.Forms.Button
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents btnBrowseFile As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents GroupBoxFrontal As System.Windows.Forms.GroupBox
    Friend WithEvents btnReadFilePIC As System.Windows.Forms.Button
    Friend WithEvents btnSendFilePIC As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnReadFileETX As System.Windows.Forms.Button
    Friend WithEvents btnSendFileETX As System.Windows.Forms.Button
    Friend WithEvents btnDeletePIC As System.Windows.Forms.Button
    Friend WithEvents btnDeleteETX As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents LabelTime As System.Windows.Forms.Label
    Friend WithEvents btnFwUpdateDontSend As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents labelInfo As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents panelTransferStatus As System.Windows.Forms.Panel
    Friend WithEvents LabelFileName As System.Windows.Forms.Label
    Friend WithEvents btnFormatFrSD As System.Windows.Forms.Button
    Friend WithEvents btnFormatEtxSD As System.Windows.Forms.Button
    Friend WithEvents btnCheckExistsETX As System.Windows.Forms.Button
    Friend WithEvents btnCheckExistsFr As System.Windows.Forms.Button
    Friend WithEvents GroupOthers As System.Windows.Forms.GroupBox
    Friend WithEvents btnReadNEOcBackup As System.Windows.Forms.Button
    Friend WithEvents dgFirmwareList As System.Windows.Forms.DataGridView
    Friend WithEvents GroupFileTransfer As System.Windows.Forms.GroupBox
    Friend WithEvents GroupFwUpdate As System.Windows.Forms.GroupBox
    Friend WithEvents panelAdvMode As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnUpdateFirmware As System.Windows.Forms.Button
    Friend WithEvents btnAdvMode As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents labelDatagridText As System.Windows.Forms.Label
    Friend WithEvents chkAnyModel As System.Windows.Forms.CheckBox
    Friend WithEvents rbFwOEM As System.Windows.Forms.RadioButton
    Friend WithEvents rbFwMELDAREL As System.Windows.Forms.RadioButton
    Friend WithEvents pbFwProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents labelUpdateFileName As System.Windows.Forms.Label
    Friend WithEvents colModel As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFwVersion As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFwType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFwFileName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFwFileSize As System.Windows.Forms.DataGridViewTextBoxColumn
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formAcsiNet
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
        Me.components = New System.ComponentModel.Container()
        Dim Label4 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formAcsiNet))
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.groupDomainConfig = New System.Windows.Forms.GroupBox()
        Me.panelEditAcsinet = New System.Windows.Forms.Panel()
        Me.numDomainUid = New System.Windows.Forms.NumericUpDown()
        Me.numACSINetConcurrency = New System.Windows.Forms.NumericUpDown()
        Me.btnClearAcsinet = New System.Windows.Forms.Button()
        Me.textDomainName = New System.Windows.Forms.TextBox()
        Me.panelViewAcsinet = New System.Windows.Forms.Panel()
        Me.labelConcurrency = New System.Windows.Forms.Label()
        Me.labelAcsinetDisabled = New System.Windows.Forms.Label()
        Me.labelDomainUID = New System.Windows.Forms.Label()
        Me.labelACSINetChannel = New System.Windows.Forms.Label()
        Me.labelDomainName = New System.Windows.Forms.Label()
        Me.acsinetAddrBtn = New System.Windows.Forms.Button()
        Me.groupDomainDevices = New System.Windows.Forms.GroupBox()
        Me.SplitContainerDevices = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labelDevCount = New System.Windows.Forms.Label()
        Me.numDomainSendersCount = New System.Windows.Forms.NumericUpDown()
        Me.dgAcsinetDevices = New System.Windows.Forms.DataGridView()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPageDomain = New System.Windows.Forms.TabPage()
        Me.TabPageLocalBus = New System.Windows.Forms.TabPage()
        Me.TabPageProfiles = New System.Windows.Forms.TabPage()
        Me.GroupBoxProfiles = New System.Windows.Forms.GroupBox()
        Me.dgProfiles = New System.Windows.Forms.DataGridView()
        Me.colAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDevInfo = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDevStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDevTalking = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDevPrio = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDevVAvol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDevPAvol = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBtnEdit = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.colBtnValues = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colBtnGroupMode = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.IdentifyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MeldarelEditBarDomain = New NEOAPP.NEXOApp.SubForms.meldarelEditBar()
        Me.MeldarelEditBarACSIBus = New NEOAPP.NEXOApp.SubForms.meldarelEditBar()
        Me.MeldarelEditBarProfiles = New NEOAPP.NEXOApp.SubForms.meldarelEditBar()
        Me.colDevId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colIpAddr = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDevSupervision = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colLock = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colModel = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDevUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMicsCount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTalking = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colSourceId = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colTalkingMic = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Label4 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Me.groupDomainConfig.SuspendLayout()
        Me.panelEditAcsinet.SuspendLayout()
        CType(Me.numDomainUid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numACSINetConcurrency, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelViewAcsinet.SuspendLayout()
        Me.groupDomainDevices.SuspendLayout()
        CType(Me.SplitContainerDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerDevices.Panel1.SuspendLayout()
        Me.SplitContainerDevices.Panel2.SuspendLayout()
        Me.SplitContainerDevices.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.numDomainSendersCount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgAcsinetDevices, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPageDomain.SuspendLayout()
        Me.TabPageLocalBus.SuspendLayout()
        Me.TabPageProfiles.SuspendLayout()
        Me.GroupBoxProfiles.SuspendLayout()
        CType(Me.dgProfiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Label4.Location = New System.Drawing.Point(5, 24)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(100, 13)
        Label4.TabIndex = 0
        Label4.Text = "Domain ID:"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.Location = New System.Drawing.Point(414, 24)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(100, 13)
        Label1.TabIndex = 0
        Label1.Text = "ACSINet block:"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Label5.Location = New System.Drawing.Point(414, 48)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(100, 13)
        Label5.TabIndex = 0
        Label5.Text = "Concurrency:"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.Location = New System.Drawing.Point(5, 51)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(100, 13)
        Label6.TabIndex = 0
        Label6.Text = "Domain name:"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Label3.Location = New System.Drawing.Point(5, 24)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(100, 13)
        Label3.TabIndex = 7
        Label3.Text = "Domain ID:"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Label9.Location = New System.Drawing.Point(5, 51)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(100, 13)
        Label9.TabIndex = 9
        Label9.Text = "Domain name:"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Label11.Location = New System.Drawing.Point(414, 48)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(100, 13)
        Label11.TabIndex = 11
        Label11.Text = "Concurrency:"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Label7.Location = New System.Drawing.Point(381, 62)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(149, 15)
        Label7.TabIndex = 0
        Label7.Text = "(max simultaneous streams)"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.Location = New System.Drawing.Point(381, 62)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(149, 15)
        Label12.TabIndex = 12
        Label12.Text = "(max simultaneous streams)"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(50, 6)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(101, 13)
        Label2.TabIndex = 9
        Label2.Text = "Number of Senders:"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'groupDomainConfig
        '
        Me.groupDomainConfig.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupDomainConfig.Controls.Add(Me.acsinetAddrBtn)
        Me.groupDomainConfig.Controls.Add(Me.panelEditAcsinet)
        Me.groupDomainConfig.Controls.Add(Me.panelViewAcsinet)
        Me.groupDomainConfig.Location = New System.Drawing.Point(12, 40)
        Me.groupDomainConfig.MaximumSize = New System.Drawing.Size(1074, 108)
        Me.groupDomainConfig.MinimumSize = New System.Drawing.Size(100, 100)
        Me.groupDomainConfig.Name = "groupDomainConfig"
        Me.groupDomainConfig.Size = New System.Drawing.Size(1074, 108)
        Me.groupDomainConfig.TabIndex = 0
        Me.groupDomainConfig.TabStop = False
        Me.groupDomainConfig.Text = "ACSINet Domain General Config"
        '
        'panelEditAcsinet
        '
        Me.panelEditAcsinet.Controls.Add(Me.numDomainUid)
        Me.panelEditAcsinet.Controls.Add(Me.numACSINetConcurrency)
        Me.panelEditAcsinet.Controls.Add(Label12)
        Me.panelEditAcsinet.Controls.Add(Label3)
        Me.panelEditAcsinet.Controls.Add(Label9)
        Me.panelEditAcsinet.Controls.Add(Me.btnClearAcsinet)
        Me.panelEditAcsinet.Controls.Add(Label11)
        Me.panelEditAcsinet.Controls.Add(Me.textDomainName)
        Me.panelEditAcsinet.Location = New System.Drawing.Point(14, 16)
        Me.panelEditAcsinet.Name = "panelEditAcsinet"
        Me.panelEditAcsinet.Size = New System.Drawing.Size(696, 88)
        Me.panelEditAcsinet.TabIndex = 3
        Me.panelEditAcsinet.Visible = False
        '
        'numDomainUid
        '
        Me.numDomainUid.Location = New System.Drawing.Point(109, 21)
        Me.numDomainUid.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numDomainUid.Name = "numDomainUid"
        Me.numDomainUid.Size = New System.Drawing.Size(55, 20)
        Me.numDomainUid.TabIndex = 13
        '
        'numACSINetConcurrency
        '
        Me.numACSINetConcurrency.Location = New System.Drawing.Point(520, 48)
        Me.numACSINetConcurrency.Maximum = New Decimal(New Integer() {16, 0, 0, 0})
        Me.numACSINetConcurrency.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numACSINetConcurrency.Name = "numACSINetConcurrency"
        Me.numACSINetConcurrency.Size = New System.Drawing.Size(55, 20)
        Me.numACSINetConcurrency.TabIndex = 5
        Me.numACSINetConcurrency.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'btnClearAcsinet
        '
        Me.btnClearAcsinet.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearAcsinet.Location = New System.Drawing.Point(610, 19)
        Me.btnClearAcsinet.Name = "btnClearAcsinet"
        Me.btnClearAcsinet.Size = New System.Drawing.Size(70, 55)
        Me.btnClearAcsinet.TabIndex = 6
        Me.btnClearAcsinet.Text = "Clear Domain Config"
        Me.btnClearAcsinet.UseVisualStyleBackColor = True
        '
        'textDomainName
        '
        Me.textDomainName.Location = New System.Drawing.Point(109, 48)
        Me.textDomainName.MaxLength = 32
        Me.textDomainName.Name = "textDomainName"
        Me.textDomainName.Size = New System.Drawing.Size(245, 20)
        Me.textDomainName.TabIndex = 2
        Me.textDomainName.Text = "New ACSINet domain"
        '
        'panelViewAcsinet
        '
        Me.panelViewAcsinet.Controls.Add(Me.labelConcurrency)
        Me.panelViewAcsinet.Controls.Add(Me.labelAcsinetDisabled)
        Me.panelViewAcsinet.Controls.Add(Label4)
        Me.panelViewAcsinet.Controls.Add(Label1)
        Me.panelViewAcsinet.Controls.Add(Me.labelDomainUID)
        Me.panelViewAcsinet.Controls.Add(Label6)
        Me.panelViewAcsinet.Controls.Add(Me.labelACSINetChannel)
        Me.panelViewAcsinet.Controls.Add(Label7)
        Me.panelViewAcsinet.Controls.Add(Label5)
        Me.panelViewAcsinet.Controls.Add(Me.labelDomainName)
        Me.panelViewAcsinet.Location = New System.Drawing.Point(14, 16)
        Me.panelViewAcsinet.Name = "panelViewAcsinet"
        Me.panelViewAcsinet.Size = New System.Drawing.Size(709, 86)
        Me.panelViewAcsinet.TabIndex = 1
        '
        'labelConcurrency
        '
        Me.labelConcurrency.Location = New System.Drawing.Point(518, 51)
        Me.labelConcurrency.Name = "labelConcurrency"
        Me.labelConcurrency.Size = New System.Drawing.Size(40, 13)
        Me.labelConcurrency.TabIndex = 1
        Me.labelConcurrency.Text = "1"
        '
        'labelAcsinetDisabled
        '
        Me.labelAcsinetDisabled.AutoSize = True
        Me.labelAcsinetDisabled.ForeColor = System.Drawing.Color.Navy
        Me.labelAcsinetDisabled.Location = New System.Drawing.Point(262, 3)
        Me.labelAcsinetDisabled.Name = "labelAcsinetDisabled"
        Me.labelAcsinetDisabled.Size = New System.Drawing.Size(169, 13)
        Me.labelAcsinetDisabled.TabIndex = 1
        Me.labelAcsinetDisabled.Text = ">> ACSINet Domain is disabled <<"
        Me.labelAcsinetDisabled.Visible = False
        '
        'labelDomainUID
        '
        Me.labelDomainUID.AutoSize = True
        Me.labelDomainUID.Location = New System.Drawing.Point(109, 24)
        Me.labelDomainUID.Name = "labelDomainUID"
        Me.labelDomainUID.Size = New System.Drawing.Size(13, 13)
        Me.labelDomainUID.TabIndex = 1
        Me.labelDomainUID.Text = "0"
        '
        'labelACSINetChannel
        '
        Me.labelACSINetChannel.Location = New System.Drawing.Point(518, 24)
        Me.labelACSINetChannel.Name = "labelACSINetChannel"
        Me.labelACSINetChannel.Size = New System.Drawing.Size(40, 13)
        Me.labelACSINetChannel.TabIndex = 1
        Me.labelACSINetChannel.Text = "1"
        '
        'labelDomainName
        '
        Me.labelDomainName.AutoSize = True
        Me.labelDomainName.Location = New System.Drawing.Point(109, 51)
        Me.labelDomainName.Name = "labelDomainName"
        Me.labelDomainName.Size = New System.Drawing.Size(110, 13)
        Me.labelDomainName.TabIndex = 1
        Me.labelDomainName.Text = "New ACSINet domain"
        '
        'acsinetAddrBtn
        '
        Me.acsinetAddrBtn.Location = New System.Drawing.Point(783, 40)
        Me.acsinetAddrBtn.Name = "acsinetAddrBtn"
        Me.acsinetAddrBtn.Size = New System.Drawing.Size(110, 23)
        Me.acsinetAddrBtn.TabIndex = 14
        Me.acsinetAddrBtn.Text = "View IP Addresses"
        Me.acsinetAddrBtn.UseVisualStyleBackColor = True
        '
        'groupDomainDevices
        '
        Me.groupDomainDevices.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.groupDomainDevices.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.groupDomainDevices.Controls.Add(Me.SplitContainerDevices)
        Me.groupDomainDevices.Location = New System.Drawing.Point(12, 156)
        Me.groupDomainDevices.MaximumSize = New System.Drawing.Size(1074, 2000)
        Me.groupDomainDevices.MinimumSize = New System.Drawing.Size(100, 100)
        Me.groupDomainDevices.Name = "groupDomainDevices"
        Me.groupDomainDevices.Padding = New System.Windows.Forms.Padding(3, 10, 3, 3)
        Me.groupDomainDevices.Size = New System.Drawing.Size(1074, 407)
        Me.groupDomainDevices.TabIndex = 1
        Me.groupDomainDevices.TabStop = False
        Me.groupDomainDevices.Text = "ACSINet Domain Devices"
        '
        'SplitContainerDevices
        '
        Me.SplitContainerDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerDevices.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerDevices.IsSplitterFixed = True
        Me.SplitContainerDevices.Location = New System.Drawing.Point(3, 23)
        Me.SplitContainerDevices.Name = "SplitContainerDevices"
        Me.SplitContainerDevices.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerDevices.Panel1
        '
        Me.SplitContainerDevices.Panel1.Controls.Add(Me.Panel1)
        '
        'SplitContainerDevices.Panel2
        '
        Me.SplitContainerDevices.Panel2.Controls.Add(Me.dgAcsinetDevices)
        Me.SplitContainerDevices.Size = New System.Drawing.Size(1068, 381)
        Me.SplitContainerDevices.SplitterDistance = 25
        Me.SplitContainerDevices.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.labelDevCount)
        Me.Panel1.Controls.Add(Label2)
        Me.Panel1.Controls.Add(Me.numDomainSendersCount)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1068, 25)
        Me.Panel1.TabIndex = 8
        '
        'labelDevCount
        '
        Me.labelDevCount.Location = New System.Drawing.Point(152, 6)
        Me.labelDevCount.Name = "labelDevCount"
        Me.labelDevCount.Size = New System.Drawing.Size(40, 13)
        Me.labelDevCount.TabIndex = 10
        Me.labelDevCount.Text = "0"
        Me.labelDevCount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'numDomainSendersCount
        '
        Me.numDomainSendersCount.Location = New System.Drawing.Point(152, 4)
        Me.numDomainSendersCount.Maximum = New Decimal(New Integer() {128, 0, 0, 0})
        Me.numDomainSendersCount.Name = "numDomainSendersCount"
        Me.numDomainSendersCount.Size = New System.Drawing.Size(57, 20)
        Me.numDomainSendersCount.TabIndex = 11
        Me.numDomainSendersCount.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numDomainSendersCount.Visible = False
        '
        'dgAcsinetDevices
        '
        Me.dgAcsinetDevices.AllowUserToAddRows = False
        Me.dgAcsinetDevices.AllowUserToDeleteRows = False
        Me.dgAcsinetDevices.AllowUserToOrderColumns = True
        Me.dgAcsinetDevices.AllowUserToResizeColumns = False
        Me.dgAcsinetDevices.AllowUserToResizeRows = False
        Me.dgAcsinetDevices.BackgroundColor = System.Drawing.Color.Silver
        Me.dgAcsinetDevices.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgAcsinetDevices.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgAcsinetDevices.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.dgAcsinetDevices.ColumnHeadersHeight = 20
        Me.dgAcsinetDevices.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgAcsinetDevices.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDevId, Me.colIpAddr, Me.colDevSupervision, Me.colLock, Me.colModel, Me.colDevUID, Me.colMicsCount, Me.colTalking, Me.colSourceId, Me.colTalkingMic, Me.colStatus})
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgAcsinetDevices.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgAcsinetDevices.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgAcsinetDevices.Location = New System.Drawing.Point(0, 0)
        Me.dgAcsinetDevices.Name = "dgAcsinetDevices"
        Me.dgAcsinetDevices.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgAcsinetDevices.RowHeadersVisible = False
        Me.dgAcsinetDevices.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgAcsinetDevices.Size = New System.Drawing.Size(1068, 352)
        Me.dgAcsinetDevices.TabIndex = 2
        '
        'btnBack
        '
        Me.btnBack.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(1050, 600)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 7
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        Me.btnBack.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.TabControl1.Controls.Add(Me.TabPageDomain)
        Me.TabControl1.Controls.Add(Me.TabPageLocalBus)
        Me.TabControl1.Controls.Add(Me.TabPageProfiles)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.ItemSize = New System.Drawing.Size(150, 27)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(1169, 639)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.[Fixed]
        Me.TabControl1.TabIndex = 8
        '
        'TabPageDomain
        '
        Me.TabPageDomain.BackColor = System.Drawing.Color.Silver
        Me.TabPageDomain.Controls.Add(Me.MeldarelEditBarDomain)
        Me.TabPageDomain.Controls.Add(Me.groupDomainConfig)
        Me.TabPageDomain.Controls.Add(Me.groupDomainDevices)
        Me.TabPageDomain.ForeColor = System.Drawing.Color.Black
        Me.TabPageDomain.Location = New System.Drawing.Point(4, 31)
        Me.TabPageDomain.Name = "TabPageDomain"
        Me.TabPageDomain.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDomain.Size = New System.Drawing.Size(1161, 604)
        Me.TabPageDomain.TabIndex = 0
        Me.TabPageDomain.Text = "Domain Configuration"
        '
        'TabPageLocalBus
        '
        Me.TabPageLocalBus.BackColor = System.Drawing.Color.Silver
        Me.TabPageLocalBus.Controls.Add(Me.MeldarelEditBarACSIBus)
        Me.TabPageLocalBus.Location = New System.Drawing.Point(4, 31)
        Me.TabPageLocalBus.Name = "TabPageLocalBus"
        Me.TabPageLocalBus.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageLocalBus.Size = New System.Drawing.Size(1161, 604)
        Me.TabPageLocalBus.TabIndex = 2
        Me.TabPageLocalBus.Text = "Local ACSI Bus Config"
        '
        'TabPageProfiles
        '
        Me.TabPageProfiles.BackColor = System.Drawing.Color.Silver
        Me.TabPageProfiles.Controls.Add(Me.GroupBoxProfiles)
        Me.TabPageProfiles.Controls.Add(Me.MeldarelEditBarProfiles)
        Me.TabPageProfiles.ForeColor = System.Drawing.Color.Black
        Me.TabPageProfiles.Location = New System.Drawing.Point(4, 31)
        Me.TabPageProfiles.Name = "TabPageProfiles"
        Me.TabPageProfiles.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageProfiles.Size = New System.Drawing.Size(1161, 604)
        Me.TabPageProfiles.TabIndex = 1
        Me.TabPageProfiles.Text = "ACSINet Mic Profiles"
        '
        'GroupBoxProfiles
        '
        Me.GroupBoxProfiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxProfiles.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxProfiles.Controls.Add(Me.dgProfiles)
        Me.GroupBoxProfiles.Location = New System.Drawing.Point(15, 43)
        Me.GroupBoxProfiles.MaximumSize = New System.Drawing.Size(850, 1000)
        Me.GroupBoxProfiles.MinimumSize = New System.Drawing.Size(600, 200)
        Me.GroupBoxProfiles.Name = "GroupBoxProfiles"
        Me.GroupBoxProfiles.Padding = New System.Windows.Forms.Padding(6, 12, 6, 6)
        Me.GroupBoxProfiles.Size = New System.Drawing.Size(680, 511)
        Me.GroupBoxProfiles.TabIndex = 6
        Me.GroupBoxProfiles.TabStop = False
        Me.GroupBoxProfiles.Text = "ACSINet Mics Configuration Profiles"
        '
        'dgProfiles
        '
        Me.dgProfiles.AllowUserToAddRows = False
        Me.dgProfiles.AllowUserToDeleteRows = False
        Me.dgProfiles.AllowUserToOrderColumns = True
        Me.dgProfiles.AllowUserToResizeColumns = False
        Me.dgProfiles.AllowUserToResizeRows = False
        Me.dgProfiles.BackgroundColor = System.Drawing.Color.Silver
        Me.dgProfiles.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.dgProfiles.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgProfiles.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.dgProfiles.ColumnHeadersHeight = 20
        Me.dgProfiles.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgProfiles.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAddr, Me.colDevInfo, Me.colDevStatus, Me.colDevTalking, Me.colDevPrio, Me.colDevVAvol, Me.colDevPAvol, Me.colBtnEdit, Me.colBtnValues, Me.colBtnGroupMode})
        Me.dgProfiles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgProfiles.Location = New System.Drawing.Point(6, 25)
        Me.dgProfiles.MultiSelect = False
        Me.dgProfiles.Name = "dgProfiles"
        Me.dgProfiles.ReadOnly = True
        Me.dgProfiles.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        Me.dgProfiles.RowHeadersVisible = False
        Me.dgProfiles.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgProfiles.Size = New System.Drawing.Size(668, 480)
        Me.dgProfiles.TabIndex = 1
        '
        'colAddr
        '
        Me.colAddr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colAddr.DefaultCellStyle = DataGridViewCellStyle4
        Me.colAddr.HeaderText = "Config Profile"
        Me.colAddr.MaxInputLength = 10
        Me.colAddr.Name = "colAddr"
        Me.colAddr.ReadOnly = True
        Me.colAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colAddr.Width = 140
        '
        'colDevInfo
        '
        Me.colDevInfo.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDevInfo.DefaultCellStyle = DataGridViewCellStyle5
        Me.colDevInfo.HeaderText = "Incoming Devices"
        Me.colDevInfo.MaxInputLength = 128
        Me.colDevInfo.Name = "colDevInfo"
        Me.colDevInfo.ReadOnly = True
        Me.colDevInfo.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDevInfo.Visible = False
        Me.colDevInfo.Width = 120
        '
        'colDevStatus
        '
        Me.colDevStatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDevStatus.DefaultCellStyle = DataGridViewCellStyle6
        Me.colDevStatus.HeaderText = "Status"
        Me.colDevStatus.MaxInputLength = 32
        Me.colDevStatus.Name = "colDevStatus"
        Me.colDevStatus.ReadOnly = True
        Me.colDevStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDevStatus.Visible = False
        Me.colDevStatus.Width = 120
        '
        'colDevTalking
        '
        Me.colDevTalking.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle7.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDevTalking.DefaultCellStyle = DataGridViewCellStyle7
        Me.colDevTalking.HeaderText = "Talking"
        Me.colDevTalking.Name = "colDevTalking"
        Me.colDevTalking.ReadOnly = True
        Me.colDevTalking.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDevTalking.Width = 120
        '
        'colDevPrio
        '
        Me.colDevPrio.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDevPrio.DefaultCellStyle = DataGridViewCellStyle8
        Me.colDevPrio.HeaderText = "Custom prio"
        Me.colDevPrio.MaxInputLength = 3
        Me.colDevPrio.MinimumWidth = 10
        Me.colDevPrio.Name = "colDevPrio"
        Me.colDevPrio.ReadOnly = True
        Me.colDevPrio.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDevPrio.Width = 80
        '
        'colDevVAvol
        '
        Me.colDevVAvol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDevVAvol.DefaultCellStyle = DataGridViewCellStyle9
        Me.colDevVAvol.HeaderText = "VA volume"
        Me.colDevVAvol.MaxInputLength = 4
        Me.colDevVAvol.MinimumWidth = 10
        Me.colDevVAvol.Name = "colDevVAvol"
        Me.colDevVAvol.ReadOnly = True
        Me.colDevVAvol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDevVAvol.Width = 80
        '
        'colDevPAvol
        '
        Me.colDevPAvol.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDevPAvol.DefaultCellStyle = DataGridViewCellStyle10
        Me.colDevPAvol.HeaderText = "PA volume"
        Me.colDevPAvol.MaxInputLength = 4
        Me.colDevPAvol.MinimumWidth = 10
        Me.colDevPAvol.Name = "colDevPAvol"
        Me.colDevPAvol.ReadOnly = True
        Me.colDevPAvol.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDevPAvol.Width = 80
        '
        'colBtnEdit
        '
        Me.colBtnEdit.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colBtnEdit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.colBtnEdit.HeaderText = "Button Cfg"
        Me.colBtnEdit.Name = "colBtnEdit"
        Me.colBtnEdit.ReadOnly = True
        Me.colBtnEdit.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colBtnEdit.Text = "View"
        Me.colBtnEdit.ToolTipText = "Edit button mapping on ACSI device"
        Me.colBtnEdit.UseColumnTextForButtonValue = True
        Me.colBtnEdit.Width = 70
        '
        'colBtnValues
        '
        Me.colBtnValues.HeaderText = "[HIDDEN] Btn Assignation"
        Me.colBtnValues.Name = "colBtnValues"
        Me.colBtnValues.ReadOnly = True
        Me.colBtnValues.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colBtnValues.Visible = False
        '
        'colBtnGroupMode
        '
        Me.colBtnGroupMode.HeaderText = "[HIDDEN] Btn Group Mode"
        Me.colBtnGroupMode.Name = "colBtnGroupMode"
        Me.colBtnGroupMode.ReadOnly = True
        Me.colBtnGroupMode.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colBtnGroupMode.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colBtnGroupMode.Visible = False
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IdentifyToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(115, 26)
        '
        'IdentifyToolStripMenuItem
        '
        Me.IdentifyToolStripMenuItem.Name = "IdentifyToolStripMenuItem"
        Me.IdentifyToolStripMenuItem.Size = New System.Drawing.Size(114, 22)
        Me.IdentifyToolStripMenuItem.Text = "Identify"
        '
        'MeldarelEditBarDomain
        '
        Me.MeldarelEditBarDomain.BackColor = System.Drawing.Color.Transparent
        Me.MeldarelEditBarDomain.Dock = System.Windows.Forms.DockStyle.Top
        Me.MeldarelEditBarDomain.EditModeActive = False
        Me.MeldarelEditBarDomain.Location = New System.Drawing.Point(3, 3)
        Me.MeldarelEditBarDomain.Margin = New System.Windows.Forms.Padding(0)
        Me.MeldarelEditBarDomain.MaximumSize = New System.Drawing.Size(4286, 25)
        Me.MeldarelEditBarDomain.MinimumSize = New System.Drawing.Size(43, 25)
        Me.MeldarelEditBarDomain.Name = "MeldarelEditBarDomain"
        Me.MeldarelEditBarDomain.Size = New System.Drawing.Size(1155, 25)
        Me.MeldarelEditBarDomain.TabIndex = 3
        '
        'MeldarelEditBarACSIBus
        '
        Me.MeldarelEditBarACSIBus.BackColor = System.Drawing.Color.Transparent
        Me.MeldarelEditBarACSIBus.Dock = System.Windows.Forms.DockStyle.Top
        Me.MeldarelEditBarACSIBus.EditModeActive = False
        Me.MeldarelEditBarACSIBus.Location = New System.Drawing.Point(3, 3)
        Me.MeldarelEditBarACSIBus.Margin = New System.Windows.Forms.Padding(0)
        Me.MeldarelEditBarACSIBus.MaximumSize = New System.Drawing.Size(4286, 25)
        Me.MeldarelEditBarACSIBus.MinimumSize = New System.Drawing.Size(43, 25)
        Me.MeldarelEditBarACSIBus.Name = "MeldarelEditBarACSIBus"
        Me.MeldarelEditBarACSIBus.Size = New System.Drawing.Size(1155, 25)
        Me.MeldarelEditBarACSIBus.TabIndex = 0
        '
        'MeldarelEditBarProfiles
        '
        Me.MeldarelEditBarProfiles.BackColor = System.Drawing.Color.Transparent
        Me.MeldarelEditBarProfiles.Dock = System.Windows.Forms.DockStyle.Top
        Me.MeldarelEditBarProfiles.EditModeActive = False
        Me.MeldarelEditBarProfiles.Location = New System.Drawing.Point(3, 3)
        Me.MeldarelEditBarProfiles.Margin = New System.Windows.Forms.Padding(0)
        Me.MeldarelEditBarProfiles.MaximumSize = New System.Drawing.Size(4286, 25)
        Me.MeldarelEditBarProfiles.MinimumSize = New System.Drawing.Size(43, 25)
        Me.MeldarelEditBarProfiles.Name = "MeldarelEditBarProfiles"
        Me.MeldarelEditBarProfiles.Size = New System.Drawing.Size(1155, 25)
        Me.MeldarelEditBarProfiles.TabIndex = 8
        '
        'colDevId
        '
        Me.colDevId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDevId.DefaultCellStyle = DataGridViewCellStyle11
        Me.colDevId.HeaderText = "Device ID"
        Me.colDevId.MaxInputLength = 32
        Me.colDevId.MinimumWidth = 6
        Me.colDevId.Name = "colDevId"
        Me.colDevId.ReadOnly = True
        Me.colDevId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colDevId.Width = 70
        '
        'colIpAddr
        '
        Me.colIpAddr.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colIpAddr.HeaderText = "IP Address"
        Me.colIpAddr.MaxInputLength = 32
        Me.colIpAddr.Name = "colIpAddr"
        Me.colIpAddr.ReadOnly = True
        Me.colIpAddr.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDevSupervision
        '
        Me.colDevSupervision.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colDevSupervision.HeaderText = "Supervision"
        Me.colDevSupervision.MinimumWidth = 6
        Me.colDevSupervision.Name = "colDevSupervision"
        Me.colDevSupervision.ReadOnly = True
        Me.colDevSupervision.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colDevSupervision.Width = 80
        '
        'colLock
        '
        Me.colLock.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.colLock.HeaderText = "Lock UID"
        Me.colLock.MinimumWidth = 6
        Me.colLock.Name = "colLock"
        Me.colLock.ReadOnly = True
        Me.colLock.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colLock.Width = 70
        '
        'colModel
        '
        Me.colModel.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colModel.DefaultCellStyle = DataGridViewCellStyle12
        Me.colModel.HeaderText = "Device Model"
        Me.colModel.MaxInputLength = 50
        Me.colModel.MinimumWidth = 6
        Me.colModel.Name = "colModel"
        Me.colModel.ReadOnly = True
        Me.colModel.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colModel.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colDevUID
        '
        Me.colDevUID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colDevUID.DefaultCellStyle = DataGridViewCellStyle13
        Me.colDevUID.HeaderText = "Device UID"
        Me.colDevUID.MaxInputLength = 3
        Me.colDevUID.MinimumWidth = 10
        Me.colDevUID.Name = "colDevUID"
        Me.colDevUID.ReadOnly = True
        Me.colDevUID.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colDevUID.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colMicsCount
        '
        Me.colMicsCount.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colMicsCount.DefaultCellStyle = DataGridViewCellStyle14
        Me.colMicsCount.HeaderText = "Mics Count"
        Me.colMicsCount.MaxInputLength = 4
        Me.colMicsCount.MinimumWidth = 10
        Me.colMicsCount.Name = "colMicsCount"
        Me.colMicsCount.ReadOnly = True
        Me.colMicsCount.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colMicsCount.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colMicsCount.Width = 80
        '
        'colTalking
        '
        Me.colTalking.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle15.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colTalking.DefaultCellStyle = DataGridViewCellStyle15
        Me.colTalking.HeaderText = "Talking"
        Me.colTalking.Name = "colTalking"
        Me.colTalking.ReadOnly = True
        '
        'colSourceId
        '
        Me.colSourceId.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colSourceId.DefaultCellStyle = DataGridViewCellStyle16
        Me.colSourceId.HeaderText = "Source ID"
        Me.colSourceId.MaxInputLength = 4
        Me.colSourceId.MinimumWidth = 10
        Me.colSourceId.Name = "colSourceId"
        Me.colSourceId.ReadOnly = True
        Me.colSourceId.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colSourceId.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'colTalkingMic
        '
        Me.colTalkingMic.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.colTalkingMic.DefaultCellStyle = DataGridViewCellStyle17
        Me.colTalkingMic.HeaderText = "Talking Mic"
        Me.colTalkingMic.MaxInputLength = 200
        Me.colTalkingMic.MinimumWidth = 6
        Me.colTalkingMic.Name = "colTalkingMic"
        Me.colTalkingMic.ReadOnly = True
        Me.colTalkingMic.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.colTalkingMic.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.colTalkingMic.Width = 160
        '
        'colStatus
        '
        Me.colStatus.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colStatus.FillWeight = 2000.0!
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.MaxInputLength = 200
        Me.colStatus.MinimumWidth = 100
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        Me.colStatus.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.colStatus.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'formAcsiNet
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(1169, 639)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.btnBack)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(400, 200)
        Me.Name = "formAcsiNet"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ACSINet Configuration"
        Me.groupDomainConfig.ResumeLayout(False)
        Me.panelEditAcsinet.ResumeLayout(False)
        Me.panelEditAcsinet.PerformLayout()
        CType(Me.numDomainUid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numACSINetConcurrency, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelViewAcsinet.ResumeLayout(False)
        Me.panelViewAcsinet.PerformLayout()
        Me.groupDomainDevices.ResumeLayout(False)
        Me.SplitContainerDevices.Panel1.ResumeLayout(False)
        Me.SplitContainerDevices.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerDevices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerDevices.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.numDomainSendersCount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgAcsinetDevices, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPageDomain.ResumeLayout(False)
        Me.TabPageLocalBus.ResumeLayout(False)
        Me.TabPageProfiles.ResumeLayout(False)
        Me.GroupBoxProfiles.ResumeLayout(False)
        CType(Me.dgProfiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents labelDomainUID As Label
    Friend WithEvents groupDomainConfig As GroupBox
    Friend WithEvents labelConcurrency As Label
    Friend WithEvents labelACSINetChannel As Label
    Friend WithEvents labelDomainName As Label
    Friend WithEvents panelViewAcsinet As Panel
    Friend WithEvents panelEditAcsinet As Panel
    Friend WithEvents textDomainName As TextBox
    Friend WithEvents numACSINetConcurrency As NumericUpDown
    Friend WithEvents labelAcsinetDisabled As Label
    Friend WithEvents btnClearAcsinet As Button
    Friend WithEvents groupDomainDevices As GroupBox
    Friend WithEvents dgAcsinetDevices As DataGridView
    Friend WithEvents btnBack As Button
    Friend WithEvents SplitContainerDevices As SplitContainer
    Friend WithEvents labelDevCount As Label
    Friend WithEvents numDomainSendersCount As NumericUpDown
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPageDomain As TabPage
    Friend WithEvents TabPageProfiles As TabPage
    Friend WithEvents GroupBoxProfiles As GroupBox
    Friend WithEvents dgProfiles As DataGridView
    Friend WithEvents TabPageLocalBus As TabPage
    Friend WithEvents MeldarelEditBarACSIBus As NEXOApp.SubForms.meldarelEditBar
    Friend WithEvents MeldarelEditBarProfiles As NEXOApp.SubForms.meldarelEditBar
    Friend WithEvents MeldarelEditBarDomain As NEXOApp.SubForms.meldarelEditBar
    Friend WithEvents Panel1 As Panel
    Friend WithEvents numDomainUid As NumericUpDown
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents IdentifyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents colAddr As DataGridViewTextBoxColumn
    Friend WithEvents colDevInfo As DataGridViewTextBoxColumn
    Friend WithEvents colDevStatus As DataGridViewTextBoxColumn
    Friend WithEvents colDevTalking As DataGridViewTextBoxColumn
    Friend WithEvents colDevPrio As DataGridViewTextBoxColumn
    Friend WithEvents colDevVAvol As DataGridViewTextBoxColumn
    Friend WithEvents colDevPAvol As DataGridViewTextBoxColumn
    Friend WithEvents colBtnEdit As DataGridViewButtonColumn
    Friend WithEvents colBtnValues As DataGridViewTextBoxColumn
    Friend WithEvents colBtnGroupMode As DataGridViewTextBoxColumn
    Friend WithEvents colDevId As DataGridViewTextBoxColumn
    Friend WithEvents colIpAddr As DataGridViewTextBoxColumn
    Friend WithEvents colDevSupervision As DataGridViewCheckBoxColumn
    Friend WithEvents colLock As DataGridViewCheckBoxColumn
    Friend WithEvents colModel As DataGridViewTextBoxColumn
    Friend WithEvents colDevUID As DataGridViewTextBoxColumn
    Friend WithEvents colMicsCount As DataGridViewTextBoxColumn
    Friend WithEvents colTalking As DataGridViewTextBoxColumn
    Friend WithEvents colSourceId As DataGridViewTextBoxColumn
    Friend WithEvents colTalkingMic As DataGridViewTextBoxColumn
    Friend WithEvents colStatus As DataGridViewTextBoxColumn
    Friend WithEvents acsinetAddrBtn As Button
End Class

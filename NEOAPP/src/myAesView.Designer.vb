<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class myAesView
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblResets = New System.Windows.Forms.Label()
        Me.lblMasterChangeCount = New System.Windows.Forms.Label()
        Me.lblDrift = New System.Windows.Forms.Label()
        Me.lblDelay = New System.Windows.Forms.Label()
        Me.lblOffset = New System.Windows.Forms.Label()
        Me.lblMasterId = New System.Windows.Forms.Label()
        Me.lblPriority2 = New System.Windows.Forms.Label()
        Me.lblPriority1 = New System.Windows.Forms.Label()
        Me.lblSlaveOnly = New System.Windows.Forms.Label()
        Me.lblDomain = New System.Windows.Forms.Label()
        Me.lblIdentity = New System.Windows.Forms.Label()
        Me.lblStatus = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.numDebug = New System.Windows.Forms.NumericUpDown()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.numRequestPeriod = New System.Windows.Forms.NumericUpDown()
        Me.btnReset = New System.Windows.Forms.Button()
        Me.btnDebug = New System.Windows.Forms.Button()
        Me.btnLog = New System.Windows.Forms.Button()
        Me.btnRestart = New System.Windows.Forms.Button()
        Me.btnPtpConfig = New System.Windows.Forms.Button()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.cb8 = New System.Windows.Forms.CheckBox()
        Me.cb1 = New System.Windows.Forms.CheckBox()
        Me.cb2 = New System.Windows.Forms.CheckBox()
        Me.cb5 = New System.Windows.Forms.CheckBox()
        Me.cb3 = New System.Windows.Forms.CheckBox()
        Me.cb6 = New System.Windows.Forms.CheckBox()
        Me.cb4 = New System.Windows.Forms.CheckBox()
        Me.cb7 = New System.Windows.Forms.CheckBox()
        Me.lbChNone = New System.Windows.Forms.Label()
        Me.lbChAll = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cbTx2 = New System.Windows.Forms.CheckBox()
        Me.cbTx1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblRecOverflow = New System.Windows.Forms.Label()
        Me.lblPushCount = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblTimeout = New System.Windows.Forms.Label()
        Me.lblTimeOutTitle = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.lblTsFails = New System.Windows.Forms.Label()
        Me.lblTsLong = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        CType(Me.numDebug, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRequestPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.AutoSize = True
        Me.GroupBox1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBox1.Controls.Add(Me.btnClose)
        Me.GroupBox1.Controls.Add(Me.SplitContainer3)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1074, 209)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "IP: 000.000.000.000"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Image = My.Resources.Resources.material_close_20
        Me.btnClose.Location = New System.Drawing.Point(1049, 1)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(18, 18)
        Me.btnClose.TabIndex = 0
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'SplitContainer3
        '
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer3.Location = New System.Drawing.Point(3, 19)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.GroupBox2)
        Me.SplitContainer3.Panel1.Controls.Add(Me.GroupBox6)
        Me.SplitContainer3.Panel1.Controls.Add(Me.GroupBox5)
        Me.SplitContainer3.Panel1.Controls.Add(Me.GroupBox4)
        Me.SplitContainer3.Panel1.Controls.Add(Me.GroupBox3)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblTimeout)
        Me.SplitContainer3.Panel1.Controls.Add(Me.lblTimeOutTitle)
        Me.SplitContainer3.Size = New System.Drawing.Size(1068, 187)
        Me.SplitContainer3.SplitterDistance = 157
        Me.SplitContainer3.TabIndex = 5
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblResets)
        Me.GroupBox2.Controls.Add(Me.lblMasterChangeCount)
        Me.GroupBox2.Controls.Add(Me.lblDrift)
        Me.GroupBox2.Controls.Add(Me.lblDelay)
        Me.GroupBox2.Controls.Add(Me.lblOffset)
        Me.GroupBox2.Controls.Add(Me.lblMasterId)
        Me.GroupBox2.Controls.Add(Me.lblTsLong)
        Me.GroupBox2.Controls.Add(Me.lblPriority2)
        Me.GroupBox2.Controls.Add(Me.lblTsFails)
        Me.GroupBox2.Controls.Add(Me.lblPriority1)
        Me.GroupBox2.Controls.Add(Me.lblSlaveOnly)
        Me.GroupBox2.Controls.Add(Me.lblDomain)
        Me.GroupBox2.Controls.Add(Me.lblIdentity)
        Me.GroupBox2.Controls.Add(Me.lblStatus)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.Label8)
        Me.GroupBox2.Controls.Add(Me.Label18)
        Me.GroupBox2.Controls.Add(Me.Label17)
        Me.GroupBox2.Controls.Add(Me.Label7)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Controls.Add(Me.Label15)
        Me.GroupBox2.Controls.Add(Me.Label16)
        Me.GroupBox2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.GroupBox2.Location = New System.Drawing.Point(448, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(405, 151)
        Me.GroupBox2.TabIndex = 23
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PTP Info"
        '
        'lblResets
        '
        Me.lblResets.AutoSize = True
        Me.lblResets.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblResets.Location = New System.Drawing.Point(245, 126)
        Me.lblResets.Name = "lblResets"
        Me.lblResets.Size = New System.Drawing.Size(13, 17)
        Me.lblResets.TabIndex = 49
        Me.lblResets.Text = "-"
        '
        'lblMasterChangeCount
        '
        Me.lblMasterChangeCount.AutoSize = True
        Me.lblMasterChangeCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMasterChangeCount.Location = New System.Drawing.Point(245, 51)
        Me.lblMasterChangeCount.Name = "lblMasterChangeCount"
        Me.lblMasterChangeCount.Size = New System.Drawing.Size(13, 17)
        Me.lblMasterChangeCount.TabIndex = 48
        Me.lblMasterChangeCount.Text = "-"
        '
        'lblDrift
        '
        Me.lblDrift.AutoSize = True
        Me.lblDrift.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDrift.Location = New System.Drawing.Point(245, 108)
        Me.lblDrift.Name = "lblDrift"
        Me.lblDrift.Size = New System.Drawing.Size(13, 17)
        Me.lblDrift.TabIndex = 47
        Me.lblDrift.Text = "-"
        '
        'lblDelay
        '
        Me.lblDelay.AutoSize = True
        Me.lblDelay.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDelay.Location = New System.Drawing.Point(245, 88)
        Me.lblDelay.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDelay.Name = "lblDelay"
        Me.lblDelay.Size = New System.Drawing.Size(13, 17)
        Me.lblDelay.TabIndex = 46
        Me.lblDelay.Text = "-"
        '
        'lblOffset
        '
        Me.lblOffset.AutoSize = True
        Me.lblOffset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOffset.Location = New System.Drawing.Point(245, 70)
        Me.lblOffset.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblOffset.Name = "lblOffset"
        Me.lblOffset.Size = New System.Drawing.Size(13, 17)
        Me.lblOffset.TabIndex = 45
        Me.lblOffset.Text = "-"
        '
        'lblMasterId
        '
        Me.lblMasterId.AutoSize = True
        Me.lblMasterId.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMasterId.Location = New System.Drawing.Point(245, 34)
        Me.lblMasterId.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblMasterId.Name = "lblMasterId"
        Me.lblMasterId.Size = New System.Drawing.Size(13, 17)
        Me.lblMasterId.TabIndex = 44
        Me.lblMasterId.Text = "-"
        '
        'lblPriority2
        '
        Me.lblPriority2.AutoSize = True
        Me.lblPriority2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority2.Location = New System.Drawing.Point(85, 88)
        Me.lblPriority2.Name = "lblPriority2"
        Me.lblPriority2.Size = New System.Drawing.Size(13, 17)
        Me.lblPriority2.TabIndex = 43
        Me.lblPriority2.Text = "-"
        '
        'lblPriority1
        '
        Me.lblPriority1.AutoSize = True
        Me.lblPriority1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPriority1.Location = New System.Drawing.Point(85, 70)
        Me.lblPriority1.Name = "lblPriority1"
        Me.lblPriority1.Size = New System.Drawing.Size(13, 17)
        Me.lblPriority1.TabIndex = 42
        Me.lblPriority1.Text = "-"
        '
        'lblSlaveOnly
        '
        Me.lblSlaveOnly.AutoSize = True
        Me.lblSlaveOnly.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSlaveOnly.Location = New System.Drawing.Point(85, 52)
        Me.lblSlaveOnly.Name = "lblSlaveOnly"
        Me.lblSlaveOnly.Size = New System.Drawing.Size(13, 17)
        Me.lblSlaveOnly.TabIndex = 41
        Me.lblSlaveOnly.Text = "-"
        '
        'lblDomain
        '
        Me.lblDomain.AutoSize = True
        Me.lblDomain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDomain.Location = New System.Drawing.Point(85, 34)
        Me.lblDomain.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Size = New System.Drawing.Size(13, 17)
        Me.lblDomain.TabIndex = 40
        Me.lblDomain.Text = "-"
        '
        'lblIdentity
        '
        Me.lblIdentity.AutoSize = True
        Me.lblIdentity.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIdentity.Location = New System.Drawing.Point(244, 16)
        Me.lblIdentity.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblIdentity.Name = "lblIdentity"
        Me.lblIdentity.Size = New System.Drawing.Size(13, 17)
        Me.lblIdentity.TabIndex = 39
        Me.lblIdentity.Text = "-"
        '
        'lblStatus
        '
        Me.lblStatus.AutoSize = True
        Me.lblStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(85, 16)
        Me.lblStatus.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(13, 17)
        Me.lblStatus.TabIndex = 38
        Me.lblStatus.Text = "-"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(167, 126)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 17)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Resets:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(167, 51)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(83, 17)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "M Changes:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(167, 108)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(38, 17)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "Drift:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(167, 88)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 17)
        Me.Label10.TabIndex = 34
        Me.Label10.Text = "Delay:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(167, 70)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 17)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "Offset:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(167, 34)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(70, 17)
        Me.Label8.TabIndex = 32
        Me.Label8.Text = "Master id:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(7, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(68, 17)
        Me.Label7.TabIndex = 31
        Me.Label7.Text = "Priority 2:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(7, 70)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(68, 17)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "Priority 1:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(5, 52)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(80, 17)
        Me.Label5.TabIndex = 29
        Me.Label5.Text = "Slave Only:"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(7, 34)
        Me.Label14.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(60, 17)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Domain:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(166, 16)
        Me.Label15.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(57, 17)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Identity:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(7, 16)
        Me.Label16.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(52, 17)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Status:"
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label1)
        Me.GroupBox6.Controls.Add(Me.numDebug)
        Me.GroupBox6.Controls.Add(Me.Label13)
        Me.GroupBox6.Controls.Add(Me.numRequestPeriod)
        Me.GroupBox6.Controls.Add(Me.btnReset)
        Me.GroupBox6.Controls.Add(Me.btnDebug)
        Me.GroupBox6.Controls.Add(Me.btnLog)
        Me.GroupBox6.Controls.Add(Me.btnRestart)
        Me.GroupBox6.Controls.Add(Me.btnPtpConfig)
        Me.GroupBox6.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(185, 151)
        Me.GroupBox6.TabIndex = 26
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Control"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 116)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 17)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Debug:"
        '
        'numDebug
        '
        Me.numDebug.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numDebug.Location = New System.Drawing.Point(65, 113)
        Me.numDebug.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numDebug.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numDebug.Name = "numDebug"
        Me.numDebug.Size = New System.Drawing.Size(48, 23)
        Me.numDebug.TabIndex = 15
        Me.numDebug.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(6, 85)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(53, 17)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Period:"
        '
        'numRequestPeriod
        '
        Me.numRequestPeriod.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.numRequestPeriod.Location = New System.Drawing.Point(65, 82)
        Me.numRequestPeriod.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numRequestPeriod.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRequestPeriod.Name = "numRequestPeriod"
        Me.numRequestPeriod.Size = New System.Drawing.Size(48, 23)
        Me.numRequestPeriod.TabIndex = 15
        Me.numRequestPeriod.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnReset
        '
        Me.btnReset.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReset.Location = New System.Drawing.Point(8, 20)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(77, 24)
        Me.btnReset.TabIndex = 5
        Me.btnReset.Text = "Reset Stats"
        Me.btnReset.UseVisualStyleBackColor = True
        '
        'btnDebug
        '
        Me.btnDebug.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDebug.Location = New System.Drawing.Point(119, 113)
        Me.btnDebug.Name = "btnDebug"
        Me.btnDebug.Size = New System.Drawing.Size(60, 24)
        Me.btnDebug.TabIndex = 4
        Me.btnDebug.Text = "Send"
        Me.btnDebug.UseVisualStyleBackColor = True
        '
        'btnLog
        '
        Me.btnLog.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLog.Location = New System.Drawing.Point(95, 45)
        Me.btnLog.Name = "btnLog"
        Me.btnLog.Size = New System.Drawing.Size(77, 24)
        Me.btnLog.TabIndex = 4
        Me.btnLog.Text = "Log"
        Me.btnLog.UseVisualStyleBackColor = True
        '
        'btnRestart
        '
        Me.btnRestart.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnRestart.Location = New System.Drawing.Point(95, 20)
        Me.btnRestart.Name = "btnRestart"
        Me.btnRestart.Size = New System.Drawing.Size(77, 24)
        Me.btnRestart.TabIndex = 5
        Me.btnRestart.Text = "Restart"
        Me.btnRestart.UseVisualStyleBackColor = True
        '
        'btnPtpConfig
        '
        Me.btnPtpConfig.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnPtpConfig.Location = New System.Drawing.Point(8, 45)
        Me.btnPtpConfig.Name = "btnPtpConfig"
        Me.btnPtpConfig.Size = New System.Drawing.Size(77, 24)
        Me.btnPtpConfig.TabIndex = 21
        Me.btnPtpConfig.Text = "PTP Config"
        Me.btnPtpConfig.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.cb8)
        Me.GroupBox5.Controls.Add(Me.cb1)
        Me.GroupBox5.Controls.Add(Me.cb2)
        Me.GroupBox5.Controls.Add(Me.cb5)
        Me.GroupBox5.Controls.Add(Me.cb3)
        Me.GroupBox5.Controls.Add(Me.cb6)
        Me.GroupBox5.Controls.Add(Me.cb4)
        Me.GroupBox5.Controls.Add(Me.cb7)
        Me.GroupBox5.Controls.Add(Me.lbChNone)
        Me.GroupBox5.Controls.Add(Me.lbChAll)
        Me.GroupBox5.Location = New System.Drawing.Point(194, 3)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(248, 92)
        Me.GroupBox5.TabIndex = 25
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Rx Channels"
        '
        'cb8
        '
        Me.cb8.AutoSize = True
        Me.cb8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb8.Location = New System.Drawing.Point(189, 43)
        Me.cb8.Name = "cb8"
        Me.cb8.Size = New System.Drawing.Size(56, 21)
        Me.cb8.TabIndex = 6
        Me.cb8.Text = "Ch 8"
        Me.cb8.UseVisualStyleBackColor = True
        '
        'cb1
        '
        Me.cb1.AutoSize = True
        Me.cb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb1.Location = New System.Drawing.Point(9, 23)
        Me.cb1.Name = "cb1"
        Me.cb1.Size = New System.Drawing.Size(56, 21)
        Me.cb1.TabIndex = 14
        Me.cb1.Text = "Ch 1"
        Me.cb1.UseVisualStyleBackColor = True
        '
        'cb2
        '
        Me.cb2.AutoSize = True
        Me.cb2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb2.Location = New System.Drawing.Point(69, 23)
        Me.cb2.Name = "cb2"
        Me.cb2.Size = New System.Drawing.Size(56, 21)
        Me.cb2.TabIndex = 13
        Me.cb2.Text = "Ch 2"
        Me.cb2.UseVisualStyleBackColor = True
        '
        'cb5
        '
        Me.cb5.AutoSize = True
        Me.cb5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb5.Location = New System.Drawing.Point(9, 43)
        Me.cb5.Name = "cb5"
        Me.cb5.Size = New System.Drawing.Size(56, 21)
        Me.cb5.TabIndex = 12
        Me.cb5.Text = "Ch 5"
        Me.cb5.UseVisualStyleBackColor = True
        '
        'cb3
        '
        Me.cb3.AutoSize = True
        Me.cb3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb3.Location = New System.Drawing.Point(129, 23)
        Me.cb3.Name = "cb3"
        Me.cb3.Size = New System.Drawing.Size(56, 21)
        Me.cb3.TabIndex = 11
        Me.cb3.Text = "Ch 3"
        Me.cb3.UseVisualStyleBackColor = True
        '
        'cb6
        '
        Me.cb6.AutoSize = True
        Me.cb6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb6.Location = New System.Drawing.Point(69, 43)
        Me.cb6.Name = "cb6"
        Me.cb6.Size = New System.Drawing.Size(56, 21)
        Me.cb6.TabIndex = 10
        Me.cb6.Text = "Ch 6"
        Me.cb6.UseVisualStyleBackColor = True
        '
        'cb4
        '
        Me.cb4.AutoSize = True
        Me.cb4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb4.Location = New System.Drawing.Point(189, 23)
        Me.cb4.Name = "cb4"
        Me.cb4.Size = New System.Drawing.Size(56, 21)
        Me.cb4.TabIndex = 9
        Me.cb4.Text = "Ch 4"
        Me.cb4.UseVisualStyleBackColor = True
        '
        'cb7
        '
        Me.cb7.AutoSize = True
        Me.cb7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cb7.Location = New System.Drawing.Point(129, 43)
        Me.cb7.Name = "cb7"
        Me.cb7.Size = New System.Drawing.Size(56, 21)
        Me.cb7.TabIndex = 7
        Me.cb7.Text = "Ch 7"
        Me.cb7.UseVisualStyleBackColor = True
        '
        'lbChNone
        '
        Me.lbChNone.AutoSize = True
        Me.lbChNone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbChNone.Location = New System.Drawing.Point(82, 63)
        Me.lbChNone.Name = "lbChNone"
        Me.lbChNone.Size = New System.Drawing.Size(96, 17)
        Me.lbChNone.TabIndex = 18
        Me.lbChNone.Text = "Select None"
        '
        'lbChAll
        '
        Me.lbChAll.AutoSize = True
        Me.lbChAll.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbChAll.Location = New System.Drawing.Point(9, 63)
        Me.lbChAll.Name = "lbChAll"
        Me.lbChAll.Size = New System.Drawing.Size(76, 17)
        Me.lbChAll.TabIndex = 17
        Me.lbChAll.Text = "Select All"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cbTx2)
        Me.GroupBox4.Controls.Add(Me.cbTx1)
        Me.GroupBox4.Location = New System.Drawing.Point(194, 97)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(248, 57)
        Me.GroupBox4.TabIndex = 24
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "AES Tx Slots"
        '
        'cbTx2
        '
        Me.cbTx2.AutoSize = True
        Me.cbTx2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTx2.Location = New System.Drawing.Point(69, 24)
        Me.cbTx2.Name = "cbTx2"
        Me.cbTx2.Size = New System.Drawing.Size(56, 21)
        Me.cbTx2.TabIndex = 13
        Me.cbTx2.Text = "Ch 2"
        Me.cbTx2.UseVisualStyleBackColor = True
        '
        'cbTx1
        '
        Me.cbTx1.AutoSize = True
        Me.cbTx1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbTx1.Location = New System.Drawing.Point(9, 24)
        Me.cbTx1.Name = "cbTx1"
        Me.cbTx1.Size = New System.Drawing.Size(56, 21)
        Me.cbTx1.TabIndex = 14
        Me.cbTx1.Text = "Ch 1"
        Me.cbTx1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblRecOverflow)
        Me.GroupBox3.Controls.Add(Me.lblPushCount)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(859, 3)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(199, 64)
        Me.GroupBox3.TabIndex = 23
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Recorder Info"
        '
        'lblRecOverflow
        '
        Me.lblRecOverflow.AutoSize = True
        Me.lblRecOverflow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRecOverflow.Location = New System.Drawing.Point(91, 39)
        Me.lblRecOverflow.Name = "lblRecOverflow"
        Me.lblRecOverflow.Size = New System.Drawing.Size(13, 17)
        Me.lblRecOverflow.TabIndex = 9
        Me.lblRecOverflow.Text = "-"
        '
        'lblPushCount
        '
        Me.lblPushCount.AutoSize = True
        Me.lblPushCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPushCount.Location = New System.Drawing.Point(91, 22)
        Me.lblPushCount.Name = "lblPushCount"
        Me.lblPushCount.Size = New System.Drawing.Size(13, 17)
        Me.lblPushCount.TabIndex = 9
        Me.lblPushCount.Text = "-"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(6, 39)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 17)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Overflows:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(6, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 17)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "Push count:"
        '
        'lblTimeout
        '
        Me.lblTimeout.AutoSize = True
        Me.lblTimeout.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeout.Location = New System.Drawing.Point(351, 112)
        Me.lblTimeout.Name = "lblTimeout"
        Me.lblTimeout.Size = New System.Drawing.Size(13, 17)
        Me.lblTimeout.TabIndex = 21
        Me.lblTimeout.Text = "-"
        '
        'lblTimeOutTitle
        '
        Me.lblTimeOutTitle.AutoSize = True
        Me.lblTimeOutTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTimeOutTitle.Location = New System.Drawing.Point(284, 112)
        Me.lblTimeOutTitle.Name = "lblTimeOutTitle"
        Me.lblTimeOutTitle.Size = New System.Drawing.Size(71, 17)
        Me.lblTimeOutTitle.TabIndex = 20
        Me.lblTimeOutTitle.Text = "Timeout:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(7, 108)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 17)
        Me.Label17.TabIndex = 30
        Me.Label17.Text = "TsFails:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(7, 126)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(60, 17)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "TsLong:"
        '
        'lblTsFails
        '
        Me.lblTsFails.AutoSize = True
        Me.lblTsFails.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTsFails.Location = New System.Drawing.Point(85, 108)
        Me.lblTsFails.Name = "lblTsFails"
        Me.lblTsFails.Size = New System.Drawing.Size(13, 17)
        Me.lblTsFails.TabIndex = 42
        Me.lblTsFails.Text = "-"
        '
        'lblTsLong
        '
        Me.lblTsLong.AutoSize = True
        Me.lblTsLong.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.163636!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTsLong.Location = New System.Drawing.Point(85, 126)
        Me.lblTsLong.Name = "lblTsLong"
        Me.lblTsLong.Size = New System.Drawing.Size(13, 17)
        Me.lblTsLong.TabIndex = 43
        Me.lblTsLong.Text = "-"
        '
        'myAesView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.AutoSize = True
        Me.Controls.Add(Me.GroupBox1)
        Me.MinimumSize = New System.Drawing.Size(685, 200)
        Me.Name = "myAesView"
        Me.Size = New System.Drawing.Size(1074, 209)
        Me.GroupBox1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel1.PerformLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        CType(Me.numDebug, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRequestPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnClose As Button
    Friend WithEvents SplitContainer3 As SplitContainer
    Friend WithEvents btnLog As Button
    Friend WithEvents btnReset As Button
    Friend WithEvents Label13 As Label
    Friend WithEvents numRequestPeriod As NumericUpDown
    Friend WithEvents cb8 As CheckBox
    Friend WithEvents cb7 As CheckBox
    Friend WithEvents cb4 As CheckBox
    Friend WithEvents cb6 As CheckBox
    Friend WithEvents cb3 As CheckBox
    Friend WithEvents cb5 As CheckBox
    Friend WithEvents cb2 As CheckBox
    Friend WithEvents cb1 As CheckBox
    Friend WithEvents lbChNone As Label
    Friend WithEvents lbChAll As Label
    Friend WithEvents lblTimeOutTitle As Label
    Friend WithEvents btnPtpConfig As Button
    Friend WithEvents lblTimeout As Label
    Friend WithEvents btnRestart As Button
    Friend WithEvents cbTx2 As CheckBox
    Friend WithEvents cbTx1 As CheckBox
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents lblResets As Label
    Friend WithEvents lblMasterChangeCount As Label
    Friend WithEvents lblDrift As Label
    Friend WithEvents lblDelay As Label
    Friend WithEvents lblOffset As Label
    Friend WithEvents lblMasterId As Label
    Friend WithEvents lblPriority2 As Label
    Friend WithEvents lblPriority1 As Label
    Friend WithEvents lblSlaveOnly As Label
    Friend WithEvents lblDomain As Label
    Friend WithEvents lblIdentity As Label
    Friend WithEvents lblStatus As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents lblPushCount As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents GroupBox6 As GroupBox
    Friend WithEvents GroupBox5 As GroupBox
    Friend WithEvents Label1 As Label
    Friend WithEvents numDebug As NumericUpDown
    Friend WithEvents btnDebug As Button
    Friend WithEvents lblRecOverflow As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblTsLong As Label
    Friend WithEvents lblTsFails As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
End Class

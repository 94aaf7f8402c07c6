<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formAesModule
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.labelEditMode = New System.Windows.Forms.Label()
        Me.btnDiscardChanges = New System.Windows.Forms.Button()
        Me.btnConfirmChanges = New System.Windows.Forms.Button()
        Me.btnEditMode = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cbBroadcastFilter = New System.Windows.Forms.CheckBox()
        Me.btnLoadDefaultNet = New System.Windows.Forms.Button()
        Me.lblDhcpError = New System.Windows.Forms.Label()
        Me.cbDhcp = New System.Windows.Forms.CheckBox()
        Me.txtGateway = New System.Windows.Forms.TextBox()
        Me.txtSubmask = New System.Windows.Forms.TextBox()
        Me.txtStaticIp = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnMonitor = New System.Windows.Forms.Button()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.cbPtpDelayRequest = New System.Windows.Forms.CheckBox()
        Me.cbPtpSlaveOnly = New System.Windows.Forms.CheckBox()
        Me.btnLoadDefaultPtp = New System.Windows.Forms.Button()
        Me.txtPtpPrio2 = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtPtpPrio1 = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtPtpDomain = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtPtpMulticast = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.txtBootVersion = New System.Windows.Forms.TextBox()
        Me.txtFirmVersion = New System.Windows.Forms.TextBox()
        Me.txtModelCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtEffIp = New System.Windows.Forms.TextBox()
        Me.txtMac = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TableLayoutPanel1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 1
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 0, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 2
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 92.16666!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 7.833333!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(624, 631)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.labelEditMode)
        Me.Panel1.Controls.Add(Me.btnDiscardChanges)
        Me.Panel1.Controls.Add(Me.btnConfirmChanges)
        Me.Panel1.Controls.Add(Me.btnEditMode)
        Me.Panel1.Controls.Add(Me.btnBack)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(3, 584)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(618, 44)
        Me.Panel1.TabIndex = 2
        '
        'labelEditMode
        '
        Me.labelEditMode.AutoSize = True
        Me.labelEditMode.ForeColor = System.Drawing.Color.Blue
        Me.labelEditMode.Location = New System.Drawing.Point(108, 15)
        Me.labelEditMode.Name = "labelEditMode"
        Me.labelEditMode.Size = New System.Drawing.Size(88, 13)
        Me.labelEditMode.TabIndex = 12
        Me.labelEditMode.Text = "Edit Mode Active"
        Me.labelEditMode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.labelEditMode.Visible = False
        '
        'btnDiscardChanges
        '
        Me.btnDiscardChanges.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnDiscardChanges.Enabled = False
        Me.btnDiscardChanges.Location = New System.Drawing.Point(306, 10)
        Me.btnDiscardChanges.Name = "btnDiscardChanges"
        Me.btnDiscardChanges.Size = New System.Drawing.Size(97, 23)
        Me.btnDiscardChanges.TabIndex = 11
        Me.btnDiscardChanges.Text = "Discard Changes"
        Me.btnDiscardChanges.UseVisualStyleBackColor = True
        '
        'btnConfirmChanges
        '
        Me.btnConfirmChanges.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnConfirmChanges.Enabled = False
        Me.btnConfirmChanges.Location = New System.Drawing.Point(203, 10)
        Me.btnConfirmChanges.Name = "btnConfirmChanges"
        Me.btnConfirmChanges.Size = New System.Drawing.Size(97, 23)
        Me.btnConfirmChanges.TabIndex = 10
        Me.btnConfirmChanges.Text = "Confirm Changes"
        Me.btnConfirmChanges.UseVisualStyleBackColor = True
        '
        'btnEditMode
        '
        Me.btnEditMode.Location = New System.Drawing.Point(5, 10)
        Me.btnEditMode.Name = "btnEditMode"
        Me.btnEditMode.Size = New System.Drawing.Size(97, 23)
        Me.btnEditMode.TabIndex = 9
        Me.btnEditMode.Text = "Enter Edit Mode"
        Me.btnEditMode.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(535, 7)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 8
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.SplitContainer1)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel2.Location = New System.Drawing.Point(3, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(618, 575)
        Me.Panel2.TabIndex = 3
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Panel5)
        Me.SplitContainer1.Size = New System.Drawing.Size(618, 575)
        Me.SplitContainer1.SplitterDistance = 324
        Me.SplitContainer1.TabIndex = 6
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.GroupBox4)
        Me.Panel5.Controls.Add(Me.btnMonitor)
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Controls.Add(Me.GroupBox1)
        Me.Panel5.Controls.Add(Me.GroupBox3)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(324, 575)
        Me.Panel5.TabIndex = 0
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cbBroadcastFilter)
        Me.GroupBox4.Controls.Add(Me.btnLoadDefaultNet)
        Me.GroupBox4.Controls.Add(Me.lblDhcpError)
        Me.GroupBox4.Controls.Add(Me.cbDhcp)
        Me.GroupBox4.Controls.Add(Me.txtGateway)
        Me.GroupBox4.Controls.Add(Me.txtSubmask)
        Me.GroupBox4.Controls.Add(Me.txtStaticIp)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label4)
        Me.GroupBox4.Location = New System.Drawing.Point(6, 194)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(305, 157)
        Me.GroupBox4.TabIndex = 6
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Network Configuration"
        '
        'cbBroadcastFilter
        '
        Me.cbBroadcastFilter.AutoCheck = False
        Me.cbBroadcastFilter.AutoSize = True
        Me.cbBroadcastFilter.Location = New System.Drawing.Point(9, 129)
        Me.cbBroadcastFilter.Name = "cbBroadcastFilter"
        Me.cbBroadcastFilter.Size = New System.Drawing.Size(99, 17)
        Me.cbBroadcastFilter.TabIndex = 19
        Me.cbBroadcastFilter.Text = "Broadcast Filter"
        Me.cbBroadcastFilter.UseVisualStyleBackColor = True
        '
        'btnLoadDefaultNet
        '
        Me.btnLoadDefaultNet.Enabled = False
        Me.btnLoadDefaultNet.Location = New System.Drawing.Point(186, 129)
        Me.btnLoadDefaultNet.Name = "btnLoadDefaultNet"
        Me.btnLoadDefaultNet.Size = New System.Drawing.Size(113, 23)
        Me.btnLoadDefaultNet.TabIndex = 5
        Me.btnLoadDefaultNet.Text = "Load Default Values"
        Me.btnLoadDefaultNet.UseVisualStyleBackColor = True
        '
        'lblDhcpError
        '
        Me.lblDhcpError.AutoSize = True
        Me.lblDhcpError.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDhcpError.ForeColor = System.Drawing.Color.Red
        Me.lblDhcpError.Location = New System.Drawing.Point(147, 107)
        Me.lblDhcpError.Name = "lblDhcpError"
        Me.lblDhcpError.Size = New System.Drawing.Size(81, 13)
        Me.lblDhcpError.TabIndex = 18
        Me.lblDhcpError.Text = "DHCP ERROR!!"
        Me.lblDhcpError.Visible = False
        '
        'cbDhcp
        '
        Me.cbDhcp.AutoCheck = False
        Me.cbDhcp.AutoSize = True
        Me.cbDhcp.Location = New System.Drawing.Point(9, 103)
        Me.cbDhcp.Name = "cbDhcp"
        Me.cbDhcp.Size = New System.Drawing.Size(56, 17)
        Me.cbDhcp.TabIndex = 17
        Me.cbDhcp.Text = "DHCP"
        Me.cbDhcp.UseVisualStyleBackColor = True
        '
        'txtGateway
        '
        Me.txtGateway.BackColor = System.Drawing.Color.Silver
        Me.txtGateway.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGateway.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtGateway.Location = New System.Drawing.Point(150, 77)
        Me.txtGateway.Name = "txtGateway"
        Me.txtGateway.ReadOnly = True
        Me.txtGateway.Size = New System.Drawing.Size(142, 11)
        Me.txtGateway.TabIndex = 14
        Me.txtGateway.Text = "Gateway"
        '
        'txtSubmask
        '
        Me.txtSubmask.BackColor = System.Drawing.Color.Silver
        Me.txtSubmask.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtSubmask.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtSubmask.Location = New System.Drawing.Point(150, 51)
        Me.txtSubmask.Name = "txtSubmask"
        Me.txtSubmask.ReadOnly = True
        Me.txtSubmask.Size = New System.Drawing.Size(142, 11)
        Me.txtSubmask.TabIndex = 15
        Me.txtSubmask.Text = "Submask"
        '
        'txtStaticIp
        '
        Me.txtStaticIp.BackColor = System.Drawing.Color.Silver
        Me.txtStaticIp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtStaticIp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtStaticIp.Location = New System.Drawing.Point(150, 25)
        Me.txtStaticIp.Name = "txtStaticIp"
        Me.txtStaticIp.ReadOnly = True
        Me.txtStaticIp.Size = New System.Drawing.Size(142, 11)
        Me.txtStaticIp.TabIndex = 16
        Me.txtStaticIp.Text = "Static IP"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label7.Location = New System.Drawing.Point(8, 77)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(60, 13)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "Gateway:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label6.Location = New System.Drawing.Point(6, 51)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Submask:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(6, 25)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Static IP:"
        '
        'btnMonitor
        '
        Me.btnMonitor.Location = New System.Drawing.Point(227, 549)
        Me.btnMonitor.Name = "btnMonitor"
        Me.btnMonitor.Size = New System.Drawing.Size(94, 23)
        Me.btnMonitor.TabIndex = 5
        Me.btnMonitor.Text = "Open Monitor >>"
        Me.btnMonitor.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.cbPtpDelayRequest)
        Me.GroupBox2.Controls.Add(Me.cbPtpSlaveOnly)
        Me.GroupBox2.Controls.Add(Me.btnLoadDefaultPtp)
        Me.GroupBox2.Controls.Add(Me.txtPtpPrio2)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.txtPtpPrio1)
        Me.GroupBox2.Controls.Add(Me.Label10)
        Me.GroupBox2.Controls.Add(Me.txtPtpDomain)
        Me.GroupBox2.Controls.Add(Me.Label9)
        Me.GroupBox2.Controls.Add(Me.txtPtpMulticast)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 357)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(307, 184)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "PTPv2 Configuration (for AES67)"
        '
        'cbPtpDelayRequest
        '
        Me.cbPtpDelayRequest.AutoCheck = False
        Me.cbPtpDelayRequest.AutoSize = True
        Me.cbPtpDelayRequest.Enabled = False
        Me.cbPtpDelayRequest.Location = New System.Drawing.Point(7, 158)
        Me.cbPtpDelayRequest.Name = "cbPtpDelayRequest"
        Me.cbPtpDelayRequest.Size = New System.Drawing.Size(146, 17)
        Me.cbPtpDelayRequest.TabIndex = 22
        Me.cbPtpDelayRequest.Text = "Disable Delay Calculation"
        Me.cbPtpDelayRequest.UseVisualStyleBackColor = True
        '
        'cbPtpSlaveOnly
        '
        Me.cbPtpSlaveOnly.AutoCheck = False
        Me.cbPtpSlaveOnly.AutoSize = True
        Me.cbPtpSlaveOnly.Location = New System.Drawing.Point(7, 132)
        Me.cbPtpSlaveOnly.Name = "cbPtpSlaveOnly"
        Me.cbPtpSlaveOnly.Size = New System.Drawing.Size(74, 17)
        Me.cbPtpSlaveOnly.TabIndex = 22
        Me.cbPtpSlaveOnly.Text = "SlaveOnly"
        Me.cbPtpSlaveOnly.UseVisualStyleBackColor = True
        '
        'btnLoadDefaultPtp
        '
        Me.btnLoadDefaultPtp.Enabled = False
        Me.btnLoadDefaultPtp.Location = New System.Drawing.Point(188, 155)
        Me.btnLoadDefaultPtp.Name = "btnLoadDefaultPtp"
        Me.btnLoadDefaultPtp.Size = New System.Drawing.Size(113, 23)
        Me.btnLoadDefaultPtp.TabIndex = 5
        Me.btnLoadDefaultPtp.Text = "Load Default Values"
        Me.btnLoadDefaultPtp.UseVisualStyleBackColor = True
        '
        'txtPtpPrio2
        '
        Me.txtPtpPrio2.BackColor = System.Drawing.Color.Silver
        Me.txtPtpPrio2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPtpPrio2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtPtpPrio2.Location = New System.Drawing.Point(150, 106)
        Me.txtPtpPrio2.Name = "txtPtpPrio2"
        Me.txtPtpPrio2.ReadOnly = True
        Me.txtPtpPrio2.Size = New System.Drawing.Size(142, 11)
        Me.txtPtpPrio2.TabIndex = 21
        Me.txtPtpPrio2.Text = "Priority 2"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label12.Location = New System.Drawing.Point(6, 106)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(61, 13)
        Me.Label12.TabIndex = 20
        Me.Label12.Text = "Priority 2:"
        '
        'txtPtpPrio1
        '
        Me.txtPtpPrio1.BackColor = System.Drawing.Color.Silver
        Me.txtPtpPrio1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPtpPrio1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtPtpPrio1.Location = New System.Drawing.Point(150, 79)
        Me.txtPtpPrio1.Name = "txtPtpPrio1"
        Me.txtPtpPrio1.ReadOnly = True
        Me.txtPtpPrio1.Size = New System.Drawing.Size(142, 11)
        Me.txtPtpPrio1.TabIndex = 19
        Me.txtPtpPrio1.Text = "Priority 1"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label10.Location = New System.Drawing.Point(6, 79)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(61, 13)
        Me.Label10.TabIndex = 18
        Me.Label10.Text = "Priority 1:"
        '
        'txtPtpDomain
        '
        Me.txtPtpDomain.BackColor = System.Drawing.Color.Silver
        Me.txtPtpDomain.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPtpDomain.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtPtpDomain.Location = New System.Drawing.Point(150, 52)
        Me.txtPtpDomain.Name = "txtPtpDomain"
        Me.txtPtpDomain.ReadOnly = True
        Me.txtPtpDomain.Size = New System.Drawing.Size(142, 11)
        Me.txtPtpDomain.TabIndex = 17
        Me.txtPtpDomain.Text = "Domain"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label9.Location = New System.Drawing.Point(6, 52)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(53, 13)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Domain:"
        '
        'txtPtpMulticast
        '
        Me.txtPtpMulticast.BackColor = System.Drawing.Color.Silver
        Me.txtPtpMulticast.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtPtpMulticast.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtPtpMulticast.Location = New System.Drawing.Point(150, 25)
        Me.txtPtpMulticast.Name = "txtPtpMulticast"
        Me.txtPtpMulticast.ReadOnly = True
        Me.txtPtpMulticast.Size = New System.Drawing.Size(142, 11)
        Me.txtPtpMulticast.TabIndex = 15
        Me.txtPtpMulticast.Text = "Multicast Address"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label11.Location = New System.Drawing.Point(6, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(110, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Multicast Address:"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.txtBootVersion)
        Me.GroupBox1.Controls.Add(Me.txtFirmVersion)
        Me.GroupBox1.Controls.Add(Me.txtModelCode)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(307, 101)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "General Info"
        '
        'txtBootVersion
        '
        Me.txtBootVersion.BackColor = System.Drawing.Color.Silver
        Me.txtBootVersion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtBootVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtBootVersion.Location = New System.Drawing.Point(152, 77)
        Me.txtBootVersion.Name = "txtBootVersion"
        Me.txtBootVersion.ReadOnly = True
        Me.txtBootVersion.Size = New System.Drawing.Size(142, 11)
        Me.txtBootVersion.TabIndex = 1
        Me.txtBootVersion.Text = "Bootloader Version"
        '
        'txtFirmVersion
        '
        Me.txtFirmVersion.BackColor = System.Drawing.Color.Silver
        Me.txtFirmVersion.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtFirmVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtFirmVersion.Location = New System.Drawing.Point(152, 51)
        Me.txtFirmVersion.Name = "txtFirmVersion"
        Me.txtFirmVersion.ReadOnly = True
        Me.txtFirmVersion.Size = New System.Drawing.Size(142, 11)
        Me.txtFirmVersion.TabIndex = 1
        Me.txtFirmVersion.Text = "Firmware Version"
        '
        'txtModelCode
        '
        Me.txtModelCode.BackColor = System.Drawing.Color.Silver
        Me.txtModelCode.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtModelCode.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtModelCode.Location = New System.Drawing.Point(152, 25)
        Me.txtModelCode.Name = "txtModelCode"
        Me.txtModelCode.ReadOnly = True
        Me.txtModelCode.Size = New System.Drawing.Size(142, 11)
        Me.txtModelCode.TabIndex = 1
        Me.txtModelCode.Text = "Model Code"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(6, 77)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(118, 13)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Bootloader Version:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(6, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(107, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Firmware Version:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(6, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Model Code:"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.txtEffIp)
        Me.GroupBox3.Controls.Add(Me.txtMac)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 113)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(307, 75)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Network info"
        '
        'txtEffIp
        '
        Me.txtEffIp.BackColor = System.Drawing.Color.Silver
        Me.txtEffIp.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtEffIp.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtEffIp.Location = New System.Drawing.Point(152, 51)
        Me.txtEffIp.Name = "txtEffIp"
        Me.txtEffIp.ReadOnly = True
        Me.txtEffIp.Size = New System.Drawing.Size(142, 11)
        Me.txtEffIp.TabIndex = 9
        Me.txtEffIp.Text = "Effective IP"
        '
        'txtMac
        '
        Me.txtMac.BackColor = System.Drawing.Color.Silver
        Me.txtMac.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtMac.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!)
        Me.txtMac.Location = New System.Drawing.Point(152, 25)
        Me.txtMac.Name = "txtMac"
        Me.txtMac.ReadOnly = True
        Me.txtMac.Size = New System.Drawing.Size(142, 11)
        Me.txtMac.TabIndex = 11
        Me.txtMac.Text = "MAC"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(6, 51)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 13)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Effective IP:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.2!, System.Drawing.FontStyle.Bold)
        Me.Label8.Location = New System.Drawing.Point(8, 25)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 6
        Me.Label8.Text = "MAC:"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'formAesModule
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(624, 631)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Name = "formAesModule"
        Me.Text = "AES67 Module"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnDiscardChanges As System.Windows.Forms.Button
    Friend WithEvents btnConfirmChanges As System.Windows.Forms.Button
    Friend WithEvents btnEditMode As System.Windows.Forms.Button
    Friend WithEvents labelEditMode As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents txtBootVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtFirmVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtModelCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtPtpDomain As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtPtpMulticast As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txtPtpPrio2 As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtPtpPrio1 As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents btnMonitor As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents txtGateway As System.Windows.Forms.TextBox
    Friend WithEvents txtSubmask As System.Windows.Forms.TextBox
    Friend WithEvents txtStaticIp As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents txtEffIp As System.Windows.Forms.TextBox
    Friend WithEvents txtMac As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cbDhcp As System.Windows.Forms.CheckBox
    Friend WithEvents cbPtpSlaveOnly As System.Windows.Forms.CheckBox
    Friend WithEvents lblDhcpError As System.Windows.Forms.Label
    Friend WithEvents cbBroadcastFilter As System.Windows.Forms.CheckBox
    Friend WithEvents btnLoadDefaultNet As System.Windows.Forms.Button
    Friend WithEvents btnLoadDefaultPtp As System.Windows.Forms.Button
    Friend WithEvents cbPtpDelayRequest As System.Windows.Forms.CheckBox
End Class

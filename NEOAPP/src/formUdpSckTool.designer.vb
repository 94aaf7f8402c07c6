<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formUdpSckTool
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
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formUdpSckTool))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.TimerRefresh = New System.Windows.Forms.Timer(Me.components)
        Me.GroupConnect = New System.Windows.Forms.GroupBox()
        Me.txtLocalPort = New System.Windows.Forms.TextBox()
        Me.btnOpenClose = New System.Windows.Forms.Button()
        Me.txtIP = New System.Windows.Forms.TextBox()
        Me.txtRemotePort = New System.Windows.Forms.TextBox()
        Me.groupSend = New System.Windows.Forms.GroupBox()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.panelSendButtons = New System.Windows.Forms.Panel()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnExportConfig = New System.Windows.Forms.Button()
        Me.btnImportConfig = New System.Windows.Forms.Button()
        Me.groupReceived = New System.Windows.Forms.GroupBox()
        Me.textReceived = New System.Windows.Forms.TextBox()
        Me.groupSent = New System.Windows.Forms.GroupBox()
        Me.textSent = New System.Windows.Forms.TextBox()
        Me.btnClearSentData = New System.Windows.Forms.Button()
        Me.btnClearReceivedData = New System.Windows.Forms.Button()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Me.GroupConnect.SuspendLayout()
        Me.groupSend.SuspendLayout()
        Me.panelSendButtons.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.groupReceived.SuspendLayout()
        Me.groupSent.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(12, 19)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(58, 13)
        Label1.TabIndex = 7
        Label1.Text = "IP Address"
        '
        'Label2
        '
        Label2.AutoSize = True
        Label2.Location = New System.Drawing.Point(119, 19)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(82, 13)
        Label2.TabIndex = 7
        Label2.Text = "Destination Port"
        '
        'Label3
        '
        Label3.AutoSize = True
        Label3.Location = New System.Drawing.Point(119, 56)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(93, 13)
        Label3.TabIndex = 7
        Label3.Text = "Local Port (0=any)"
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(828, 595)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 7
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'TimerRefresh
        '
        Me.TimerRefresh.Enabled = True
        Me.TimerRefresh.Interval = 20
        '
        'GroupConnect
        '
        Me.GroupConnect.Controls.Add(Me.txtLocalPort)
        Me.GroupConnect.Controls.Add(Label1)
        Me.GroupConnect.Controls.Add(Me.btnOpenClose)
        Me.GroupConnect.Controls.Add(Me.txtIP)
        Me.GroupConnect.Controls.Add(Label2)
        Me.GroupConnect.Controls.Add(Label3)
        Me.GroupConnect.Controls.Add(Me.txtRemotePort)
        Me.GroupConnect.Location = New System.Drawing.Point(12, 12)
        Me.GroupConnect.Name = "GroupConnect"
        Me.GroupConnect.Size = New System.Drawing.Size(219, 107)
        Me.GroupConnect.TabIndex = 0
        Me.GroupConnect.TabStop = False
        Me.GroupConnect.Text = "UDP Socket"
        '
        'txtLocalPort
        '
        Me.txtLocalPort.Location = New System.Drawing.Point(119, 70)
        Me.txtLocalPort.Name = "txtLocalPort"
        Me.txtLocalPort.Size = New System.Drawing.Size(58, 20)
        Me.txtLocalPort.TabIndex = 2
        Me.txtLocalPort.Text = "0"
        Me.txtLocalPort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnOpenClose
        '
        Me.btnOpenClose.Location = New System.Drawing.Point(12, 68)
        Me.btnOpenClose.Name = "btnOpenClose"
        Me.btnOpenClose.Size = New System.Drawing.Size(70, 22)
        Me.btnOpenClose.TabIndex = 3
        Me.btnOpenClose.TabStop = False
        Me.btnOpenClose.Text = "Open"
        Me.btnOpenClose.UseVisualStyleBackColor = True
        '
        'txtIP
        '
        Me.txtIP.Location = New System.Drawing.Point(12, 33)
        Me.txtIP.Name = "txtIP"
        Me.txtIP.Size = New System.Drawing.Size(93, 20)
        Me.txtIP.TabIndex = 0
        Me.txtIP.Text = "192.168.4.30"
        Me.txtIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtRemotePort
        '
        Me.txtRemotePort.Location = New System.Drawing.Point(119, 33)
        Me.txtRemotePort.Name = "txtRemotePort"
        Me.txtRemotePort.Size = New System.Drawing.Size(58, 20)
        Me.txtRemotePort.TabIndex = 1
        Me.txtRemotePort.Text = "62000"
        Me.txtRemotePort.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'groupSend
        '
        Me.groupSend.Controls.Add(Me.TextBox16)
        Me.groupSend.Controls.Add(Me.TextBox15)
        Me.groupSend.Controls.Add(Me.TextBox14)
        Me.groupSend.Controls.Add(Me.TextBox13)
        Me.groupSend.Controls.Add(Me.TextBox12)
        Me.groupSend.Controls.Add(Me.TextBox11)
        Me.groupSend.Controls.Add(Me.TextBox10)
        Me.groupSend.Controls.Add(Me.TextBox9)
        Me.groupSend.Controls.Add(Me.TextBox8)
        Me.groupSend.Controls.Add(Me.TextBox7)
        Me.groupSend.Controls.Add(Me.TextBox6)
        Me.groupSend.Controls.Add(Me.TextBox5)
        Me.groupSend.Controls.Add(Me.TextBox4)
        Me.groupSend.Controls.Add(Me.TextBox3)
        Me.groupSend.Controls.Add(Me.TextBox2)
        Me.groupSend.Controls.Add(Me.TextBox1)
        Me.groupSend.Controls.Add(Me.panelSendButtons)
        Me.groupSend.Location = New System.Drawing.Point(12, 125)
        Me.groupSend.Name = "groupSend"
        Me.groupSend.Size = New System.Drawing.Size(348, 463)
        Me.groupSend.TabIndex = 1
        Me.groupSend.TabStop = False
        Me.groupSend.Text = "Commands"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(21, 432)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(263, 20)
        Me.TextBox16.TabIndex = 15
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(21, 405)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(263, 20)
        Me.TextBox15.TabIndex = 14
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(21, 378)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(263, 20)
        Me.TextBox14.TabIndex = 13
        '
        'TextBox13
        '
        Me.TextBox13.Location = New System.Drawing.Point(21, 350)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(263, 20)
        Me.TextBox13.TabIndex = 12
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(21, 323)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(263, 20)
        Me.TextBox12.TabIndex = 11
        '
        'TextBox11
        '
        Me.TextBox11.Location = New System.Drawing.Point(21, 296)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(263, 20)
        Me.TextBox11.TabIndex = 10
        '
        'TextBox10
        '
        Me.TextBox10.Location = New System.Drawing.Point(21, 269)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(263, 20)
        Me.TextBox10.TabIndex = 9
        '
        'TextBox9
        '
        Me.TextBox9.Location = New System.Drawing.Point(21, 242)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(263, 20)
        Me.TextBox9.TabIndex = 8
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(21, 214)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(263, 20)
        Me.TextBox8.TabIndex = 7
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(21, 186)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(263, 20)
        Me.TextBox7.TabIndex = 6
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(21, 159)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(263, 20)
        Me.TextBox6.TabIndex = 5
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(21, 132)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(263, 20)
        Me.TextBox5.TabIndex = 4
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(21, 105)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(263, 20)
        Me.TextBox4.TabIndex = 3
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(21, 78)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(263, 20)
        Me.TextBox3.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(21, 51)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(263, 20)
        Me.TextBox2.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(21, 24)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(263, 20)
        Me.TextBox1.TabIndex = 0
        '
        'panelSendButtons
        '
        Me.panelSendButtons.Controls.Add(Me.Button16)
        Me.panelSendButtons.Controls.Add(Me.Button15)
        Me.panelSendButtons.Controls.Add(Me.Button14)
        Me.panelSendButtons.Controls.Add(Me.Button13)
        Me.panelSendButtons.Controls.Add(Me.Button12)
        Me.panelSendButtons.Controls.Add(Me.Button11)
        Me.panelSendButtons.Controls.Add(Me.Button10)
        Me.panelSendButtons.Controls.Add(Me.Button9)
        Me.panelSendButtons.Controls.Add(Me.Button8)
        Me.panelSendButtons.Controls.Add(Me.Button7)
        Me.panelSendButtons.Controls.Add(Me.Button6)
        Me.panelSendButtons.Controls.Add(Me.Button5)
        Me.panelSendButtons.Controls.Add(Me.Button4)
        Me.panelSendButtons.Controls.Add(Me.Button3)
        Me.panelSendButtons.Controls.Add(Me.Button2)
        Me.panelSendButtons.Controls.Add(Me.Button1)
        Me.panelSendButtons.Location = New System.Drawing.Point(283, 16)
        Me.panelSendButtons.Name = "panelSendButtons"
        Me.panelSendButtons.Size = New System.Drawing.Size(56, 441)
        Me.panelSendButtons.TabIndex = 16
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(1, 415)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(43, 22)
        Me.Button16.TabIndex = 1
        Me.Button16.TabStop = False
        Me.Button16.Text = "Send"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(1, 388)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(43, 22)
        Me.Button15.TabIndex = 1
        Me.Button15.TabStop = False
        Me.Button15.Text = "Send"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(1, 361)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(43, 22)
        Me.Button14.TabIndex = 1
        Me.Button14.TabStop = False
        Me.Button14.Text = "Send"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(1, 333)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(43, 22)
        Me.Button13.TabIndex = 1
        Me.Button13.TabStop = False
        Me.Button13.Text = "Send"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(1, 306)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(43, 22)
        Me.Button12.TabIndex = 1
        Me.Button12.TabStop = False
        Me.Button12.Text = "Send"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(1, 279)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(43, 22)
        Me.Button11.TabIndex = 1
        Me.Button11.TabStop = False
        Me.Button11.Text = "Send"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(1, 252)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(43, 22)
        Me.Button10.TabIndex = 1
        Me.Button10.TabStop = False
        Me.Button10.Text = "Send"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(1, 225)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(43, 22)
        Me.Button9.TabIndex = 1
        Me.Button9.TabStop = False
        Me.Button9.Text = "Send"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(1, 197)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(43, 22)
        Me.Button8.TabIndex = 1
        Me.Button8.TabStop = False
        Me.Button8.Text = "Send"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(1, 169)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(43, 22)
        Me.Button7.TabIndex = 1
        Me.Button7.TabStop = False
        Me.Button7.Text = "Send"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(1, 142)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(43, 22)
        Me.Button6.TabIndex = 1
        Me.Button6.TabStop = False
        Me.Button6.Text = "Send"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(1, 115)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(43, 22)
        Me.Button5.TabIndex = 1
        Me.Button5.TabStop = False
        Me.Button5.Text = "Send"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(1, 88)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(43, 22)
        Me.Button4.TabIndex = 1
        Me.Button4.TabStop = False
        Me.Button4.Text = "Send"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(1, 61)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(43, 22)
        Me.Button3.TabIndex = 1
        Me.Button3.TabStop = False
        Me.Button3.Text = "Send"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(1, 34)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(43, 22)
        Me.Button2.TabIndex = 1
        Me.Button2.TabStop = False
        Me.Button2.Text = "Send"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(1, 7)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(43, 22)
        Me.Button1.TabIndex = 1
        Me.Button1.TabStop = False
        Me.Button1.Text = "Send"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnExportConfig)
        Me.GroupBox1.Controls.Add(Me.btnImportConfig)
        Me.GroupBox1.Location = New System.Drawing.Point(237, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(123, 107)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Configuration"
        '
        'btnExportConfig
        '
        Me.btnExportConfig.Location = New System.Drawing.Point(5, 30)
        Me.btnExportConfig.Name = "btnExportConfig"
        Me.btnExportConfig.Size = New System.Drawing.Size(112, 23)
        Me.btnExportConfig.TabIndex = 0
        Me.btnExportConfig.Text = "Export To File"
        Me.btnExportConfig.UseVisualStyleBackColor = True
        '
        'btnImportConfig
        '
        Me.btnImportConfig.Location = New System.Drawing.Point(5, 60)
        Me.btnImportConfig.Name = "btnImportConfig"
        Me.btnImportConfig.Size = New System.Drawing.Size(112, 23)
        Me.btnImportConfig.TabIndex = 0
        Me.btnImportConfig.Text = "Import From File"
        Me.btnImportConfig.UseVisualStyleBackColor = True
        '
        'groupReceived
        '
        Me.groupReceived.Controls.Add(Me.btnClearReceivedData)
        Me.groupReceived.Controls.Add(Me.textReceived)
        Me.groupReceived.Location = New System.Drawing.Point(379, 12)
        Me.groupReceived.Name = "groupReceived"
        Me.groupReceived.Padding = New System.Windows.Forms.Padding(5, 15, 5, 5)
        Me.groupReceived.Size = New System.Drawing.Size(523, 280)
        Me.groupReceived.TabIndex = 9
        Me.groupReceived.TabStop = False
        Me.groupReceived.Text = "Received Data"
        '
        'textReceived
        '
        Me.textReceived.BackColor = System.Drawing.Color.White
        Me.textReceived.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textReceived.Location = New System.Drawing.Point(5, 28)
        Me.textReceived.MaxLength = 10000
        Me.textReceived.Multiline = True
        Me.textReceived.Name = "textReceived"
        Me.textReceived.ReadOnly = True
        Me.textReceived.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textReceived.Size = New System.Drawing.Size(513, 247)
        Me.textReceived.TabIndex = 1
        '
        'groupSent
        '
        Me.groupSent.Controls.Add(Me.btnClearSentData)
        Me.groupSent.Controls.Add(Me.textSent)
        Me.groupSent.Location = New System.Drawing.Point(379, 308)
        Me.groupSent.Name = "groupSent"
        Me.groupSent.Padding = New System.Windows.Forms.Padding(5, 15, 5, 5)
        Me.groupSent.Size = New System.Drawing.Size(523, 280)
        Me.groupSent.TabIndex = 9
        Me.groupSent.TabStop = False
        Me.groupSent.Text = "Sent Data"
        '
        'textSent
        '
        Me.textSent.BackColor = System.Drawing.Color.White
        Me.textSent.Dock = System.Windows.Forms.DockStyle.Fill
        Me.textSent.Location = New System.Drawing.Point(5, 28)
        Me.textSent.MaxLength = 10000
        Me.textSent.Multiline = True
        Me.textSent.Name = "textSent"
        Me.textSent.ReadOnly = True
        Me.textSent.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.textSent.Size = New System.Drawing.Size(513, 247)
        Me.textSent.TabIndex = 0
        '
        'btnClearSentData
        '
        Me.btnClearSentData.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearSentData.Location = New System.Drawing.Point(449, 8)
        Me.btnClearSentData.Name = "btnClearSentData"
        Me.btnClearSentData.Size = New System.Drawing.Size(69, 20)
        Me.btnClearSentData.TabIndex = 1
        Me.btnClearSentData.Text = "Clear Data"
        Me.btnClearSentData.UseVisualStyleBackColor = True
        '
        'btnClearReceivedData
        '
        Me.btnClearReceivedData.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClearReceivedData.Location = New System.Drawing.Point(449, 8)
        Me.btnClearReceivedData.Name = "btnClearReceivedData"
        Me.btnClearReceivedData.Size = New System.Drawing.Size(69, 20)
        Me.btnClearReceivedData.TabIndex = 1
        Me.btnClearReceivedData.Text = "Clear Data"
        Me.btnClearReceivedData.UseVisualStyleBackColor = True
        '
        'formUdpSckTool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(919, 627)
        Me.Controls.Add(Me.groupSent)
        Me.Controls.Add(Me.groupReceived)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.groupSend)
        Me.Controls.Add(Me.GroupConnect)
        Me.Controls.Add(Me.btnBack)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(935, 666)
        Me.Name = "formUdpSckTool"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "UDP Socket Tool"
        Me.GroupConnect.ResumeLayout(False)
        Me.GroupConnect.PerformLayout()
        Me.groupSend.ResumeLayout(False)
        Me.groupSend.PerformLayout()
        Me.panelSendButtons.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.groupReceived.ResumeLayout(False)
        Me.groupReceived.PerformLayout()
        Me.groupSent.ResumeLayout(False)
        Me.groupSent.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents TimerRefresh As System.Windows.Forms.Timer
    Friend WithEvents GroupConnect As System.Windows.Forms.GroupBox
    Friend WithEvents btnOpenClose As System.Windows.Forms.Button
    Friend WithEvents txtIP As System.Windows.Forms.TextBox
    Friend WithEvents groupSend As System.Windows.Forms.GroupBox
    Friend WithEvents txtLocalPort As System.Windows.Forms.TextBox
    Friend WithEvents txtRemotePort As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents btnExportConfig As System.Windows.Forms.Button
    Friend WithEvents btnImportConfig As System.Windows.Forms.Button
    Friend WithEvents groupReceived As System.Windows.Forms.GroupBox
    Friend WithEvents groupSent As System.Windows.Forms.GroupBox
    Friend WithEvents textSent As System.Windows.Forms.TextBox
    Friend WithEvents textReceived As System.Windows.Forms.TextBox
    Friend WithEvents panelSendButtons As System.Windows.Forms.Panel
    Friend WithEvents btnClearSentData As System.Windows.Forms.Button
    Friend WithEvents btnClearReceivedData As System.Windows.Forms.Button
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formAddAesStream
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formAddAesStream))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.btnAdd = New System.Windows.Forms.Button()
        Me.textIP = New System.Windows.Forms.TextBox()
        Me.textSourceDesc = New System.Windows.Forms.TextBox()
        Me.textSourceName = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LabelStreamID = New System.Windows.Forms.Label()
        Me.numChannel = New System.Windows.Forms.NumericUpDown()
        Me.numStreamId = New System.Windows.Forms.NumericUpDown()
        Me.rbStandardMode = New System.Windows.Forms.RadioButton()
        Me.rbAdvancedMode = New System.Windows.Forms.RadioButton()
        Me.PanelModeSelection = New System.Windows.Forms.Panel()
        Me.PanelStandard = New System.Windows.Forms.Panel()
        Me.LabelStreamIP = New System.Windows.Forms.Label()
        Me.PanelAdvanced = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.numPortNumber = New System.Windows.Forms.NumericUpDown()
        Me.LabelInvalidAddress = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        CType(Me.numChannel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numStreamId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelModeSelection.SuspendLayout()
        Me.PanelStandard.SuspendLayout()
        Me.PanelAdvanced.SuspendLayout()
        CType(Me.numPortNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(302, 147)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 22)
        Me.btnBack.TabIndex = 4
        Me.btnBack.Text = "Cancel"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAdd.ForeColor = System.Drawing.Color.Green
        Me.btnAdd.Location = New System.Drawing.Point(222, 147)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(74, 22)
        Me.btnAdd.TabIndex = 3
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'textIP
        '
        Me.textIP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.textIP.ForeColor = System.Drawing.Color.Black
        Me.textIP.Location = New System.Drawing.Point(77, 20)
        Me.textIP.MaxLength = 15
        Me.textIP.Name = "textIP"
        Me.textIP.Size = New System.Drawing.Size(116, 20)
        Me.textIP.TabIndex = 353
        Me.textIP.TabStop = False
        Me.textIP.Text = "232.1.1.1"
        Me.textIP.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'textSourceDesc
        '
        Me.textSourceDesc.Location = New System.Drawing.Point(91, 105)
        Me.textSourceDesc.Name = "textSourceDesc"
        Me.textSourceDesc.Size = New System.Drawing.Size(285, 20)
        Me.textSourceDesc.TabIndex = 2
        '
        'textSourceName
        '
        Me.textSourceName.Location = New System.Drawing.Point(91, 78)
        Me.textSourceName.Name = "textSourceName"
        Me.textSourceName.Size = New System.Drawing.Size(285, 20)
        Me.textSourceName.TabIndex = 1
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.ForeColor = System.Drawing.Color.Black
        Me.Label10.Location = New System.Drawing.Point(40, 54)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(46, 13)
        Me.Label10.TabIndex = 361
        Me.Label10.Text = "Channel"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(26, 108)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 13)
        Me.Label3.TabIndex = 358
        Me.Label3.Text = "Description"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(51, 81)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 359
        Me.Label4.Text = "Name"
        '
        'LabelStreamID
        '
        Me.LabelStreamID.AutoSize = True
        Me.LabelStreamID.ForeColor = System.Drawing.Color.Black
        Me.LabelStreamID.Location = New System.Drawing.Point(17, 10)
        Me.LabelStreamID.Name = "LabelStreamID"
        Me.LabelStreamID.Size = New System.Drawing.Size(54, 13)
        Me.LabelStreamID.TabIndex = 360
        Me.LabelStreamID.Text = "Stream ID"
        '
        'numChannel
        '
        Me.numChannel.Location = New System.Drawing.Point(91, 52)
        Me.numChannel.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.numChannel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numChannel.Name = "numChannel"
        Me.numChannel.Size = New System.Drawing.Size(57, 20)
        Me.numChannel.TabIndex = 0
        Me.numChannel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numChannel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numStreamId
        '
        Me.numStreamId.Location = New System.Drawing.Point(76, 8)
        Me.numStreamId.Maximum = New Decimal(New Integer() {255, 0, 0, 0})
        Me.numStreamId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numStreamId.Name = "numStreamId"
        Me.numStreamId.Size = New System.Drawing.Size(57, 20)
        Me.numStreamId.TabIndex = 0
        Me.numStreamId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numStreamId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'rbStandardMode
        '
        Me.rbStandardMode.AutoSize = True
        Me.rbStandardMode.Checked = True
        Me.rbStandardMode.Location = New System.Drawing.Point(6, 5)
        Me.rbStandardMode.Name = "rbStandardMode"
        Me.rbStandardMode.Size = New System.Drawing.Size(68, 17)
        Me.rbStandardMode.TabIndex = 0
        Me.rbStandardMode.TabStop = True
        Me.rbStandardMode.Text = "Standard"
        Me.rbStandardMode.UseVisualStyleBackColor = True
        '
        'rbAdvancedMode
        '
        Me.rbAdvancedMode.AutoSize = True
        Me.rbAdvancedMode.Location = New System.Drawing.Point(6, 22)
        Me.rbAdvancedMode.Name = "rbAdvancedMode"
        Me.rbAdvancedMode.Size = New System.Drawing.Size(74, 17)
        Me.rbAdvancedMode.TabIndex = 1
        Me.rbAdvancedMode.Text = "Advanced"
        Me.rbAdvancedMode.UseVisualStyleBackColor = True
        '
        'PanelModeSelection
        '
        Me.PanelModeSelection.Controls.Add(Me.rbStandardMode)
        Me.PanelModeSelection.Controls.Add(Me.rbAdvancedMode)
        Me.PanelModeSelection.Location = New System.Drawing.Point(415, 12)
        Me.PanelModeSelection.Name = "PanelModeSelection"
        Me.PanelModeSelection.Size = New System.Drawing.Size(83, 45)
        Me.PanelModeSelection.TabIndex = 365
        '
        'PanelStandard
        '
        Me.PanelStandard.Controls.Add(Me.LabelStreamID)
        Me.PanelStandard.Controls.Add(Me.numStreamId)
        Me.PanelStandard.Controls.Add(Me.LabelStreamIP)
        Me.PanelStandard.Location = New System.Drawing.Point(16, 18)
        Me.PanelStandard.Name = "PanelStandard"
        Me.PanelStandard.Size = New System.Drawing.Size(393, 31)
        Me.PanelStandard.TabIndex = 366
        '
        'LabelStreamIP
        '
        Me.LabelStreamIP.AutoSize = True
        Me.LabelStreamIP.ForeColor = System.Drawing.Color.Navy
        Me.LabelStreamIP.Location = New System.Drawing.Point(139, 11)
        Me.LabelStreamIP.Name = "LabelStreamIP"
        Me.LabelStreamIP.Size = New System.Drawing.Size(206, 13)
        Me.LabelStreamIP.TabIndex = 352
        Me.LabelStreamIP.Text = "(IP: 239.1.1.100 MAC: 01:00:5E:01:01:64)"
        '
        'PanelAdvanced
        '
        Me.PanelAdvanced.Controls.Add(Me.Label2)
        Me.PanelAdvanced.Controls.Add(Me.numPortNumber)
        Me.PanelAdvanced.Controls.Add(Me.LabelInvalidAddress)
        Me.PanelAdvanced.Controls.Add(Me.Label1)
        Me.PanelAdvanced.Controls.Add(Me.textIP)
        Me.PanelAdvanced.Location = New System.Drawing.Point(16, 5)
        Me.PanelAdvanced.Name = "PanelAdvanced"
        Me.PanelAdvanced.Size = New System.Drawing.Size(360, 44)
        Me.PanelAdvanced.TabIndex = 367
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(221, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(26, 13)
        Me.Label2.TabIndex = 363
        Me.Label2.Text = "Port"
        '
        'numPortNumber
        '
        Me.numPortNumber.Location = New System.Drawing.Point(253, 20)
        Me.numPortNumber.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numPortNumber.Minimum = New Decimal(New Integer() {1024, 0, 0, 0})
        Me.numPortNumber.Name = "numPortNumber"
        Me.numPortNumber.Size = New System.Drawing.Size(57, 20)
        Me.numPortNumber.TabIndex = 362
        Me.numPortNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numPortNumber.Value = New Decimal(New Integer() {5004, 0, 0, 0})
        '
        'LabelInvalidAddress
        '
        Me.LabelInvalidAddress.AutoSize = True
        Me.LabelInvalidAddress.ForeColor = System.Drawing.Color.Red
        Me.LabelInvalidAddress.Location = New System.Drawing.Point(99, 3)
        Me.LabelInvalidAddress.Name = "LabelInvalidAddress"
        Me.LabelInvalidAddress.Size = New System.Drawing.Size(94, 13)
        Me.LabelInvalidAddress.TabIndex = 361
        Me.LabelInvalidAddress.Text = "Invalid IP address!"
        Me.LabelInvalidAddress.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(17, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(53, 13)
        Me.Label1.TabIndex = 360
        Me.Label1.Text = "Stream IP"
        '
        'formAddAesStream
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(504, 184)
        Me.Controls.Add(Me.PanelAdvanced)
        Me.Controls.Add(Me.PanelStandard)
        Me.Controls.Add(Me.PanelModeSelection)
        Me.Controls.Add(Me.textSourceDesc)
        Me.Controls.Add(Me.textSourceName)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.numChannel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.btnBack)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(520, 220)
        Me.Name = "formAddAesStream"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Add New Source"
        Me.TopMost = True
        CType(Me.numChannel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numStreamId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelModeSelection.ResumeLayout(False)
        Me.PanelModeSelection.PerformLayout()
        Me.PanelStandard.ResumeLayout(False)
        Me.PanelStandard.PerformLayout()
        Me.PanelAdvanced.ResumeLayout(False)
        Me.PanelAdvanced.PerformLayout()
        CType(Me.numPortNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents textIP As System.Windows.Forms.TextBox
    Friend WithEvents textSourceDesc As System.Windows.Forms.TextBox
    Friend WithEvents textSourceName As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents LabelStreamID As System.Windows.Forms.Label
    Friend WithEvents numChannel As System.Windows.Forms.NumericUpDown
    Friend WithEvents numStreamId As System.Windows.Forms.NumericUpDown
    Friend WithEvents rbStandardMode As System.Windows.Forms.RadioButton
    Friend WithEvents rbAdvancedMode As System.Windows.Forms.RadioButton
    Friend WithEvents PanelModeSelection As System.Windows.Forms.Panel
    Friend WithEvents PanelStandard As System.Windows.Forms.Panel
    Friend WithEvents LabelStreamIP As System.Windows.Forms.Label
    Friend WithEvents PanelAdvanced As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelInvalidAddress As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents numPortNumber As System.Windows.Forms.NumericUpDown
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formDelays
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
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formDelays))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.numDelay1 = New System.Windows.Forms.NumericUpDown()
        Me.numDelay2 = New System.Windows.Forms.NumericUpDown()
        Me.numDelay3 = New System.Windows.Forms.NumericUpDown()
        Me.numDelay4 = New System.Windows.Forms.NumericUpDown()
        Me.btnConfirmChanges = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.labelErrMs = New System.Windows.Forms.Label()
        Me.LabelMillisecs = New System.Windows.Forms.Label()
        Me.labelErrBlocks = New System.Windows.Forms.Label()
        Me.LabelBlocks = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnEditMode = New System.Windows.Forms.Button()
        Me.btnDiscardChanges = New System.Windows.Forms.Button()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        CType(Me.numDelay1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDelay2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDelay3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDelay4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label9
        '
        Label9.AutoSize = True
        Label9.ForeColor = System.Drawing.Color.DimGray
        Label9.Location = New System.Drawing.Point(67, 168)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(96, 13)
        Label9.TabIndex = 304
        Label9.Text = "Total delay blocks:"
        '
        'Label10
        '
        Label10.AutoSize = True
        Label10.ForeColor = System.Drawing.Color.DimGray
        Label10.Location = New System.Drawing.Point(42, 152)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(121, 13)
        Label10.TabIndex = 304
        Label10.Text = "Total delay milliseconds:"
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(120, 322)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 295
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'numDelay1
        '
        Me.numDelay1.Location = New System.Drawing.Point(133, 38)
        Me.numDelay1.Maximum = New Decimal(New Integer() {144, 0, 0, 0})
        Me.numDelay1.Name = "numDelay1"
        Me.numDelay1.Size = New System.Drawing.Size(68, 20)
        Me.numDelay1.TabIndex = 296
        Me.numDelay1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numDelay2
        '
        Me.numDelay2.Location = New System.Drawing.Point(133, 64)
        Me.numDelay2.Maximum = New Decimal(New Integer() {144, 0, 0, 0})
        Me.numDelay2.Name = "numDelay2"
        Me.numDelay2.Size = New System.Drawing.Size(68, 20)
        Me.numDelay2.TabIndex = 297
        Me.numDelay2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numDelay3
        '
        Me.numDelay3.Location = New System.Drawing.Point(133, 90)
        Me.numDelay3.Maximum = New Decimal(New Integer() {144, 0, 0, 0})
        Me.numDelay3.Name = "numDelay3"
        Me.numDelay3.Size = New System.Drawing.Size(68, 20)
        Me.numDelay3.TabIndex = 298
        Me.numDelay3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'numDelay4
        '
        Me.numDelay4.Location = New System.Drawing.Point(133, 116)
        Me.numDelay4.Maximum = New Decimal(New Integer() {144, 0, 0, 0})
        Me.numDelay4.Name = "numDelay4"
        Me.numDelay4.Size = New System.Drawing.Size(68, 20)
        Me.numDelay4.TabIndex = 299
        Me.numDelay4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnConfirmChanges
        '
        Me.btnConfirmChanges.Enabled = False
        Me.btnConfirmChanges.Location = New System.Drawing.Point(181, 211)
        Me.btnConfirmChanges.Name = "btnConfirmChanges"
        Me.btnConfirmChanges.Size = New System.Drawing.Size(100, 22)
        Me.btnConfirmChanges.TabIndex = 300
        Me.btnConfirmChanges.Text = "Confirm Changes "
        Me.btnConfirmChanges.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(66, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 13)
        Me.Label1.TabIndex = 301
        Me.Label1.Text = "OUTPUT 1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(66, 66)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 13)
        Me.Label2.TabIndex = 301
        Me.Label2.Text = "OUTPUT 2"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(66, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(61, 13)
        Me.Label3.TabIndex = 301
        Me.Label3.Text = "OUTPUT 3"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(66, 118)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 13)
        Me.Label4.TabIndex = 301
        Me.Label4.Text = "OUTPUT 4"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 500
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.labelErrMs)
        Me.GroupBox1.Controls.Add(Me.LabelMillisecs)
        Me.GroupBox1.Controls.Add(Me.labelErrBlocks)
        Me.GroupBox1.Controls.Add(Label10)
        Me.GroupBox1.Controls.Add(Me.LabelBlocks)
        Me.GroupBox1.Controls.Add(Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.Label7)
        Me.GroupBox1.Controls.Add(Me.Label6)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.numDelay1)
        Me.GroupBox1.Controls.Add(Me.btnEditMode)
        Me.GroupBox1.Controls.Add(Me.btnDiscardChanges)
        Me.GroupBox1.Controls.Add(Me.btnConfirmChanges)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.numDelay2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.numDelay3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.numDelay4)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 21)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(290, 263)
        Me.GroupBox1.TabIndex = 303
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Delay (ms)"
        '
        'labelErrMs
        '
        Me.labelErrMs.ForeColor = System.Drawing.Color.OrangeRed
        Me.labelErrMs.Location = New System.Drawing.Point(182, 152)
        Me.labelErrMs.Name = "labelErrMs"
        Me.labelErrMs.Size = New System.Drawing.Size(90, 13)
        Me.labelErrMs.TabIndex = 304
        Me.labelErrMs.Text = "--> Error"
        Me.labelErrMs.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelErrMs.Visible = False
        '
        'LabelMillisecs
        '
        Me.LabelMillisecs.ForeColor = System.Drawing.Color.DimGray
        Me.LabelMillisecs.Location = New System.Drawing.Point(160, 152)
        Me.LabelMillisecs.Name = "LabelMillisecs"
        Me.LabelMillisecs.Size = New System.Drawing.Size(28, 13)
        Me.LabelMillisecs.TabIndex = 304
        Me.LabelMillisecs.Text = "0"
        Me.LabelMillisecs.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labelErrBlocks
        '
        Me.labelErrBlocks.ForeColor = System.Drawing.Color.OrangeRed
        Me.labelErrBlocks.Location = New System.Drawing.Point(182, 168)
        Me.labelErrBlocks.Name = "labelErrBlocks"
        Me.labelErrBlocks.Size = New System.Drawing.Size(90, 13)
        Me.labelErrBlocks.TabIndex = 304
        Me.labelErrBlocks.Text = "--> Error"
        Me.labelErrBlocks.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labelErrBlocks.Visible = False
        '
        'LabelBlocks
        '
        Me.LabelBlocks.ForeColor = System.Drawing.Color.DimGray
        Me.LabelBlocks.Location = New System.Drawing.Point(160, 168)
        Me.LabelBlocks.Name = "LabelBlocks"
        Me.LabelBlocks.Size = New System.Drawing.Size(28, 13)
        Me.LabelBlocks.TabIndex = 304
        Me.LabelBlocks.Text = "0"
        Me.LabelBlocks.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(208, 118)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(20, 13)
        Me.Label8.TabIndex = 302
        Me.Label8.Text = "ms"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(208, 92)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(20, 13)
        Me.Label7.TabIndex = 302
        Me.Label7.Text = "ms"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(208, 66)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(20, 13)
        Me.Label6.TabIndex = 302
        Me.Label6.Text = "ms"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(208, 40)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(20, 13)
        Me.Label5.TabIndex = 302
        Me.Label5.Text = "ms"
        '
        'btnEditMode
        '
        Me.btnEditMode.Location = New System.Drawing.Point(6, 233)
        Me.btnEditMode.Name = "btnEditMode"
        Me.btnEditMode.Size = New System.Drawing.Size(100, 22)
        Me.btnEditMode.TabIndex = 300
        Me.btnEditMode.Text = "Enter Edit Mode"
        Me.btnEditMode.UseVisualStyleBackColor = True
        '
        'btnDiscardChanges
        '
        Me.btnDiscardChanges.Enabled = False
        Me.btnDiscardChanges.Location = New System.Drawing.Point(181, 233)
        Me.btnDiscardChanges.Name = "btnDiscardChanges"
        Me.btnDiscardChanges.Size = New System.Drawing.Size(100, 22)
        Me.btnDiscardChanges.TabIndex = 300
        Me.btnDiscardChanges.Text = "Discard Changes "
        Me.btnDiscardChanges.UseVisualStyleBackColor = True
        '
        'formDelays
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoScroll = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(314, 361)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnBack)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximumSize = New System.Drawing.Size(330, 400)
        Me.MinimumSize = New System.Drawing.Size(330, 400)
        Me.Name = "formDelays"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Out Channel Delay Config"
        CType(Me.numDelay1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDelay2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDelay3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDelay4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents numDelay1 As NumericUpDown
    Friend WithEvents numDelay2 As NumericUpDown
    Friend WithEvents numDelay3 As NumericUpDown
    Friend WithEvents numDelay4 As NumericUpDown
    Friend WithEvents btnConfirmChanges As Button
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnDiscardChanges As Button
    Friend WithEvents btnEditMode As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents LabelMillisecs As Label
    Friend WithEvents LabelBlocks As Label
    Friend WithEvents labelErrMs As Label
    Friend WithEvents labelErrBlocks As Label
End Class

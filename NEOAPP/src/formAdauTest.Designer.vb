<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formAdauTest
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formAdauTest))
        Me.btnBack = New System.Windows.Forms.Button()
        Me.rbDsp1 = New System.Windows.Forms.RadioButton()
        Me.rbDsp2 = New System.Windows.Forms.RadioButton()
        Me.numRegAddr = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.textValue = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnSend = New System.Windows.Forms.Button()
        CType(Me.numRegAddr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(218, 283)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 28
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'rbDsp1
        '
        Me.rbDsp1.AutoSize = True
        Me.rbDsp1.Checked = True
        Me.rbDsp1.Location = New System.Drawing.Point(28, 27)
        Me.rbDsp1.Name = "rbDsp1"
        Me.rbDsp1.Size = New System.Drawing.Size(56, 17)
        Me.rbDsp1.TabIndex = 29
        Me.rbDsp1.TabStop = True
        Me.rbDsp1.Text = "DSP 1"
        Me.rbDsp1.UseVisualStyleBackColor = True
        '
        'rbDsp2
        '
        Me.rbDsp2.AutoSize = True
        Me.rbDsp2.Location = New System.Drawing.Point(28, 50)
        Me.rbDsp2.Name = "rbDsp2"
        Me.rbDsp2.Size = New System.Drawing.Size(56, 17)
        Me.rbDsp2.TabIndex = 30
        Me.rbDsp2.Text = "DSP 2"
        Me.rbDsp2.UseVisualStyleBackColor = True
        '
        'numRegAddr
        '
        Me.numRegAddr.Hexadecimal = True
        Me.numRegAddr.Location = New System.Drawing.Point(28, 104)
        Me.numRegAddr.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.numRegAddr.Name = "numRegAddr"
        Me.numRegAddr.Size = New System.Drawing.Size(77, 20)
        Me.numRegAddr.TabIndex = 31
        Me.numRegAddr.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRegAddr.Value = New Decimal(New Integer() {65535, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(25, 86)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Register Address"
        '
        'textValue
        '
        Me.textValue.Location = New System.Drawing.Point(141, 104)
        Me.textValue.Name = "textValue"
        Me.textValue.Size = New System.Drawing.Size(243, 20)
        Me.textValue.TabIndex = 33
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(138, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 34
        Me.Label2.Text = "Value"
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(28, 153)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(73, 23)
        Me.btnSend.TabIndex = 97
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'formAdauTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(511, 322)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.textValue)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.numRegAddr)
        Me.Controls.Add(Me.rbDsp2)
        Me.Controls.Add(Me.rbDsp1)
        Me.Controls.Add(Me.btnBack)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(527, 361)
        Me.Name = "formAdauTest"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Adau Test"
        CType(Me.numRegAddr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnBack As Button
    Friend WithEvents rbDsp1 As RadioButton
    Friend WithEvents rbDsp2 As RadioButton
    Friend WithEvents numRegAddr As NumericUpDown
    Friend WithEvents Label1 As Label
    Friend WithEvents textValue As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnSend As Button
End Class

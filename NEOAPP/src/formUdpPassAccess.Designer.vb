<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class formUdpPassAccess
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formUdpPassAccess))
        Me.lblMain = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblSuspensivePoints = New System.Windows.Forms.Label()
        Me.picShowPass = New System.Windows.Forms.PictureBox()
        Me.lblPassState = New System.Windows.Forms.Label()
        Me.btnExit = New System.Windows.Forms.Button()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.txtPass = New System.Windows.Forms.TextBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.picShowPass, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMain
        '
        Me.lblMain.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.lblMain.Location = New System.Drawing.Point(28, 6)
        Me.lblMain.Name = "lblMain"
        Me.lblMain.Size = New System.Drawing.Size(262, 32)
        Me.lblMain.TabIndex = 1
        Me.lblMain.Text = "Label1"
        Me.lblMain.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblSuspensivePoints)
        Me.Panel1.Controls.Add(Me.picShowPass)
        Me.Panel1.Controls.Add(Me.lblPassState)
        Me.Panel1.Controls.Add(Me.btnExit)
        Me.Panel1.Controls.Add(Me.btnSend)
        Me.Panel1.Controls.Add(Me.txtPass)
        Me.Panel1.Location = New System.Drawing.Point(12, 43)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(308, 105)
        Me.Panel1.TabIndex = 0
        '
        'lblSuspensivePoints
        '
        Me.lblSuspensivePoints.AutoSize = True
        Me.lblSuspensivePoints.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblSuspensivePoints.Location = New System.Drawing.Point(208, 44)
        Me.lblSuspensivePoints.Name = "lblSuspensivePoints"
        Me.lblSuspensivePoints.Size = New System.Drawing.Size(11, 13)
        Me.lblSuspensivePoints.TabIndex = 32
        Me.lblSuspensivePoints.Text = "."
        Me.lblSuspensivePoints.Visible = False
        '
        'picShowPass
        '
        Me.picShowPass.Image = My.Resources.Resources.eye_invisible
        Me.picShowPass.InitialImage = My.Resources.Resources.eye_invisible
        Me.picShowPass.Location = New System.Drawing.Point(212, 17)
        Me.picShowPass.Name = "picShowPass"
        Me.picShowPass.Size = New System.Drawing.Size(16, 16)
        Me.picShowPass.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picShowPass.TabIndex = 34
        Me.picShowPass.TabStop = False
        '
        'lblPassState
        '
        Me.lblPassState.ForeColor = System.Drawing.Color.Black
        Me.lblPassState.Location = New System.Drawing.Point(103, 41)
        Me.lblPassState.Name = "lblPassState"
        Me.lblPassState.Size = New System.Drawing.Size(115, 19)
        Me.lblPassState.TabIndex = 31
        Me.lblPassState.Text = "Enter password"
        Me.lblPassState.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblPassState.Visible = False
        '
        'btnExit
        '
        Me.btnExit.ForeColor = System.Drawing.Color.Red
        Me.btnExit.Location = New System.Drawing.Point(154, 70)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.Size = New System.Drawing.Size(64, 23)
        Me.btnExit.TabIndex = 3
        Me.btnExit.Text = "EXIT"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(90, 70)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(64, 23)
        Me.btnSend.TabIndex = 2
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'txtPass
        '
        Me.txtPass.Location = New System.Drawing.Point(106, 15)
        Me.txtPass.MaxLength = 12
        Me.txtPass.Name = "txtPass"
        Me.txtPass.ShortcutsEnabled = False
        Me.txtPass.Size = New System.Drawing.Size(100, 20)
        Me.txtPass.TabIndex = 0
        Me.txtPass.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtPass.UseSystemPasswordChar = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'formUdpPassAccess
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(332, 163)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(348, 202)
        Me.Name = "formUdpPassAccess"
        Me.Text = "Password Request"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picShowPass, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblMain As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblPassState As System.Windows.Forms.Label
    Friend WithEvents btnExit As System.Windows.Forms.Button
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents txtPass As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents lblSuspensivePoints As System.Windows.Forms.Label
    Friend WithEvents picShowPass As System.Windows.Forms.PictureBox
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formAuxFrame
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formAuxFrame))
        Me.panelGlobalInfo = New System.Windows.Forms.Panel()
        Me.lblGlobalInfo = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.panelLateral = New System.Windows.Forms.Panel()
        Me.panelTop = New System.Windows.Forms.Panel()
        Me.lblConected = New System.Windows.Forms.Label()
        Me.lblTag = New System.Windows.Forms.Label()
        Me.panelGlobalInfo.SuspendLayout()
        Me.panelTop.SuspendLayout()
        Me.SuspendLayout()
        '
        'panelGlobalInfo
        '
        Me.panelGlobalInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.panelGlobalInfo.Controls.Add(Me.lblGlobalInfo)
        Me.panelGlobalInfo.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.panelGlobalInfo.Location = New System.Drawing.Point(15, 351)
        Me.panelGlobalInfo.Name = "panelGlobalInfo"
        Me.panelGlobalInfo.Size = New System.Drawing.Size(781, 15)
        Me.panelGlobalInfo.TabIndex = 20
        '
        'lblGlobalInfo
        '
        Me.lblGlobalInfo.AutoSize = True
        Me.lblGlobalInfo.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblGlobalInfo.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblGlobalInfo.Location = New System.Drawing.Point(706, 0)
        Me.lblGlobalInfo.Name = "lblGlobalInfo"
        Me.lblGlobalInfo.Padding = New System.Windows.Forms.Padding(0, 0, 10, 0)
        Me.lblGlobalInfo.Size = New System.Drawing.Size(75, 15)
        Me.lblGlobalInfo.TabIndex = 0
        Me.lblGlobalInfo.Text = "Global Info"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'panelLateral
        '
        Me.panelLateral.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer), CType(CType(77, Byte), Integer))
        Me.panelLateral.Dock = System.Windows.Forms.DockStyle.Left
        Me.panelLateral.Location = New System.Drawing.Point(0, 15)
        Me.panelLateral.Name = "panelLateral"
        Me.panelLateral.Size = New System.Drawing.Size(15, 351)
        Me.panelLateral.TabIndex = 22
        '
        'panelTop
        '
        Me.panelTop.BackColor = System.Drawing.Color.Gray
        Me.panelTop.Controls.Add(Me.lblConected)
        Me.panelTop.Controls.Add(Me.lblTag)
        Me.panelTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.panelTop.Location = New System.Drawing.Point(0, 0)
        Me.panelTop.Name = "panelTop"
        Me.panelTop.Size = New System.Drawing.Size(796, 15)
        Me.panelTop.TabIndex = 23
        '
        'lblConected
        '
        Me.lblConected.AutoSize = True
        Me.lblConected.Dock = System.Windows.Forms.DockStyle.Right
        Me.lblConected.ForeColor = System.Drawing.Color.DarkGray
        Me.lblConected.Location = New System.Drawing.Point(714, 0)
        Me.lblConected.Name = "lblConected"
        Me.lblConected.Padding = New System.Windows.Forms.Padding(0, 0, 5, 0)
        Me.lblConected.Size = New System.Drawing.Size(82, 13)
        Me.lblConected.TabIndex = 0
        Me.lblConected.Text = "Connected to: "
        Me.lblConected.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTag
        '
        Me.lblTag.AutoSize = True
        Me.lblTag.ForeColor = System.Drawing.Color.LightGray
        Me.lblTag.Location = New System.Drawing.Point(352, 0)
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(51, 13)
        Me.lblTag.TabIndex = 0
        Me.lblTag.Text = "NEOAPP"
        Me.lblTag.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'formAuxFrame
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(796, 366)
        Me.Controls.Add(Me.panelGlobalInfo)
        Me.Controls.Add(Me.panelLateral)
        Me.Controls.Add(Me.panelTop)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "formAuxFrame"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "formAuxFrame"
        Me.panelGlobalInfo.ResumeLayout(False)
        Me.panelGlobalInfo.PerformLayout()
        Me.panelTop.ResumeLayout(False)
        Me.panelTop.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panelGlobalInfo As Panel
    Friend WithEvents lblGlobalInfo As Label
    Friend WithEvents Timer1 As Timer
    Friend WithEvents panelLateral As Panel
    Friend WithEvents panelTop As Panel
    Friend WithEvents lblTag As Label
    Friend WithEvents lblConected As Label
End Class

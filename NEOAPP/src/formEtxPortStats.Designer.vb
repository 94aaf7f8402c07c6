<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formEtxPortStats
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formEtxPortStats))
        Me.GroupBoxTop = New System.Windows.Forms.GroupBox()
        Me.labelLink = New System.Windows.Forms.Label()
        Me.PanelItemsContainer = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.labelTX = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.labelRX = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.labelTXDrops = New System.Windows.Forms.Label()
        Me.labelRXDrops = New System.Windows.Forms.Label()
        Me.GroupBoxTop.SuspendLayout()
        Me.PanelItemsContainer.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBoxTop
        '
        Me.GroupBoxTop.BackColor = System.Drawing.Color.LightGray
        Me.GroupBoxTop.Controls.Add(Me.labelLink)
        Me.GroupBoxTop.Controls.Add(Me.PanelItemsContainer)
        Me.GroupBoxTop.ForeColor = System.Drawing.Color.Navy
        Me.GroupBoxTop.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxTop.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxTop.MinimumSize = New System.Drawing.Size(701, 80)
        Me.GroupBoxTop.Name = "GroupBoxTop"
        Me.GroupBoxTop.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxTop.Size = New System.Drawing.Size(701, 99)
        Me.GroupBoxTop.TabIndex = 43
        Me.GroupBoxTop.TabStop = False
        Me.GroupBoxTop.Text = "PORT NAME"
        '
        'labelLink
        '
        Me.labelLink.BackColor = System.Drawing.Color.Transparent
        Me.labelLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labelLink.ForeColor = System.Drawing.Color.DarkRed
        Me.labelLink.Location = New System.Drawing.Point(608, -1)
        Me.labelLink.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.labelLink.Name = "labelLink"
        Me.labelLink.Size = New System.Drawing.Size(93, 17)
        Me.labelLink.TabIndex = 44
        Me.labelLink.Text = "NO LINK"
        Me.labelLink.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PanelItemsContainer
        '
        Me.PanelItemsContainer.Controls.Add(Me.labelRXDrops)
        Me.PanelItemsContainer.Controls.Add(Me.labelRX)
        Me.PanelItemsContainer.Controls.Add(Me.labelTXDrops)
        Me.PanelItemsContainer.Controls.Add(Me.labelTX)
        Me.PanelItemsContainer.Controls.Add(Me.Label5)
        Me.PanelItemsContainer.Controls.Add(Me.Label3)
        Me.PanelItemsContainer.Controls.Add(Me.Label4)
        Me.PanelItemsContainer.Controls.Add(Me.Label1)
        Me.PanelItemsContainer.ForeColor = System.Drawing.Color.Black
        Me.PanelItemsContainer.Location = New System.Drawing.Point(16, 17)
        Me.PanelItemsContainer.Margin = New System.Windows.Forms.Padding(4)
        Me.PanelItemsContainer.Name = "PanelItemsContainer"
        Me.PanelItemsContainer.Size = New System.Drawing.Size(668, 53)
        Me.PanelItemsContainer.TabIndex = 43
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(53, 7)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "TX:"
        '
        'labelTX
        '
        Me.labelTX.AutoSize = True
        Me.labelTX.Location = New System.Drawing.Point(87, 7)
        Me.labelTX.Name = "labelTX"
        Me.labelTX.Size = New System.Drawing.Size(14, 16)
        Me.labelTX.TabIndex = 0
        Me.labelTX.Text = "0"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(53, 29)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(28, 16)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "RX:"
        '
        'labelRX
        '
        Me.labelRX.AutoSize = True
        Me.labelRX.Location = New System.Drawing.Point(87, 29)
        Me.labelRX.Name = "labelRX"
        Me.labelRX.Size = New System.Drawing.Size(14, 16)
        Me.labelRX.TabIndex = 0
        Me.labelRX.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(167, 7)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(65, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "TX drops:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(167, 29)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 16)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "RX drops:"
        '
        'labelTXDrops
        '
        Me.labelTXDrops.AutoSize = True
        Me.labelTXDrops.Location = New System.Drawing.Point(231, 7)
        Me.labelTXDrops.Name = "labelTXDrops"
        Me.labelTXDrops.Size = New System.Drawing.Size(14, 16)
        Me.labelTXDrops.TabIndex = 0
        Me.labelTXDrops.Text = "0"
        '
        'labelRXDrops
        '
        Me.labelRXDrops.AutoSize = True
        Me.labelRXDrops.Location = New System.Drawing.Point(231, 29)
        Me.labelRXDrops.Name = "labelRXDrops"
        Me.labelRXDrops.Size = New System.Drawing.Size(14, 16)
        Me.labelRXDrops.TabIndex = 0
        Me.labelRXDrops.Text = "0"
        '
        'formEtxPortStats
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(705, 112)
        Me.Controls.Add(Me.GroupBoxTop)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "formEtxPortStats"
        Me.Text = "formEtxPortStats"
        Me.GroupBoxTop.ResumeLayout(False)
        Me.PanelItemsContainer.ResumeLayout(False)
        Me.PanelItemsContainer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxTop As System.Windows.Forms.GroupBox
    Friend WithEvents PanelItemsContainer As System.Windows.Forms.Panel
    Friend WithEvents labelLink As System.Windows.Forms.Label
    Friend WithEvents labelRXDrops As System.Windows.Forms.Label
    Friend WithEvents labelRX As System.Windows.Forms.Label
    Friend WithEvents labelTXDrops As System.Windows.Forms.Label
    Friend WithEvents labelTX As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
End Class

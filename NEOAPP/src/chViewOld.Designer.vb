<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class chViewOld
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
        Me.gbCh = New System.Windows.Forms.GroupBox()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblStream = New System.Windows.Forms.Label()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.lblAesLink = New System.Windows.Forms.Label()
        Me.lblAesPushFail = New System.Windows.Forms.Label()
        Me.lblAesLate = New System.Windows.Forms.Label()
        Me.lblAesCount = New System.Windows.Forms.Label()
        Me.lblAesSLost = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblAesTLost = New System.Windows.Forms.Label()
        Me.lblAesAdvance = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblSoundActive = New System.Windows.Forms.Label()
        Me.lblSoundSyncFail = New System.Windows.Forms.Label()
        Me.lblSoundLate = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblSoundCount = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblSoundEmpty = New System.Windows.Forms.Label()
        Me.lblSoundSyncCount = New System.Windows.Forms.Label()
        Me.lblSoundOutLate = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.lblSoundAdvance = New System.Windows.Forms.Label()
        Me.lblSoundOutAdvance = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblSoundOverflow = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.gbCh.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbCh
        '
        Me.gbCh.Controls.Add(Me.SplitContainer2)
        Me.gbCh.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCh.Location = New System.Drawing.Point(1, 2)
        Me.gbCh.Name = "gbCh"
        Me.gbCh.Size = New System.Drawing.Size(265, 230)
        Me.gbCh.TabIndex = 4
        Me.gbCh.TabStop = False
        Me.gbCh.Text = "CH1"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(3, 17)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Label9)
        Me.SplitContainer2.Panel1.Controls.Add(Me.lblStream)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.SplitContainer1)
        Me.SplitContainer2.Size = New System.Drawing.Size(259, 210)
        Me.SplitContainer2.SplitterDistance = 34
        Me.SplitContainer2.TabIndex = 0
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(14, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(50, 15)
        Me.Label9.TabIndex = 1
        Me.Label9.Text = "Stream:"
        '
        'lblStream
        '
        Me.lblStream.AutoSize = True
        Me.lblStream.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStream.Location = New System.Drawing.Point(61, 10)
        Me.lblStream.Name = "lblStream"
        Me.lblStream.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblStream.Size = New System.Drawing.Size(14, 15)
        Me.lblStream.TabIndex = 2
        Me.lblStream.Text = "0"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAesLink)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAesPushFail)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAesLate)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAesCount)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAesSLost)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label4)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label5)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAesTLost)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblAesAdvance)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label13)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label6)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label3)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSoundActive)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSoundSyncFail)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSoundLate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label19)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSoundCount)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label7)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSoundEmpty)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSoundSyncCount)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSoundOutLate)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label8)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label17)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSoundAdvance)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSoundOutAdvance)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label12)
        Me.SplitContainer1.Panel2.Controls.Add(Me.lblSoundOverflow)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label14)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label11)
        Me.SplitContainer1.Panel2.Controls.Add(Me.Label10)
        Me.SplitContainer1.Size = New System.Drawing.Size(259, 172)
        Me.SplitContainer1.SplitterDistance = 122
        Me.SplitContainer1.TabIndex = 0
        '
        'lblAesLink
        '
        Me.lblAesLink.AutoSize = True
        Me.lblAesLink.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesLink.Location = New System.Drawing.Point(3, 14)
        Me.lblAesLink.Name = "lblAesLink"
        Me.lblAesLink.Size = New System.Drawing.Size(38, 15)
        Me.lblAesLink.TabIndex = 1
        Me.lblAesLink.Text = "LINK"
        '
        'lblAesPushFail
        '
        Me.lblAesPushFail.AutoSize = True
        Me.lblAesPushFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesPushFail.Location = New System.Drawing.Point(69, 105)
        Me.lblAesPushFail.Name = "lblAesPushFail"
        Me.lblAesPushFail.Size = New System.Drawing.Size(14, 15)
        Me.lblAesPushFail.TabIndex = 2
        Me.lblAesPushFail.Text = "0"
        '
        'lblAesLate
        '
        Me.lblAesLate.AutoSize = True
        Me.lblAesLate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesLate.Location = New System.Drawing.Point(69, 90)
        Me.lblAesLate.Name = "lblAesLate"
        Me.lblAesLate.Size = New System.Drawing.Size(14, 15)
        Me.lblAesLate.TabIndex = 2
        Me.lblAesLate.Text = "0"
        '
        'lblAesCount
        '
        Me.lblAesCount.AutoSize = True
        Me.lblAesCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesCount.Location = New System.Drawing.Point(69, 30)
        Me.lblAesCount.Name = "lblAesCount"
        Me.lblAesCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAesCount.Size = New System.Drawing.Size(14, 15)
        Me.lblAesCount.TabIndex = 2
        Me.lblAesCount.Text = "0"
        '
        'lblAesSLost
        '
        Me.lblAesSLost.AutoSize = True
        Me.lblAesSLost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesSLost.Location = New System.Drawing.Point(69, 45)
        Me.lblAesSLost.Name = "lblAesSLost"
        Me.lblAesSLost.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblAesSLost.Size = New System.Drawing.Size(14, 15)
        Me.lblAesSLost.TabIndex = 2
        Me.lblAesSLost.Text = "0"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 60)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(59, 15)
        Me.Label4.TabIndex = 1
        Me.Label4.Text = "Total lost:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 30)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Count:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(56, 15)
        Me.Label5.TabIndex = 1
        Me.Label5.Text = "Advance:"
        '
        'lblAesTLost
        '
        Me.lblAesTLost.AutoSize = True
        Me.lblAesTLost.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesTLost.Location = New System.Drawing.Point(69, 60)
        Me.lblAesTLost.Name = "lblAesTLost"
        Me.lblAesTLost.Size = New System.Drawing.Size(14, 15)
        Me.lblAesTLost.TabIndex = 2
        Me.lblAesTLost.Text = "0"
        '
        'lblAesAdvance
        '
        Me.lblAesAdvance.AutoSize = True
        Me.lblAesAdvance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAesAdvance.Location = New System.Drawing.Point(69, 75)
        Me.lblAesAdvance.Name = "lblAesAdvance"
        Me.lblAesAdvance.Size = New System.Drawing.Size(14, 15)
        Me.lblAesAdvance.TabIndex = 2
        Me.lblAesAdvance.Text = "0"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(3, 105)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 15)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "PushFails:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 90)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(34, 15)
        Me.Label6.TabIndex = 1
        Me.Label6.Text = "Late:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 45)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 15)
        Me.Label3.TabIndex = 1
        Me.Label3.Text = "SkipLost:"
        '
        'lblSoundActive
        '
        Me.lblSoundActive.AutoSize = True
        Me.lblSoundActive.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundActive.Location = New System.Drawing.Point(3, 14)
        Me.lblSoundActive.Name = "lblSoundActive"
        Me.lblSoundActive.Size = New System.Drawing.Size(53, 15)
        Me.lblSoundActive.TabIndex = 1
        Me.lblSoundActive.Text = "ACTIVE"
        '
        'lblSoundSyncFail
        '
        Me.lblSoundSyncFail.AutoSize = True
        Me.lblSoundSyncFail.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundSyncFail.Location = New System.Drawing.Point(90, 150)
        Me.lblSoundSyncFail.Name = "lblSoundSyncFail"
        Me.lblSoundSyncFail.Size = New System.Drawing.Size(14, 15)
        Me.lblSoundSyncFail.TabIndex = 2
        Me.lblSoundSyncFail.Text = "0"
        '
        'lblSoundLate
        '
        Me.lblSoundLate.AutoSize = True
        Me.lblSoundLate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundLate.Location = New System.Drawing.Point(90, 90)
        Me.lblSoundLate.Name = "lblSoundLate"
        Me.lblSoundLate.Size = New System.Drawing.Size(14, 15)
        Me.lblSoundLate.TabIndex = 2
        Me.lblSoundLate.Text = "0"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(3, 105)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(78, 15)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "Out Advance:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(3, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(44, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Empty:"
        '
        'lblSoundCount
        '
        Me.lblSoundCount.AutoSize = True
        Me.lblSoundCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundCount.Location = New System.Drawing.Point(90, 30)
        Me.lblSoundCount.Name = "lblSoundCount"
        Me.lblSoundCount.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSoundCount.Size = New System.Drawing.Size(14, 15)
        Me.lblSoundCount.TabIndex = 2
        Me.lblSoundCount.Text = "0"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 90)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(34, 15)
        Me.Label7.TabIndex = 1
        Me.Label7.Text = "Late:"
        '
        'lblSoundEmpty
        '
        Me.lblSoundEmpty.AutoSize = True
        Me.lblSoundEmpty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundEmpty.Location = New System.Drawing.Point(90, 45)
        Me.lblSoundEmpty.Name = "lblSoundEmpty"
        Me.lblSoundEmpty.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblSoundEmpty.Size = New System.Drawing.Size(14, 15)
        Me.lblSoundEmpty.TabIndex = 2
        Me.lblSoundEmpty.Text = "0"
        '
        'lblSoundSyncCount
        '
        Me.lblSoundSyncCount.AutoSize = True
        Me.lblSoundSyncCount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundSyncCount.Location = New System.Drawing.Point(90, 135)
        Me.lblSoundSyncCount.Name = "lblSoundSyncCount"
        Me.lblSoundSyncCount.Size = New System.Drawing.Size(14, 15)
        Me.lblSoundSyncCount.TabIndex = 2
        Me.lblSoundSyncCount.Text = "0"
        '
        'lblSoundOutLate
        '
        Me.lblSoundOutLate.AutoSize = True
        Me.lblSoundOutLate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundOutLate.Location = New System.Drawing.Point(90, 120)
        Me.lblSoundOutLate.Name = "lblSoundOutLate"
        Me.lblSoundOutLate.Size = New System.Drawing.Size(14, 15)
        Me.lblSoundOutLate.TabIndex = 2
        Me.lblSoundOutLate.Text = "0"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 135)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(71, 15)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Sync Count:"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(3, 120)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(56, 15)
        Me.Label17.TabIndex = 1
        Me.Label17.Text = "Out Late:"
        '
        'lblSoundAdvance
        '
        Me.lblSoundAdvance.AutoSize = True
        Me.lblSoundAdvance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundAdvance.Location = New System.Drawing.Point(90, 75)
        Me.lblSoundAdvance.Name = "lblSoundAdvance"
        Me.lblSoundAdvance.Size = New System.Drawing.Size(14, 15)
        Me.lblSoundAdvance.TabIndex = 2
        Me.lblSoundAdvance.Text = "0"
        '
        'lblSoundOutAdvance
        '
        Me.lblSoundOutAdvance.AutoSize = True
        Me.lblSoundOutAdvance.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundOutAdvance.Location = New System.Drawing.Point(90, 105)
        Me.lblSoundOutAdvance.Name = "lblSoundOutAdvance"
        Me.lblSoundOutAdvance.Size = New System.Drawing.Size(14, 15)
        Me.lblSoundOutAdvance.TabIndex = 2
        Me.lblSoundOutAdvance.Text = "0"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(3, 60)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(57, 15)
        Me.Label12.TabIndex = 1
        Me.Label12.Text = "Overflow:"
        '
        'lblSoundOverflow
        '
        Me.lblSoundOverflow.AutoSize = True
        Me.lblSoundOverflow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSoundOverflow.Location = New System.Drawing.Point(90, 60)
        Me.lblSoundOverflow.Name = "lblSoundOverflow"
        Me.lblSoundOverflow.Size = New System.Drawing.Size(14, 15)
        Me.lblSoundOverflow.TabIndex = 2
        Me.lblSoundOverflow.Text = "0"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(3, 150)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(65, 15)
        Me.Label14.TabIndex = 1
        Me.Label14.Text = "Sync Fails:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(3, 30)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(42, 15)
        Me.Label11.TabIndex = 1
        Me.Label11.Text = "Count:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(56, 15)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "Advance:"
        '
        'chView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(266, 232)
        Me.Controls.Add(Me.gbCh)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(266, 232)
        Me.Name = "chView"
        Me.Text = "chView"
        Me.gbCh.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel1.PerformLayout()
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbCh As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer2 As System.Windows.Forms.SplitContainer
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblStream As System.Windows.Forms.Label
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents lblAesLink As System.Windows.Forms.Label
    Friend WithEvents lblAesLate As System.Windows.Forms.Label
    Friend WithEvents lblAesCount As System.Windows.Forms.Label
    Friend WithEvents lblAesSLost As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblAesTLost As System.Windows.Forms.Label
    Friend WithEvents lblAesAdvance As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblSoundActive As System.Windows.Forms.Label
    Friend WithEvents lblSoundSyncFail As System.Windows.Forms.Label
    Friend WithEvents lblSoundLate As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblSoundCount As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lblSoundEmpty As System.Windows.Forms.Label
    Friend WithEvents lblSoundSyncCount As System.Windows.Forms.Label
    Friend WithEvents lblSoundOutLate As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblSoundAdvance As System.Windows.Forms.Label
    Friend WithEvents lblSoundOutAdvance As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblSoundOverflow As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lblAesPushFail As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
End Class

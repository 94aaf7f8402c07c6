<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class formCobranetConfig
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
        Dim Label4 As System.Windows.Forms.Label
        Dim Label1 As System.Windows.Forms.Label
        Dim Label2 As System.Windows.Forms.Label
        Dim Label3 As System.Windows.Forms.Label
        Dim Label5 As System.Windows.Forms.Label
        Dim Label6 As System.Windows.Forms.Label
        Dim Label7 As System.Windows.Forms.Label
        Dim Label8 As System.Windows.Forms.Label
        Dim Label9 As System.Windows.Forms.Label
        Dim Label10 As System.Windows.Forms.Label
        Dim Label11 As System.Windows.Forms.Label
        Dim Label12 As System.Windows.Forms.Label
        Dim Label13 As System.Windows.Forms.Label
        Dim Label14 As System.Windows.Forms.Label
        Dim Label15 As System.Windows.Forms.Label
        Dim Label16 As System.Windows.Forms.Label
        Dim Label17 As System.Windows.Forms.Label
        Dim Label20 As System.Windows.Forms.Label
        Dim Label22 As System.Windows.Forms.Label
        Dim Label18 As System.Windows.Forms.Label
        Dim Label19 As System.Windows.Forms.Label
        Dim Label21 As System.Windows.Forms.Label
        Dim Label23 As System.Windows.Forms.Label
        Dim Label24 As System.Windows.Forms.Label
        Dim Label25 As System.Windows.Forms.Label
        Dim Label26 As System.Windows.Forms.Label
        Dim Label27 As System.Windows.Forms.Label
        Dim Label28 As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(formCobranetConfig))
        Me.GroupBoxInputs = New System.Windows.Forms.GroupBox()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.comboSubMapIn8 = New System.Windows.Forms.ComboBox()
        Me.numSlotIn8 = New System.Windows.Forms.DomainUpDown()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.comboSubMapIn7 = New System.Windows.Forms.ComboBox()
        Me.numSlotIn7 = New System.Windows.Forms.DomainUpDown()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.comboSubMapIn6 = New System.Windows.Forms.ComboBox()
        Me.numSlotIn6 = New System.Windows.Forms.DomainUpDown()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.comboSubMapIn5 = New System.Windows.Forms.ComboBox()
        Me.numSlotIn5 = New System.Windows.Forms.DomainUpDown()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.comboSubMapIn4 = New System.Windows.Forms.ComboBox()
        Me.numSlotIn4 = New System.Windows.Forms.DomainUpDown()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.comboSubMapIn3 = New System.Windows.Forms.ComboBox()
        Me.numSlotIn3 = New System.Windows.Forms.DomainUpDown()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.comboSubMapIn2 = New System.Windows.Forms.ComboBox()
        Me.numSlotIn2 = New System.Windows.Forms.DomainUpDown()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.comboSubMapIn1 = New System.Windows.Forms.ComboBox()
        Me.numSlotIn1 = New System.Windows.Forms.DomainUpDown()
        Me.GroupBoxOutputs = New System.Windows.Forms.GroupBox()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.comboSubMapOut8 = New System.Windows.Forms.ComboBox()
        Me.numSlotOut8 = New System.Windows.Forms.DomainUpDown()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.comboSubMapOut7 = New System.Windows.Forms.ComboBox()
        Me.numSlotOut7 = New System.Windows.Forms.DomainUpDown()
        Me.Panel11 = New System.Windows.Forms.Panel()
        Me.comboSubMapOut6 = New System.Windows.Forms.ComboBox()
        Me.numSlotOut6 = New System.Windows.Forms.DomainUpDown()
        Me.Panel12 = New System.Windows.Forms.Panel()
        Me.comboSubMapOut5 = New System.Windows.Forms.ComboBox()
        Me.numSlotOut5 = New System.Windows.Forms.DomainUpDown()
        Me.Panel13 = New System.Windows.Forms.Panel()
        Me.comboSubMapOut4 = New System.Windows.Forms.ComboBox()
        Me.numSlotOut4 = New System.Windows.Forms.DomainUpDown()
        Me.Panel14 = New System.Windows.Forms.Panel()
        Me.comboSubMapOut3 = New System.Windows.Forms.ComboBox()
        Me.numSlotOut3 = New System.Windows.Forms.DomainUpDown()
        Me.Panel15 = New System.Windows.Forms.Panel()
        Me.comboSubMapOut2 = New System.Windows.Forms.ComboBox()
        Me.numSlotOut2 = New System.Windows.Forms.DomainUpDown()
        Me.Panel16 = New System.Windows.Forms.Panel()
        Me.comboSubMapOut1 = New System.Windows.Forms.ComboBox()
        Me.numSlotOut1 = New System.Windows.Forms.DomainUpDown()
        Me.GroupBoxSlots = New System.Windows.Forms.GroupBox()
        Me.slotOut4_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotOut3_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotOut2_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotOut1_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotIn8_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotIn7_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotIn6_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotIn5_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotIn4_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotIn3_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotIn2_bundle = New System.Windows.Forms.NumericUpDown()
        Me.slotIn1_bundle = New System.Windows.Forms.NumericUpDown()
        Me.TimerRefresco = New System.Windows.Forms.Timer(Me.components)
        Me.btnBack = New System.Windows.Forms.Button()
        Me.GroupBoxCM2Supervision = New System.Windows.Forms.GroupBox()
        Me.labelTickCounter = New System.Windows.Forms.Label()
        Me.labelErrorsLink = New System.Windows.Forms.Label()
        Me.labelErrorsHMI = New System.Windows.Forms.Label()
        Me.labelErrorsFatal = New System.Windows.Forms.Label()
        Me.labelErrorsRuntime = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.labelErrorsAudioLink = New System.Windows.Forms.Label()
        Label4 = New System.Windows.Forms.Label()
        Label1 = New System.Windows.Forms.Label()
        Label2 = New System.Windows.Forms.Label()
        Label3 = New System.Windows.Forms.Label()
        Label5 = New System.Windows.Forms.Label()
        Label6 = New System.Windows.Forms.Label()
        Label7 = New System.Windows.Forms.Label()
        Label8 = New System.Windows.Forms.Label()
        Label9 = New System.Windows.Forms.Label()
        Label10 = New System.Windows.Forms.Label()
        Label11 = New System.Windows.Forms.Label()
        Label12 = New System.Windows.Forms.Label()
        Label13 = New System.Windows.Forms.Label()
        Label14 = New System.Windows.Forms.Label()
        Label15 = New System.Windows.Forms.Label()
        Label16 = New System.Windows.Forms.Label()
        Label17 = New System.Windows.Forms.Label()
        Label20 = New System.Windows.Forms.Label()
        Label22 = New System.Windows.Forms.Label()
        Label18 = New System.Windows.Forms.Label()
        Label19 = New System.Windows.Forms.Label()
        Label21 = New System.Windows.Forms.Label()
        Label23 = New System.Windows.Forms.Label()
        Label24 = New System.Windows.Forms.Label()
        Label25 = New System.Windows.Forms.Label()
        Label26 = New System.Windows.Forms.Label()
        Label27 = New System.Windows.Forms.Label()
        Label28 = New System.Windows.Forms.Label()
        Me.GroupBoxInputs.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.GroupBoxOutputs.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel11.SuspendLayout()
        Me.Panel12.SuspendLayout()
        Me.Panel13.SuspendLayout()
        Me.Panel14.SuspendLayout()
        Me.Panel15.SuspendLayout()
        Me.Panel16.SuspendLayout()
        Me.GroupBoxSlots.SuspendLayout()
        CType(Me.slotOut4_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotOut3_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotOut2_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotOut1_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotIn8_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotIn7_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotIn6_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotIn5_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotIn4_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotIn3_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotIn2_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.slotIn1_bundle, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxCM2Supervision.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Label4.BackColor = System.Drawing.Color.SkyBlue
        Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label4.Location = New System.Drawing.Point(0, 0)
        Label4.Name = "Label4"
        Label4.Size = New System.Drawing.Size(318, 42)
        Label4.TabIndex = 4
        Label4.Text = "COBRANET INPUT 1"
        Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Label1.BackColor = System.Drawing.Color.SkyBlue
        Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label1.Dock = System.Windows.Forms.DockStyle.Fill
        Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label1.Location = New System.Drawing.Point(0, 0)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(318, 42)
        Label1.TabIndex = 4
        Label1.Text = "COBRANET INPUT 2"
        Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Label2.BackColor = System.Drawing.Color.SkyBlue
        Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label2.Dock = System.Windows.Forms.DockStyle.Fill
        Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label2.Location = New System.Drawing.Point(0, 0)
        Label2.Name = "Label2"
        Label2.Size = New System.Drawing.Size(318, 42)
        Label2.TabIndex = 4
        Label2.Text = "COBRANET INPUT 3"
        Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Label3.BackColor = System.Drawing.Color.SkyBlue
        Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label3.Dock = System.Windows.Forms.DockStyle.Fill
        Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label3.Location = New System.Drawing.Point(0, 0)
        Label3.Name = "Label3"
        Label3.Size = New System.Drawing.Size(318, 42)
        Label3.TabIndex = 4
        Label3.Text = "COBRANET INPUT 4"
        Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Label5.BackColor = System.Drawing.Color.SkyBlue
        Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label5.Dock = System.Windows.Forms.DockStyle.Fill
        Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label5.Location = New System.Drawing.Point(0, 0)
        Label5.Name = "Label5"
        Label5.Size = New System.Drawing.Size(318, 42)
        Label5.TabIndex = 4
        Label5.Text = "COBRANET INPUT 5"
        Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Label6.BackColor = System.Drawing.Color.SkyBlue
        Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label6.Dock = System.Windows.Forms.DockStyle.Fill
        Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label6.Location = New System.Drawing.Point(0, 0)
        Label6.Name = "Label6"
        Label6.Size = New System.Drawing.Size(318, 42)
        Label6.TabIndex = 4
        Label6.Text = "COBRANET INPUT 6"
        Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label7
        '
        Label7.BackColor = System.Drawing.Color.SkyBlue
        Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label7.Dock = System.Windows.Forms.DockStyle.Fill
        Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label7.Location = New System.Drawing.Point(0, 0)
        Label7.Name = "Label7"
        Label7.Size = New System.Drawing.Size(318, 42)
        Label7.TabIndex = 4
        Label7.Text = "COBRANET INPUT 7"
        Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Label8.BackColor = System.Drawing.Color.SkyBlue
        Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label8.Dock = System.Windows.Forms.DockStyle.Fill
        Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label8.Location = New System.Drawing.Point(0, 0)
        Label8.Name = "Label8"
        Label8.Size = New System.Drawing.Size(318, 42)
        Label8.TabIndex = 4
        Label8.Text = "COBRANET INPUT 8"
        Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Label9.BackColor = System.Drawing.Color.Thistle
        Label9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label9.Dock = System.Windows.Forms.DockStyle.Fill
        Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label9.Location = New System.Drawing.Point(0, 0)
        Label9.Name = "Label9"
        Label9.Size = New System.Drawing.Size(318, 42)
        Label9.TabIndex = 4
        Label9.Text = "COBRANET OUTPUT 8"
        Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Label10.BackColor = System.Drawing.Color.Thistle
        Label10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label10.Dock = System.Windows.Forms.DockStyle.Fill
        Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label10.Location = New System.Drawing.Point(0, 0)
        Label10.Name = "Label10"
        Label10.Size = New System.Drawing.Size(318, 42)
        Label10.TabIndex = 4
        Label10.Text = "COBRANET OUTPUT 7"
        Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Label11.BackColor = System.Drawing.Color.Thistle
        Label11.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label11.Dock = System.Windows.Forms.DockStyle.Fill
        Label11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label11.Location = New System.Drawing.Point(0, 0)
        Label11.Name = "Label11"
        Label11.Size = New System.Drawing.Size(318, 42)
        Label11.TabIndex = 4
        Label11.Text = "COBRANET OUTPUT 6"
        Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Label12.BackColor = System.Drawing.Color.Thistle
        Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label12.Dock = System.Windows.Forms.DockStyle.Fill
        Label12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label12.Location = New System.Drawing.Point(0, 0)
        Label12.Name = "Label12"
        Label12.Size = New System.Drawing.Size(318, 42)
        Label12.TabIndex = 4
        Label12.Text = "COBRANET OUTPUT 5"
        Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Label13.BackColor = System.Drawing.Color.Thistle
        Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label13.Dock = System.Windows.Forms.DockStyle.Fill
        Label13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label13.Location = New System.Drawing.Point(0, 0)
        Label13.Name = "Label13"
        Label13.Size = New System.Drawing.Size(318, 42)
        Label13.TabIndex = 4
        Label13.Text = "COBRANET OUTPUT 4"
        Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Label14.BackColor = System.Drawing.Color.Thistle
        Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label14.Dock = System.Windows.Forms.DockStyle.Fill
        Label14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label14.Location = New System.Drawing.Point(0, 0)
        Label14.Name = "Label14"
        Label14.Size = New System.Drawing.Size(318, 42)
        Label14.TabIndex = 4
        Label14.Text = "COBRANET OUTPUT 3"
        Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Label15.BackColor = System.Drawing.Color.Thistle
        Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label15.Dock = System.Windows.Forms.DockStyle.Fill
        Label15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label15.Location = New System.Drawing.Point(0, 0)
        Label15.Name = "Label15"
        Label15.Size = New System.Drawing.Size(318, 42)
        Label15.TabIndex = 4
        Label15.Text = "COBRANET OUTPUT 2"
        Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Label16.BackColor = System.Drawing.Color.Thistle
        Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Label16.Dock = System.Windows.Forms.DockStyle.Fill
        Label16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label16.Location = New System.Drawing.Point(0, 0)
        Label16.Name = "Label16"
        Label16.Size = New System.Drawing.Size(318, 42)
        Label16.TabIndex = 4
        Label16.Text = "COBRANET OUTPUT 1"
        Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Label17.AutoSize = True
        Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label17.Location = New System.Drawing.Point(34, 21)
        Label17.Name = "Label17"
        Label17.Size = New System.Drawing.Size(58, 13)
        Label17.TabIndex = 0
        Label17.Text = "IN SLOT 1"
        Label17.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label20
        '
        Label20.AutoSize = True
        Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label20.Location = New System.Drawing.Point(120, 21)
        Label20.Name = "Label20"
        Label20.Size = New System.Drawing.Size(58, 13)
        Label20.TabIndex = 3
        Label20.Text = "IN SLOT 2"
        Label20.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label22
        '
        Label22.AutoSize = True
        Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label22.Location = New System.Drawing.Point(206, 21)
        Label22.Name = "Label22"
        Label22.Size = New System.Drawing.Size(58, 13)
        Label22.TabIndex = 6
        Label22.Text = "IN SLOT 3"
        Label22.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label18
        '
        Label18.AutoSize = True
        Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label18.Location = New System.Drawing.Point(292, 21)
        Label18.Name = "Label18"
        Label18.Size = New System.Drawing.Size(58, 13)
        Label18.TabIndex = 9
        Label18.Text = "IN SLOT 4"
        Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label19
        '
        Label19.AutoSize = True
        Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label19.Location = New System.Drawing.Point(378, 21)
        Label19.Name = "Label19"
        Label19.Size = New System.Drawing.Size(58, 13)
        Label19.TabIndex = 11
        Label19.Text = "IN SLOT 5"
        Label19.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label21
        '
        Label21.AutoSize = True
        Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label21.Location = New System.Drawing.Point(464, 21)
        Label21.Name = "Label21"
        Label21.Size = New System.Drawing.Size(58, 13)
        Label21.TabIndex = 13
        Label21.Text = "IN SLOT 6"
        Label21.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label23
        '
        Label23.AutoSize = True
        Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label23.Location = New System.Drawing.Point(636, 21)
        Label23.Name = "Label23"
        Label23.Size = New System.Drawing.Size(58, 13)
        Label23.TabIndex = 17
        Label23.Text = "IN SLOT 8"
        Label23.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label24
        '
        Label24.AutoSize = True
        Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label24.Location = New System.Drawing.Point(550, 21)
        Label24.Name = "Label24"
        Label24.Size = New System.Drawing.Size(58, 13)
        Label24.TabIndex = 15
        Label24.Text = "IN SLOT 7"
        Label24.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label25
        '
        Label25.AutoSize = True
        Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label25.ForeColor = System.Drawing.Color.DarkRed
        Label25.Location = New System.Drawing.Point(292, 64)
        Label25.Name = "Label25"
        Label25.Size = New System.Drawing.Size(70, 13)
        Label25.TabIndex = 25
        Label25.Text = "OUT SLOT 4"
        Label25.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label26
        '
        Label26.AutoSize = True
        Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label26.ForeColor = System.Drawing.Color.DarkRed
        Label26.Location = New System.Drawing.Point(206, 64)
        Label26.Name = "Label26"
        Label26.Size = New System.Drawing.Size(70, 13)
        Label26.TabIndex = 23
        Label26.Text = "OUT SLOT 3"
        Label26.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label27
        '
        Label27.AutoSize = True
        Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label27.ForeColor = System.Drawing.Color.DarkRed
        Label27.Location = New System.Drawing.Point(120, 64)
        Label27.Name = "Label27"
        Label27.Size = New System.Drawing.Size(70, 13)
        Label27.TabIndex = 21
        Label27.Text = "OUT SLOT 2"
        Label27.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label28
        '
        Label28.AutoSize = True
        Label28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label28.ForeColor = System.Drawing.Color.DarkRed
        Label28.Location = New System.Drawing.Point(34, 64)
        Label28.Name = "Label28"
        Label28.Size = New System.Drawing.Size(70, 13)
        Label28.TabIndex = 19
        Label28.Text = "OUT SLOT 1"
        Label28.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'GroupBoxInputs
        '
        Me.GroupBoxInputs.Controls.Add(Me.Panel8)
        Me.GroupBoxInputs.Controls.Add(Me.Panel7)
        Me.GroupBoxInputs.Controls.Add(Me.Panel6)
        Me.GroupBoxInputs.Controls.Add(Me.Panel4)
        Me.GroupBoxInputs.Controls.Add(Me.Panel3)
        Me.GroupBoxInputs.Controls.Add(Me.Panel2)
        Me.GroupBoxInputs.Controls.Add(Me.Panel1)
        Me.GroupBoxInputs.Controls.Add(Me.Panel5)
        Me.GroupBoxInputs.Location = New System.Drawing.Point(23, 12)
        Me.GroupBoxInputs.Name = "GroupBoxInputs"
        Me.GroupBoxInputs.Size = New System.Drawing.Size(366, 436)
        Me.GroupBoxInputs.TabIndex = 3
        Me.GroupBoxInputs.TabStop = False
        Me.GroupBoxInputs.Text = "CobraNet Inputs"
        '
        'Panel8
        '
        Me.Panel8.Controls.Add(Me.comboSubMapIn8)
        Me.Panel8.Controls.Add(Me.numSlotIn8)
        Me.Panel8.Controls.Add(Label8)
        Me.Panel8.Location = New System.Drawing.Point(22, 374)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(318, 42)
        Me.Panel8.TabIndex = 13
        '
        'comboSubMapIn8
        '
        Me.comboSubMapIn8.FormattingEnabled = True
        Me.comboSubMapIn8.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapIn8.Location = New System.Drawing.Point(1, 20)
        Me.comboSubMapIn8.Name = "comboSubMapIn8"
        Me.comboSubMapIn8.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapIn8.TabIndex = 37
        '
        'numSlotIn8
        '
        Me.numSlotIn8.Items.Add("In Slot 8")
        Me.numSlotIn8.Items.Add("In Slot 7")
        Me.numSlotIn8.Items.Add("In Slot 6")
        Me.numSlotIn8.Items.Add("In Slot 5")
        Me.numSlotIn8.Items.Add("In Slot 4")
        Me.numSlotIn8.Items.Add("In Slot 3")
        Me.numSlotIn8.Items.Add("In Slot 2")
        Me.numSlotIn8.Items.Add("In Slot 1")
        Me.numSlotIn8.Items.Add("None")
        Me.numSlotIn8.Location = New System.Drawing.Point(1, 1)
        Me.numSlotIn8.Name = "numSlotIn8"
        Me.numSlotIn8.Size = New System.Drawing.Size(95, 20)
        Me.numSlotIn8.TabIndex = 2
        Me.numSlotIn8.Text = "xxxxxx"
        '
        'Panel7
        '
        Me.Panel7.Controls.Add(Me.comboSubMapIn7)
        Me.Panel7.Controls.Add(Me.numSlotIn7)
        Me.Panel7.Controls.Add(Label7)
        Me.Panel7.Location = New System.Drawing.Point(22, 325)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(318, 42)
        Me.Panel7.TabIndex = 11
        '
        'comboSubMapIn7
        '
        Me.comboSubMapIn7.FormattingEnabled = True
        Me.comboSubMapIn7.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapIn7.Location = New System.Drawing.Point(1, 20)
        Me.comboSubMapIn7.Name = "comboSubMapIn7"
        Me.comboSubMapIn7.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapIn7.TabIndex = 36
        '
        'numSlotIn7
        '
        Me.numSlotIn7.Items.Add("In Slot 8")
        Me.numSlotIn7.Items.Add("In Slot 7")
        Me.numSlotIn7.Items.Add("In Slot 6")
        Me.numSlotIn7.Items.Add("In Slot 5")
        Me.numSlotIn7.Items.Add("In Slot 4")
        Me.numSlotIn7.Items.Add("In Slot 3")
        Me.numSlotIn7.Items.Add("In Slot 2")
        Me.numSlotIn7.Items.Add("In Slot 1")
        Me.numSlotIn7.Items.Add("None")
        Me.numSlotIn7.Location = New System.Drawing.Point(1, 1)
        Me.numSlotIn7.Name = "numSlotIn7"
        Me.numSlotIn7.Size = New System.Drawing.Size(95, 20)
        Me.numSlotIn7.TabIndex = 2
        Me.numSlotIn7.Text = "xxxxxx"
        '
        'Panel6
        '
        Me.Panel6.Controls.Add(Me.comboSubMapIn6)
        Me.Panel6.Controls.Add(Me.numSlotIn6)
        Me.Panel6.Controls.Add(Label6)
        Me.Panel6.Location = New System.Drawing.Point(22, 276)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(318, 42)
        Me.Panel6.TabIndex = 10
        '
        'comboSubMapIn6
        '
        Me.comboSubMapIn6.FormattingEnabled = True
        Me.comboSubMapIn6.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapIn6.Location = New System.Drawing.Point(1, 20)
        Me.comboSubMapIn6.Name = "comboSubMapIn6"
        Me.comboSubMapIn6.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapIn6.TabIndex = 35
        '
        'numSlotIn6
        '
        Me.numSlotIn6.Items.Add("In Slot 8")
        Me.numSlotIn6.Items.Add("In Slot 7")
        Me.numSlotIn6.Items.Add("In Slot 6")
        Me.numSlotIn6.Items.Add("In Slot 5")
        Me.numSlotIn6.Items.Add("In Slot 4")
        Me.numSlotIn6.Items.Add("In Slot 3")
        Me.numSlotIn6.Items.Add("In Slot 2")
        Me.numSlotIn6.Items.Add("In Slot 1")
        Me.numSlotIn6.Items.Add("None")
        Me.numSlotIn6.Location = New System.Drawing.Point(1, 1)
        Me.numSlotIn6.Name = "numSlotIn6"
        Me.numSlotIn6.Size = New System.Drawing.Size(95, 20)
        Me.numSlotIn6.TabIndex = 2
        Me.numSlotIn6.Text = "xxxxxx"
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.comboSubMapIn5)
        Me.Panel4.Controls.Add(Me.numSlotIn5)
        Me.Panel4.Controls.Add(Label5)
        Me.Panel4.Location = New System.Drawing.Point(22, 227)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(318, 42)
        Me.Panel4.TabIndex = 9
        '
        'comboSubMapIn5
        '
        Me.comboSubMapIn5.FormattingEnabled = True
        Me.comboSubMapIn5.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapIn5.Location = New System.Drawing.Point(1, 20)
        Me.comboSubMapIn5.Name = "comboSubMapIn5"
        Me.comboSubMapIn5.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapIn5.TabIndex = 34
        '
        'numSlotIn5
        '
        Me.numSlotIn5.Items.Add("In Slot 8")
        Me.numSlotIn5.Items.Add("In Slot 7")
        Me.numSlotIn5.Items.Add("In Slot 6")
        Me.numSlotIn5.Items.Add("In Slot 5")
        Me.numSlotIn5.Items.Add("In Slot 4")
        Me.numSlotIn5.Items.Add("In Slot 3")
        Me.numSlotIn5.Items.Add("In Slot 2")
        Me.numSlotIn5.Items.Add("In Slot 1")
        Me.numSlotIn5.Items.Add("None")
        Me.numSlotIn5.Location = New System.Drawing.Point(1, 1)
        Me.numSlotIn5.Name = "numSlotIn5"
        Me.numSlotIn5.Size = New System.Drawing.Size(95, 20)
        Me.numSlotIn5.TabIndex = 2
        Me.numSlotIn5.Text = "xxxxxx"
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.comboSubMapIn4)
        Me.Panel3.Controls.Add(Me.numSlotIn4)
        Me.Panel3.Controls.Add(Label3)
        Me.Panel3.Location = New System.Drawing.Point(22, 178)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(318, 42)
        Me.Panel3.TabIndex = 8
        '
        'comboSubMapIn4
        '
        Me.comboSubMapIn4.FormattingEnabled = True
        Me.comboSubMapIn4.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapIn4.Location = New System.Drawing.Point(1, 20)
        Me.comboSubMapIn4.Name = "comboSubMapIn4"
        Me.comboSubMapIn4.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapIn4.TabIndex = 33
        '
        'numSlotIn4
        '
        Me.numSlotIn4.Items.Add("In Slot 8")
        Me.numSlotIn4.Items.Add("In Slot 7")
        Me.numSlotIn4.Items.Add("In Slot 6")
        Me.numSlotIn4.Items.Add("In Slot 5")
        Me.numSlotIn4.Items.Add("In Slot 4")
        Me.numSlotIn4.Items.Add("In Slot 3")
        Me.numSlotIn4.Items.Add("In Slot 2")
        Me.numSlotIn4.Items.Add("In Slot 1")
        Me.numSlotIn4.Items.Add("None")
        Me.numSlotIn4.Location = New System.Drawing.Point(1, 1)
        Me.numSlotIn4.Name = "numSlotIn4"
        Me.numSlotIn4.Size = New System.Drawing.Size(95, 20)
        Me.numSlotIn4.TabIndex = 2
        Me.numSlotIn4.Text = "xxxxxx"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.comboSubMapIn3)
        Me.Panel2.Controls.Add(Me.numSlotIn3)
        Me.Panel2.Controls.Add(Label2)
        Me.Panel2.Location = New System.Drawing.Point(22, 129)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(318, 42)
        Me.Panel2.TabIndex = 7
        '
        'comboSubMapIn3
        '
        Me.comboSubMapIn3.FormattingEnabled = True
        Me.comboSubMapIn3.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapIn3.Location = New System.Drawing.Point(1, 20)
        Me.comboSubMapIn3.Name = "comboSubMapIn3"
        Me.comboSubMapIn3.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapIn3.TabIndex = 32
        '
        'numSlotIn3
        '
        Me.numSlotIn3.Items.Add("In Slot 8")
        Me.numSlotIn3.Items.Add("In Slot 7")
        Me.numSlotIn3.Items.Add("In Slot 6")
        Me.numSlotIn3.Items.Add("In Slot 5")
        Me.numSlotIn3.Items.Add("In Slot 4")
        Me.numSlotIn3.Items.Add("In Slot 3")
        Me.numSlotIn3.Items.Add("In Slot 2")
        Me.numSlotIn3.Items.Add("In Slot 1")
        Me.numSlotIn3.Items.Add("None")
        Me.numSlotIn3.Location = New System.Drawing.Point(1, 1)
        Me.numSlotIn3.Name = "numSlotIn3"
        Me.numSlotIn3.Size = New System.Drawing.Size(95, 20)
        Me.numSlotIn3.TabIndex = 2
        Me.numSlotIn3.Text = "xxxxxx"
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.comboSubMapIn2)
        Me.Panel1.Controls.Add(Me.numSlotIn2)
        Me.Panel1.Controls.Add(Label1)
        Me.Panel1.Location = New System.Drawing.Point(22, 80)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(318, 42)
        Me.Panel1.TabIndex = 6
        '
        'comboSubMapIn2
        '
        Me.comboSubMapIn2.FormattingEnabled = True
        Me.comboSubMapIn2.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapIn2.Location = New System.Drawing.Point(1, 20)
        Me.comboSubMapIn2.Name = "comboSubMapIn2"
        Me.comboSubMapIn2.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapIn2.TabIndex = 31
        '
        'numSlotIn2
        '
        Me.numSlotIn2.Items.Add("In Slot 8")
        Me.numSlotIn2.Items.Add("In Slot 7")
        Me.numSlotIn2.Items.Add("In Slot 6")
        Me.numSlotIn2.Items.Add("In Slot 5")
        Me.numSlotIn2.Items.Add("In Slot 4")
        Me.numSlotIn2.Items.Add("In Slot 3")
        Me.numSlotIn2.Items.Add("In Slot 2")
        Me.numSlotIn2.Items.Add("In Slot 1")
        Me.numSlotIn2.Items.Add("None")
        Me.numSlotIn2.Location = New System.Drawing.Point(1, 1)
        Me.numSlotIn2.Name = "numSlotIn2"
        Me.numSlotIn2.Size = New System.Drawing.Size(95, 20)
        Me.numSlotIn2.TabIndex = 2
        Me.numSlotIn2.Text = "xxxxxx"
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.comboSubMapIn1)
        Me.Panel5.Controls.Add(Me.numSlotIn1)
        Me.Panel5.Controls.Add(Label4)
        Me.Panel5.Location = New System.Drawing.Point(22, 31)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(318, 42)
        Me.Panel5.TabIndex = 5
        '
        'comboSubMapIn1
        '
        Me.comboSubMapIn1.FormattingEnabled = True
        Me.comboSubMapIn1.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapIn1.Location = New System.Drawing.Point(1, 20)
        Me.comboSubMapIn1.Name = "comboSubMapIn1"
        Me.comboSubMapIn1.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapIn1.TabIndex = 30
        '
        'numSlotIn1
        '
        Me.numSlotIn1.Items.Add("In Slot 8")
        Me.numSlotIn1.Items.Add("In Slot 7")
        Me.numSlotIn1.Items.Add("In Slot 6")
        Me.numSlotIn1.Items.Add("In Slot 5")
        Me.numSlotIn1.Items.Add("In Slot 4")
        Me.numSlotIn1.Items.Add("In Slot 3")
        Me.numSlotIn1.Items.Add("In Slot 2")
        Me.numSlotIn1.Items.Add("In Slot 1")
        Me.numSlotIn1.Items.Add("None")
        Me.numSlotIn1.Location = New System.Drawing.Point(1, 1)
        Me.numSlotIn1.Name = "numSlotIn1"
        Me.numSlotIn1.Size = New System.Drawing.Size(95, 20)
        Me.numSlotIn1.TabIndex = 2
        Me.numSlotIn1.Text = "xxxxxx"
        '
        'GroupBoxOutputs
        '
        Me.GroupBoxOutputs.Controls.Add(Me.Panel9)
        Me.GroupBoxOutputs.Controls.Add(Me.Panel10)
        Me.GroupBoxOutputs.Controls.Add(Me.Panel11)
        Me.GroupBoxOutputs.Controls.Add(Me.Panel12)
        Me.GroupBoxOutputs.Controls.Add(Me.Panel13)
        Me.GroupBoxOutputs.Controls.Add(Me.Panel14)
        Me.GroupBoxOutputs.Controls.Add(Me.Panel15)
        Me.GroupBoxOutputs.Controls.Add(Me.Panel16)
        Me.GroupBoxOutputs.Location = New System.Drawing.Point(422, 12)
        Me.GroupBoxOutputs.Name = "GroupBoxOutputs"
        Me.GroupBoxOutputs.Size = New System.Drawing.Size(366, 436)
        Me.GroupBoxOutputs.TabIndex = 14
        Me.GroupBoxOutputs.TabStop = False
        Me.GroupBoxOutputs.Text = "CobraNet Outputs"
        '
        'Panel9
        '
        Me.Panel9.Controls.Add(Me.comboSubMapOut8)
        Me.Panel9.Controls.Add(Me.numSlotOut8)
        Me.Panel9.Controls.Add(Label9)
        Me.Panel9.Location = New System.Drawing.Point(22, 374)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(318, 42)
        Me.Panel9.TabIndex = 13
        '
        'comboSubMapOut8
        '
        Me.comboSubMapOut8.FormattingEnabled = True
        Me.comboSubMapOut8.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapOut8.Location = New System.Drawing.Point(222, 20)
        Me.comboSubMapOut8.Name = "comboSubMapOut8"
        Me.comboSubMapOut8.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapOut8.TabIndex = 38
        '
        'numSlotOut8
        '
        Me.numSlotOut8.Items.Add("Out Slot 4")
        Me.numSlotOut8.Items.Add("Out Slot 3")
        Me.numSlotOut8.Items.Add("Out Slot 2")
        Me.numSlotOut8.Items.Add("Out Slot 1")
        Me.numSlotOut8.Items.Add("None")
        Me.numSlotOut8.Location = New System.Drawing.Point(222, 1)
        Me.numSlotOut8.Name = "numSlotOut8"
        Me.numSlotOut8.Size = New System.Drawing.Size(95, 20)
        Me.numSlotOut8.TabIndex = 2
        Me.numSlotOut8.Text = "xxxxxx"
        '
        'Panel10
        '
        Me.Panel10.Controls.Add(Me.comboSubMapOut7)
        Me.Panel10.Controls.Add(Me.numSlotOut7)
        Me.Panel10.Controls.Add(Label10)
        Me.Panel10.Location = New System.Drawing.Point(22, 325)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(318, 42)
        Me.Panel10.TabIndex = 11
        '
        'comboSubMapOut7
        '
        Me.comboSubMapOut7.FormattingEnabled = True
        Me.comboSubMapOut7.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapOut7.Location = New System.Drawing.Point(222, 20)
        Me.comboSubMapOut7.Name = "comboSubMapOut7"
        Me.comboSubMapOut7.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapOut7.TabIndex = 37
        '
        'numSlotOut7
        '
        Me.numSlotOut7.Items.Add("Out Slot 4")
        Me.numSlotOut7.Items.Add("Out Slot 3")
        Me.numSlotOut7.Items.Add("Out Slot 2")
        Me.numSlotOut7.Items.Add("Out Slot 1")
        Me.numSlotOut7.Items.Add("None")
        Me.numSlotOut7.Location = New System.Drawing.Point(222, 1)
        Me.numSlotOut7.Name = "numSlotOut7"
        Me.numSlotOut7.Size = New System.Drawing.Size(95, 20)
        Me.numSlotOut7.TabIndex = 2
        Me.numSlotOut7.Text = "xxxxxx"
        '
        'Panel11
        '
        Me.Panel11.Controls.Add(Me.comboSubMapOut6)
        Me.Panel11.Controls.Add(Me.numSlotOut6)
        Me.Panel11.Controls.Add(Label11)
        Me.Panel11.Location = New System.Drawing.Point(22, 276)
        Me.Panel11.Name = "Panel11"
        Me.Panel11.Size = New System.Drawing.Size(318, 42)
        Me.Panel11.TabIndex = 10
        '
        'comboSubMapOut6
        '
        Me.comboSubMapOut6.FormattingEnabled = True
        Me.comboSubMapOut6.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapOut6.Location = New System.Drawing.Point(222, 20)
        Me.comboSubMapOut6.Name = "comboSubMapOut6"
        Me.comboSubMapOut6.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapOut6.TabIndex = 36
        '
        'numSlotOut6
        '
        Me.numSlotOut6.Items.Add("Out Slot 4")
        Me.numSlotOut6.Items.Add("Out Slot 3")
        Me.numSlotOut6.Items.Add("Out Slot 2")
        Me.numSlotOut6.Items.Add("Out Slot 1")
        Me.numSlotOut6.Items.Add("None")
        Me.numSlotOut6.Location = New System.Drawing.Point(222, 1)
        Me.numSlotOut6.Name = "numSlotOut6"
        Me.numSlotOut6.Size = New System.Drawing.Size(95, 20)
        Me.numSlotOut6.TabIndex = 2
        Me.numSlotOut6.Text = "xxxxxx"
        '
        'Panel12
        '
        Me.Panel12.Controls.Add(Me.comboSubMapOut5)
        Me.Panel12.Controls.Add(Me.numSlotOut5)
        Me.Panel12.Controls.Add(Label12)
        Me.Panel12.Location = New System.Drawing.Point(22, 227)
        Me.Panel12.Name = "Panel12"
        Me.Panel12.Size = New System.Drawing.Size(318, 42)
        Me.Panel12.TabIndex = 9
        '
        'comboSubMapOut5
        '
        Me.comboSubMapOut5.FormattingEnabled = True
        Me.comboSubMapOut5.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapOut5.Location = New System.Drawing.Point(222, 20)
        Me.comboSubMapOut5.Name = "comboSubMapOut5"
        Me.comboSubMapOut5.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapOut5.TabIndex = 35
        '
        'numSlotOut5
        '
        Me.numSlotOut5.Items.Add("Out Slot 4")
        Me.numSlotOut5.Items.Add("Out Slot 3")
        Me.numSlotOut5.Items.Add("Out Slot 2")
        Me.numSlotOut5.Items.Add("Out Slot 1")
        Me.numSlotOut5.Items.Add("None")
        Me.numSlotOut5.Location = New System.Drawing.Point(222, 1)
        Me.numSlotOut5.Name = "numSlotOut5"
        Me.numSlotOut5.Size = New System.Drawing.Size(95, 20)
        Me.numSlotOut5.TabIndex = 2
        Me.numSlotOut5.Text = "xxxxxx"
        '
        'Panel13
        '
        Me.Panel13.Controls.Add(Me.comboSubMapOut4)
        Me.Panel13.Controls.Add(Me.numSlotOut4)
        Me.Panel13.Controls.Add(Label13)
        Me.Panel13.Location = New System.Drawing.Point(22, 178)
        Me.Panel13.Name = "Panel13"
        Me.Panel13.Size = New System.Drawing.Size(318, 42)
        Me.Panel13.TabIndex = 8
        '
        'comboSubMapOut4
        '
        Me.comboSubMapOut4.FormattingEnabled = True
        Me.comboSubMapOut4.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapOut4.Location = New System.Drawing.Point(222, 20)
        Me.comboSubMapOut4.Name = "comboSubMapOut4"
        Me.comboSubMapOut4.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapOut4.TabIndex = 34
        '
        'numSlotOut4
        '
        Me.numSlotOut4.Items.Add("Out Slot 4")
        Me.numSlotOut4.Items.Add("Out Slot 3")
        Me.numSlotOut4.Items.Add("Out Slot 2")
        Me.numSlotOut4.Items.Add("Out Slot 1")
        Me.numSlotOut4.Items.Add("None")
        Me.numSlotOut4.Location = New System.Drawing.Point(222, 1)
        Me.numSlotOut4.Name = "numSlotOut4"
        Me.numSlotOut4.Size = New System.Drawing.Size(95, 20)
        Me.numSlotOut4.TabIndex = 2
        Me.numSlotOut4.Text = "xxxxxx"
        '
        'Panel14
        '
        Me.Panel14.Controls.Add(Me.comboSubMapOut3)
        Me.Panel14.Controls.Add(Me.numSlotOut3)
        Me.Panel14.Controls.Add(Label14)
        Me.Panel14.Location = New System.Drawing.Point(22, 129)
        Me.Panel14.Name = "Panel14"
        Me.Panel14.Size = New System.Drawing.Size(318, 42)
        Me.Panel14.TabIndex = 7
        '
        'comboSubMapOut3
        '
        Me.comboSubMapOut3.FormattingEnabled = True
        Me.comboSubMapOut3.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapOut3.Location = New System.Drawing.Point(222, 20)
        Me.comboSubMapOut3.Name = "comboSubMapOut3"
        Me.comboSubMapOut3.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapOut3.TabIndex = 33
        '
        'numSlotOut3
        '
        Me.numSlotOut3.Items.Add("Out Slot 4")
        Me.numSlotOut3.Items.Add("Out Slot 3")
        Me.numSlotOut3.Items.Add("Out Slot 2")
        Me.numSlotOut3.Items.Add("Out Slot 1")
        Me.numSlotOut3.Items.Add("None")
        Me.numSlotOut3.Location = New System.Drawing.Point(222, 1)
        Me.numSlotOut3.Name = "numSlotOut3"
        Me.numSlotOut3.Size = New System.Drawing.Size(95, 20)
        Me.numSlotOut3.TabIndex = 2
        Me.numSlotOut3.Text = "xxxxxx"
        '
        'Panel15
        '
        Me.Panel15.Controls.Add(Me.comboSubMapOut2)
        Me.Panel15.Controls.Add(Me.numSlotOut2)
        Me.Panel15.Controls.Add(Label15)
        Me.Panel15.Location = New System.Drawing.Point(22, 80)
        Me.Panel15.Name = "Panel15"
        Me.Panel15.Size = New System.Drawing.Size(318, 42)
        Me.Panel15.TabIndex = 6
        '
        'comboSubMapOut2
        '
        Me.comboSubMapOut2.FormattingEnabled = True
        Me.comboSubMapOut2.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapOut2.Location = New System.Drawing.Point(222, 20)
        Me.comboSubMapOut2.Name = "comboSubMapOut2"
        Me.comboSubMapOut2.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapOut2.TabIndex = 32
        '
        'numSlotOut2
        '
        Me.numSlotOut2.Items.Add("Out Slot 4")
        Me.numSlotOut2.Items.Add("Out Slot 3")
        Me.numSlotOut2.Items.Add("Out Slot 2")
        Me.numSlotOut2.Items.Add("Out Slot 1")
        Me.numSlotOut2.Items.Add("None")
        Me.numSlotOut2.Location = New System.Drawing.Point(222, 1)
        Me.numSlotOut2.Name = "numSlotOut2"
        Me.numSlotOut2.Size = New System.Drawing.Size(95, 20)
        Me.numSlotOut2.TabIndex = 2
        Me.numSlotOut2.Text = "xxxxxx"
        '
        'Panel16
        '
        Me.Panel16.Controls.Add(Me.comboSubMapOut1)
        Me.Panel16.Controls.Add(Me.numSlotOut1)
        Me.Panel16.Controls.Add(Label16)
        Me.Panel16.Location = New System.Drawing.Point(22, 31)
        Me.Panel16.Name = "Panel16"
        Me.Panel16.Size = New System.Drawing.Size(318, 42)
        Me.Panel16.TabIndex = 5
        '
        'comboSubMapOut1
        '
        Me.comboSubMapOut1.FormattingEnabled = True
        Me.comboSubMapOut1.Items.AddRange(New Object() {"<none>", "SubMap 1", "SubMap 2", "SubMap 3", "SubMap 4", "SubMap 5", "SubMap 6", "SubMap 7", "SubMap 8"})
        Me.comboSubMapOut1.Location = New System.Drawing.Point(222, 20)
        Me.comboSubMapOut1.Name = "comboSubMapOut1"
        Me.comboSubMapOut1.Size = New System.Drawing.Size(95, 21)
        Me.comboSubMapOut1.TabIndex = 31
        '
        'numSlotOut1
        '
        Me.numSlotOut1.Items.Add("Out Slot 4")
        Me.numSlotOut1.Items.Add("Out Slot 3")
        Me.numSlotOut1.Items.Add("Out Slot 2")
        Me.numSlotOut1.Items.Add("Out Slot 1")
        Me.numSlotOut1.Items.Add("None")
        Me.numSlotOut1.Location = New System.Drawing.Point(222, 1)
        Me.numSlotOut1.Name = "numSlotOut1"
        Me.numSlotOut1.Size = New System.Drawing.Size(95, 20)
        Me.numSlotOut1.TabIndex = 2
        Me.numSlotOut1.Text = "xxxxxx"
        '
        'GroupBoxSlots
        '
        Me.GroupBoxSlots.Controls.Add(Me.slotOut4_bundle)
        Me.GroupBoxSlots.Controls.Add(Label25)
        Me.GroupBoxSlots.Controls.Add(Me.slotOut3_bundle)
        Me.GroupBoxSlots.Controls.Add(Label26)
        Me.GroupBoxSlots.Controls.Add(Me.slotOut2_bundle)
        Me.GroupBoxSlots.Controls.Add(Label27)
        Me.GroupBoxSlots.Controls.Add(Me.slotOut1_bundle)
        Me.GroupBoxSlots.Controls.Add(Label28)
        Me.GroupBoxSlots.Controls.Add(Me.slotIn8_bundle)
        Me.GroupBoxSlots.Controls.Add(Label23)
        Me.GroupBoxSlots.Controls.Add(Me.slotIn7_bundle)
        Me.GroupBoxSlots.Controls.Add(Label24)
        Me.GroupBoxSlots.Controls.Add(Me.slotIn6_bundle)
        Me.GroupBoxSlots.Controls.Add(Label21)
        Me.GroupBoxSlots.Controls.Add(Me.slotIn5_bundle)
        Me.GroupBoxSlots.Controls.Add(Label19)
        Me.GroupBoxSlots.Controls.Add(Me.slotIn4_bundle)
        Me.GroupBoxSlots.Controls.Add(Label18)
        Me.GroupBoxSlots.Controls.Add(Me.slotIn3_bundle)
        Me.GroupBoxSlots.Controls.Add(Label22)
        Me.GroupBoxSlots.Controls.Add(Me.slotIn2_bundle)
        Me.GroupBoxSlots.Controls.Add(Label20)
        Me.GroupBoxSlots.Controls.Add(Me.slotIn1_bundle)
        Me.GroupBoxSlots.Controls.Add(Label17)
        Me.GroupBoxSlots.Location = New System.Drawing.Point(23, 456)
        Me.GroupBoxSlots.Name = "GroupBoxSlots"
        Me.GroupBoxSlots.Size = New System.Drawing.Size(764, 111)
        Me.GroupBoxSlots.TabIndex = 15
        Me.GroupBoxSlots.TabStop = False
        Me.GroupBoxSlots.Text = "Slot - Bundle Connection"
        '
        'slotOut4_bundle
        '
        Me.slotOut4_bundle.Location = New System.Drawing.Point(291, 78)
        Me.slotOut4_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotOut4_bundle.Name = "slotOut4_bundle"
        Me.slotOut4_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotOut4_bundle.TabIndex = 26
        Me.slotOut4_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotOut3_bundle
        '
        Me.slotOut3_bundle.Location = New System.Drawing.Point(205, 78)
        Me.slotOut3_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotOut3_bundle.Name = "slotOut3_bundle"
        Me.slotOut3_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotOut3_bundle.TabIndex = 24
        Me.slotOut3_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotOut2_bundle
        '
        Me.slotOut2_bundle.Location = New System.Drawing.Point(119, 78)
        Me.slotOut2_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotOut2_bundle.Name = "slotOut2_bundle"
        Me.slotOut2_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotOut2_bundle.TabIndex = 22
        Me.slotOut2_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotOut1_bundle
        '
        Me.slotOut1_bundle.Location = New System.Drawing.Point(33, 78)
        Me.slotOut1_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotOut1_bundle.Name = "slotOut1_bundle"
        Me.slotOut1_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotOut1_bundle.TabIndex = 20
        Me.slotOut1_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotIn8_bundle
        '
        Me.slotIn8_bundle.Location = New System.Drawing.Point(635, 35)
        Me.slotIn8_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotIn8_bundle.Name = "slotIn8_bundle"
        Me.slotIn8_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotIn8_bundle.TabIndex = 18
        Me.slotIn8_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotIn7_bundle
        '
        Me.slotIn7_bundle.Location = New System.Drawing.Point(549, 35)
        Me.slotIn7_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotIn7_bundle.Name = "slotIn7_bundle"
        Me.slotIn7_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotIn7_bundle.TabIndex = 16
        Me.slotIn7_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotIn6_bundle
        '
        Me.slotIn6_bundle.Location = New System.Drawing.Point(463, 35)
        Me.slotIn6_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotIn6_bundle.Name = "slotIn6_bundle"
        Me.slotIn6_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotIn6_bundle.TabIndex = 14
        Me.slotIn6_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotIn5_bundle
        '
        Me.slotIn5_bundle.Location = New System.Drawing.Point(377, 35)
        Me.slotIn5_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotIn5_bundle.Name = "slotIn5_bundle"
        Me.slotIn5_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotIn5_bundle.TabIndex = 12
        Me.slotIn5_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotIn4_bundle
        '
        Me.slotIn4_bundle.Location = New System.Drawing.Point(291, 35)
        Me.slotIn4_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotIn4_bundle.Name = "slotIn4_bundle"
        Me.slotIn4_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotIn4_bundle.TabIndex = 10
        Me.slotIn4_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotIn3_bundle
        '
        Me.slotIn3_bundle.Location = New System.Drawing.Point(205, 35)
        Me.slotIn3_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotIn3_bundle.Name = "slotIn3_bundle"
        Me.slotIn3_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotIn3_bundle.TabIndex = 8
        Me.slotIn3_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotIn2_bundle
        '
        Me.slotIn2_bundle.Location = New System.Drawing.Point(119, 35)
        Me.slotIn2_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotIn2_bundle.Name = "slotIn2_bundle"
        Me.slotIn2_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotIn2_bundle.TabIndex = 5
        Me.slotIn2_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'slotIn1_bundle
        '
        Me.slotIn1_bundle.Location = New System.Drawing.Point(33, 35)
        Me.slotIn1_bundle.Maximum = New Decimal(New Integer() {65535, 0, 0, 0})
        Me.slotIn1_bundle.Name = "slotIn1_bundle"
        Me.slotIn1_bundle.Size = New System.Drawing.Size(70, 20)
        Me.slotIn1_bundle.TabIndex = 2
        Me.slotIn1_bundle.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'TimerRefresco
        '
        Me.TimerRefresco.Interval = 1000
        '
        'btnBack
        '
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.Color.Red
        Me.btnBack.Location = New System.Drawing.Point(713, 613)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(74, 27)
        Me.btnBack.TabIndex = 29
        Me.btnBack.Text = "BACK"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'GroupBoxCM2Supervision
        '
        Me.GroupBoxCM2Supervision.Controls.Add(Me.labelTickCounter)
        Me.GroupBoxCM2Supervision.Controls.Add(Me.labelErrorsLink)
        Me.GroupBoxCM2Supervision.Controls.Add(Me.labelErrorsHMI)
        Me.GroupBoxCM2Supervision.Controls.Add(Me.labelErrorsAudioLink)
        Me.GroupBoxCM2Supervision.Controls.Add(Me.labelErrorsFatal)
        Me.GroupBoxCM2Supervision.Controls.Add(Me.labelErrorsRuntime)
        Me.GroupBoxCM2Supervision.Controls.Add(Me.Label34)
        Me.GroupBoxCM2Supervision.Controls.Add(Me.Label32)
        Me.GroupBoxCM2Supervision.Controls.Add(Me.Label31)
        Me.GroupBoxCM2Supervision.Controls.Add(Me.Label30)
        Me.GroupBoxCM2Supervision.Controls.Add(Me.Label29)
        Me.GroupBoxCM2Supervision.Location = New System.Drawing.Point(23, 573)
        Me.GroupBoxCM2Supervision.Name = "GroupBoxCM2Supervision"
        Me.GroupBoxCM2Supervision.Size = New System.Drawing.Size(646, 85)
        Me.GroupBoxCM2Supervision.TabIndex = 30
        Me.GroupBoxCM2Supervision.TabStop = False
        Me.GroupBoxCM2Supervision.Text = "CM2 Supervision Counters"
        Me.GroupBoxCM2Supervision.Visible = False
        '
        'labelTickCounter
        '
        Me.labelTickCounter.Location = New System.Drawing.Point(540, 57)
        Me.labelTickCounter.Name = "labelTickCounter"
        Me.labelTickCounter.Size = New System.Drawing.Size(100, 23)
        Me.labelTickCounter.TabIndex = 1
        Me.labelTickCounter.Text = "0"
        Me.labelTickCounter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelErrorsLink
        '
        Me.labelErrorsLink.AutoSize = True
        Me.labelErrorsLink.Location = New System.Drawing.Point(294, 47)
        Me.labelErrorsLink.Name = "labelErrorsLink"
        Me.labelErrorsLink.Size = New System.Drawing.Size(13, 13)
        Me.labelErrorsLink.TabIndex = 0
        Me.labelErrorsLink.Text = "0"
        '
        'labelErrorsHMI
        '
        Me.labelErrorsHMI.AutoSize = True
        Me.labelErrorsHMI.Location = New System.Drawing.Point(294, 26)
        Me.labelErrorsHMI.Name = "labelErrorsHMI"
        Me.labelErrorsHMI.Size = New System.Drawing.Size(13, 13)
        Me.labelErrorsHMI.TabIndex = 0
        Me.labelErrorsHMI.Text = "0"
        '
        'labelErrorsFatal
        '
        Me.labelErrorsFatal.AutoSize = True
        Me.labelErrorsFatal.Location = New System.Drawing.Point(124, 47)
        Me.labelErrorsFatal.Name = "labelErrorsFatal"
        Me.labelErrorsFatal.Size = New System.Drawing.Size(13, 13)
        Me.labelErrorsFatal.TabIndex = 0
        Me.labelErrorsFatal.Text = "0"
        '
        'labelErrorsRuntime
        '
        Me.labelErrorsRuntime.AutoSize = True
        Me.labelErrorsRuntime.Location = New System.Drawing.Point(124, 26)
        Me.labelErrorsRuntime.Name = "labelErrorsRuntime"
        Me.labelErrorsRuntime.Size = New System.Drawing.Size(13, 13)
        Me.labelErrorsRuntime.TabIndex = 0
        Me.labelErrorsRuntime.Text = "0"
        '
        'Label34
        '
        Me.Label34.Location = New System.Drawing.Point(200, 47)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(90, 13)
        Me.Label34.TabIndex = 0
        Me.Label34.Text = "Eth link errors:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label32
        '
        Me.Label32.Location = New System.Drawing.Point(190, 26)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 13)
        Me.Label32.TabIndex = 0
        Me.Label32.Text = "Comm HMI errors:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(30, 47)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(90, 13)
        Me.Label30.TabIndex = 0
        Me.Label30.Text = "Fatal errors:"
        Me.Label30.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label29
        '
        Me.Label29.Location = New System.Drawing.Point(30, 26)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(90, 13)
        Me.Label29.TabIndex = 0
        Me.Label29.Text = "Runtime errors:"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label31
        '
        Me.Label31.Location = New System.Drawing.Point(30, 67)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(90, 13)
        Me.Label31.TabIndex = 0
        Me.Label31.Text = "Audio link errors:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'labelErrorsAudioLink
        '
        Me.labelErrorsAudioLink.AutoSize = True
        Me.labelErrorsAudioLink.Location = New System.Drawing.Point(124, 67)
        Me.labelErrorsAudioLink.Name = "labelErrorsAudioLink"
        Me.labelErrorsAudioLink.Size = New System.Drawing.Size(13, 13)
        Me.labelErrorsAudioLink.TabIndex = 0
        Me.labelErrorsAudioLink.Text = "0"
        '
        'formCobranetConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.BackColor = System.Drawing.Color.Silver
        Me.ClientSize = New System.Drawing.Size(813, 670)
        Me.Controls.Add(Me.GroupBoxCM2Supervision)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.GroupBoxSlots)
        Me.Controls.Add(Me.GroupBoxOutputs)
        Me.Controls.Add(Me.GroupBoxInputs)
        Me.ForeColor = System.Drawing.Color.Black
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(829, 709)
        Me.Name = "formCobranetConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cobranet Channels Configuration"
        Me.GroupBoxInputs.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.GroupBoxOutputs.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel11.ResumeLayout(False)
        Me.Panel12.ResumeLayout(False)
        Me.Panel13.ResumeLayout(False)
        Me.Panel14.ResumeLayout(False)
        Me.Panel15.ResumeLayout(False)
        Me.Panel16.ResumeLayout(False)
        Me.GroupBoxSlots.ResumeLayout(False)
        Me.GroupBoxSlots.PerformLayout()
        CType(Me.slotOut4_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotOut3_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotOut2_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotOut1_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotIn8_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotIn7_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotIn6_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotIn5_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotIn4_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotIn3_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotIn2_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.slotIn1_bundle, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxCM2Supervision.ResumeLayout(False)
        Me.GroupBoxCM2Supervision.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxInputs As System.Windows.Forms.GroupBox
    Friend WithEvents Panel8 As System.Windows.Forms.Panel
    Friend WithEvents numSlotIn8 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel7 As System.Windows.Forms.Panel
    Friend WithEvents numSlotIn7 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel6 As System.Windows.Forms.Panel
    Friend WithEvents numSlotIn6 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel4 As System.Windows.Forms.Panel
    Friend WithEvents numSlotIn5 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents numSlotIn4 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents numSlotIn3 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents numSlotIn2 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents numSlotIn1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents GroupBoxOutputs As System.Windows.Forms.GroupBox
    Friend WithEvents Panel9 As System.Windows.Forms.Panel
    Friend WithEvents numSlotOut8 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel10 As System.Windows.Forms.Panel
    Friend WithEvents numSlotOut7 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel11 As System.Windows.Forms.Panel
    Friend WithEvents numSlotOut6 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    Friend WithEvents numSlotOut5 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel13 As System.Windows.Forms.Panel
    Friend WithEvents numSlotOut4 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel14 As System.Windows.Forms.Panel
    Friend WithEvents numSlotOut3 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel15 As System.Windows.Forms.Panel
    Friend WithEvents numSlotOut2 As System.Windows.Forms.DomainUpDown
    Friend WithEvents Panel16 As System.Windows.Forms.Panel
    Friend WithEvents numSlotOut1 As System.Windows.Forms.DomainUpDown
    Friend WithEvents GroupBoxSlots As System.Windows.Forms.GroupBox
    Friend WithEvents slotOut4_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotOut3_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotOut2_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotOut1_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotIn8_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotIn7_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotIn6_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotIn5_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotIn4_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotIn3_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotIn2_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents slotIn1_bundle As System.Windows.Forms.NumericUpDown
    Friend WithEvents TimerRefresco As System.Windows.Forms.Timer
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents comboSubMapIn1 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapIn8 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapIn7 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapIn6 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapIn5 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapIn4 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapIn3 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapIn2 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapOut8 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapOut7 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapOut6 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapOut5 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapOut4 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapOut3 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapOut2 As System.Windows.Forms.ComboBox
    Friend WithEvents comboSubMapOut1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBoxCM2Supervision As GroupBox
    Friend WithEvents labelErrorsRuntime As Label
    Friend WithEvents Label29 As Label
    Friend WithEvents labelErrorsLink As Label
    Friend WithEvents labelErrorsHMI As Label
    Friend WithEvents labelErrorsFatal As Label
    Friend WithEvents Label34 As Label
    Friend WithEvents Label32 As Label
    Friend WithEvents Label30 As Label
    Friend WithEvents labelTickCounter As Label
    Friend WithEvents labelErrorsAudioLink As Label
    Friend WithEvents Label31 As Label
End Class

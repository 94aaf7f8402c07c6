' The supervision screen's view (its designer part was not kept): two tabs of group boxes, the per-channel controls in tables.
Partial Public Class formSupervisionConfig
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private Sub InitializeComponent()
        components = New System.ComponentModel.Container()
        Me.SuspendLayout()

        'Per-channel controls
        checkOut1A = New CheckBox() : checkOut1B = New CheckBox() : checkAmpChOut1 = New CheckBox() : checkProtectEnable1 = New CheckBox()
        checkOut2A = New CheckBox() : checkOut2B = New CheckBox() : checkAmpChOut2 = New CheckBox() : checkProtectEnable2 = New CheckBox()
        checkOut3A = New CheckBox() : checkOut3B = New CheckBox() : checkAmpChOut3 = New CheckBox() : checkProtectEnable3 = New CheckBox()
        checkOut4A = New CheckBox() : checkOut4B = New CheckBox() : checkAmpChOut4 = New CheckBox() : checkProtectEnable4 = New CheckBox()
        checkOut5A = New CheckBox() : checkOut5B = New CheckBox() : checkAmpChOut5 = New CheckBox() : checkProtectEnable5 = New CheckBox()
        checkOut6A = New CheckBox() : checkOut6B = New CheckBox() : checkAmpChOut6 = New CheckBox() : checkProtectEnable6 = New CheckBox()
        checkOut7A = New CheckBox() : checkOut7B = New CheckBox() : checkAmpChOut7 = New CheckBox() : checkProtectEnable7 = New CheckBox()
        checkOut8A = New CheckBox() : checkOut8B = New CheckBox() : checkAmpChOut8 = New CheckBox() : checkProtectEnable8 = New CheckBox()
        labelStatusEOL_A1 = Status() : labelStatusEOL_B1 = Status() : labelInputEOLA1 = Status() : labelInputEOLB1 = Status() : labelTestTone1 = Status() : labelCalibrationState1 = Status()
        labelStatusEOL_A2 = Status() : labelStatusEOL_B2 = Status() : labelInputEOLA2 = Status() : labelInputEOLB2 = Status() : labelTestTone2 = Status() : labelCalibrationState2 = Status()
        labelStatusEOL_A3 = Status() : labelStatusEOL_B3 = Status() : labelInputEOLA3 = Status() : labelInputEOLB3 = Status() : labelTestTone3 = Status() : labelCalibrationState3 = Status()
        labelStatusEOL_A4 = Status() : labelStatusEOL_B4 = Status() : labelInputEOLA4 = Status() : labelInputEOLB4 = Status() : labelTestTone4 = Status() : labelCalibrationState4 = Status()
        labelStatusEOL_A5 = Status() : labelStatusEOL_B5 = Status() : labelInputEOLA5 = Status() : labelInputEOLB5 = Status() : labelTestTone5 = Status() : labelCalibrationState5 = Status()
        labelStatusEOL_A6 = Status() : labelStatusEOL_B6 = Status() : labelInputEOLA6 = Status() : labelInputEOLB6 = Status() : labelTestTone6 = Status() : labelCalibrationState6 = Status()
        labelStatusEOL_A7 = Status() : labelStatusEOL_B7 = Status() : labelInputEOLA7 = Status() : labelInputEOLB7 = Status() : labelTestTone7 = Status() : labelCalibrationState7 = Status()
        labelStatusEOL_A8 = Status() : labelStatusEOL_B8 = Status() : labelInputEOLA8 = Status() : labelInputEOLB8 = Status() : labelTestTone8 = Status() : labelCalibrationState8 = Status()
        numNomImp1 = Num(0, 10000) : numNomImpA1 = Num(0, 10000) : numNomImpB1 = Num(0, 10000)
        numNomImp2 = Num(0, 10000) : numNomImpA2 = Num(0, 10000) : numNomImpB2 = Num(0, 10000)
        numNomImp3 = Num(0, 10000) : numNomImpA3 = Num(0, 10000) : numNomImpB3 = Num(0, 10000)
        numNomImp4 = Num(0, 10000) : numNomImpA4 = Num(0, 10000) : numNomImpB4 = Num(0, 10000)
        numNomImp5 = Num(0, 10000) : numNomImpA5 = Num(0, 10000) : numNomImpB5 = Num(0, 10000)
        numNomImp6 = Num(0, 10000) : numNomImpA6 = Num(0, 10000) : numNomImpB6 = Num(0, 10000)
        numNomImp7 = Num(0, 10000) : numNomImpA7 = Num(0, 10000) : numNomImpB7 = Num(0, 10000)
        numNomImp8 = Num(0, 10000) : numNomImpA8 = Num(0, 10000) : numNomImpB8 = Num(0, 10000)
        btnForceFailure1 = New Button() With {.Text = "Force"} : btnForceFailureDis1 = New Button() With {.Text = "Release"} : btnCalibrateLine1 = New Button() With {.Text = "Calibrate"}
        btnForceFailure2 = New Button() With {.Text = "Force"} : btnForceFailureDis2 = New Button() With {.Text = "Release"} : btnCalibrateLine2 = New Button() With {.Text = "Calibrate"}
        btnForceFailure3 = New Button() With {.Text = "Force"} : btnForceFailureDis3 = New Button() With {.Text = "Release"} : btnCalibrateLine3 = New Button() With {.Text = "Calibrate"}
        btnForceFailure4 = New Button() With {.Text = "Force"} : btnForceFailureDis4 = New Button() With {.Text = "Release"} : btnCalibrateLine4 = New Button() With {.Text = "Calibrate"}
        btnForceFailure5 = New Button() With {.Text = "Force"} : btnForceFailureDis5 = New Button() With {.Text = "Release"} : btnCalibrateLine5 = New Button() With {.Text = "Calibrate"}
        btnForceFailure6 = New Button() With {.Text = "Force"} : btnForceFailureDis6 = New Button() With {.Text = "Release"} : btnCalibrateLine6 = New Button() With {.Text = "Calibrate"}
        btnForceFailure7 = New Button() With {.Text = "Force"} : btnForceFailureDis7 = New Button() With {.Text = "Release"} : btnCalibrateLine7 = New Button() With {.Text = "Calibrate"}
        btnForceFailure8 = New Button() With {.Text = "Force"} : btnForceFailureDis8 = New Button() With {.Text = "Release"} : btnCalibrateLine8 = New Button() With {.Text = "Calibrate"}
        ComboBoxSupMode1 = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        ComboBoxSupMode1.Items.AddRange(New Object() {"disabled", "enabled", "A+B", "CLASS A"})
        ComboBoxSupMode2 = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        ComboBoxSupMode2.Items.AddRange(New Object() {"disabled", "enabled", "A+B", "CLASS A"})
        ComboBoxSupMode3 = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        ComboBoxSupMode3.Items.AddRange(New Object() {"disabled", "enabled", "A+B", "CLASS A"})
        ComboBoxSupMode4 = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        ComboBoxSupMode4.Items.AddRange(New Object() {"disabled", "enabled", "A+B", "CLASS A"})
        ComboBoxSupMode5 = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        ComboBoxSupMode5.Items.AddRange(New Object() {"disabled", "enabled", "A+B", "CLASS A"})
        ComboBoxSupMode6 = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        ComboBoxSupMode6.Items.AddRange(New Object() {"disabled", "enabled", "A+B", "CLASS A"})
        ComboBoxSupMode7 = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        ComboBoxSupMode7.Items.AddRange(New Object() {"disabled", "enabled", "A+B", "CLASS A"})
        ComboBoxSupMode8 = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList}
        ComboBoxSupMode8.Items.AddRange(New Object() {"disabled", "enabled", "A+B", "CLASS A"})
        labelAmpSupCh5 = Caption("5") : labelCIECh5 = Caption("Zone 5") : labelEOLCh5 = Caption("5") : labelForceFail5 = Caption("5") : labeZCh5 = Caption("5")
        labelAmpSupCh6 = Caption("6") : labelCIECh6 = Caption("Zone 6") : labelEOLCh6 = Caption("6") : labelForceFail6 = Caption("6") : labeZCh6 = Caption("6")
        labelAmpSupCh7 = Caption("7") : labelCIECh7 = Caption("Zone 7") : labelEOLCh7 = Caption("7") : labelForceFail7 = Caption("7") : labeZCh7 = Caption("7")
        labelAmpSupCh8 = Caption("8") : labelCIECh8 = Caption("Zone 8") : labelEOLCh8 = Caption("8") : labelForceFail8 = Caption("8") : labeZCh8 = Caption("8")
        chkCIE_EnabledGen = New CheckBox() : chkCIE_FLTGen = New CheckBox() : chkCIE_NcModeGen = New CheckBox()
        chkCIE_EnableZ1 = New CheckBox() : chkCIE_FLTZ1 = New CheckBox() : chkCIE_NcModeZ1 = New CheckBox()
        chkCIE_EnableZ2 = New CheckBox() : chkCIE_FLTZ2 = New CheckBox() : chkCIE_NcModeZ2 = New CheckBox()
        chkCIE_EnableZ3 = New CheckBox() : chkCIE_FLTZ3 = New CheckBox() : chkCIE_NcModeZ3 = New CheckBox()
        chkCIE_EnableZ4 = New CheckBox() : chkCIE_FLTZ4 = New CheckBox() : chkCIE_NcModeZ4 = New CheckBox()
        chkCIE_EnableZ5 = New CheckBox() : chkCIE_FLTZ5 = New CheckBox() : chkCIE_NcModeZ5 = New CheckBox()
        chkCIE_EnableZ6 = New CheckBox() : chkCIE_FLTZ6 = New CheckBox() : chkCIE_NcModeZ6 = New CheckBox()
        chkCIE_EnableZ7 = New CheckBox() : chkCIE_FLTZ7 = New CheckBox() : chkCIE_NcModeZ7 = New CheckBox()
        chkCIE_EnableZ8 = New CheckBox() : chkCIE_FLTZ8 = New CheckBox() : chkCIE_NcModeZ8 = New CheckBox()

        'Settings
        numToneVolume = Num(-80, 0)
        numToneFreq = Num(20, 22000)
        numTestPeriod = Num(1, 3600)
        numFakeActThreshold = Num(0, 255)
        numGainTestTolerance = Num(0, 20)
        numMinSignal = Num(-80, 0)
        numMinAccuracy = Num(0, 100)
        numLoThreshold = Num(0, 150)
        numHiThreshold = Num(0, 150)
        numErrorThreshold = Num(0, 150)
        numVMin = Num(0, 200, 1)
        numVMax = Num(0, 200, 1)
        numIMin = Num(0, 20, 2)
        numIMax = Num(0, 20, 2)
        numZHWMin = Num(0, 10000)
        numZHWMax = Num(0, 10000)
        numZLowerTolerance = Num(0, 100)
        numZUpperTolerance = Num(0, 100)
        num24hModeHour = Num(0, 23)
        num24hModeMinute = Num(0, 59)
        cbStatusOutMode = New ComboBox() With {.DropDownStyle = ComboBoxStyle.DropDownList, .Width = 160}
        cbStatusOutMode.Items.AddRange(New Object() {"Fault", "Disabled", "Fault or disabled"})
        labelStatusOutMode = Caption("Status output signals")
        labelECINCMode = Caption("NC mode")
        chkStatusOutNormClosed = New CheckBox() With {.Text = "Status output normally closed", .AutoSize = True}
        chkEciAutoReset = New CheckBox() With {.Text = "Fire panel auto reset", .AutoSize = True}
        chkRecOutActiveHigh = New CheckBox() With {.Text = "REC output active high", .AutoSize = True}
        chkAvoidVaMsgCut = New CheckBox() With {.Text = "Avoid cutting VA messages", .AutoSize = True}
        btnEnableAllCIEs = New Button() With {.Text = "Enable all fire panel inputs", .AutoSize = True}
        checkPowerMain = New CheckBox() With {.Text = "Mains", .AutoSize = True}
        checkPowerBatt = New CheckBox() With {.Text = "Battery", .AutoSize = True}
        checkPowerCharger = New CheckBox() With {.Text = "Charger", .AutoSize = True}
        chkInternalPowerMonitor = New CheckBox() With {.Text = "Internal AC/DC inputs", .AutoSize = True}
        labelEPS_Main_Error = Status() : labelEPS_Batt_Error = Status() : labelEPS_Chg_Error = Status() : labelEPS_PwrInputs = Status()
        Label67 = Caption("Battery mode") : labelBattMode = Status()
        btnACStart = New Button() With {.Text = "Create AC CSV", .AutoSize = True}
        btnGetCSVFile = New Button() With {.Text = "Get AC CSV file", .AutoSize = True}
        check24hModeEnabled = New CheckBox() With {.Text = "24 h mode", .AutoSize = True}
        check24hModeOnlyLines = New CheckBox() With {.Text = "Only lines", .AutoSize = True}
        check24hModeSetOv24 = New CheckBox() With {.Text = "Activate overrides", .AutoSize = True}
        labelLaunchTimeTag = Caption("Launch time (h, min)")
        btnLaunch24hModeNow = New Button() With {.Text = "Launch now", .AutoSize = True}
        labelLastMeasure = Caption("Last Execution: <not available>")
        label24hBeta = Caption("BETA") : label24hBeta.ForeColor = Color.Red
        Label16 = Caption("Nominal Z (ohm)") : Label32 = Caption("Z A (ohm)") : Label37 = Caption("Z B (ohm)") : Label39 = Caption("Protect") : Label44 = Caption("Calibration")
        Label17 = Caption("Enable") : Label18 = Caption("Fault detect") : Label20 = Caption("Input")
        btnBack1 = BackButton() : btnBack2 = BackButton()
        Timer1 = New Timer(components) With {.Interval = 250, .Enabled = True}

        'Containers
        tabSupervision = New TabControl() With {.Dock = DockStyle.Fill}
        tabSupervision1 = New TabPage("Lines and amplifiers")
        tabSupervision2 = New TabPage("Impedance, fire panel and power")
        TableLayoutPanelEOL = New TableLayoutPanel() : TableLayoutPanel1 = New TableLayoutPanel() : TableLayoutPanel2 = New TableLayoutPanel() : GroupBox9 = New TableLayoutPanel()
        GroupBox1 = New GroupBox() : GroupBox2 = New GroupBox() : GroupBox3 = New GroupBox() : GroupBox4 = New GroupBox() : GroupBox5 = New GroupBox() : GroupBox6 = New GroupBox()
        GroupBox7 = New GroupBox() : GroupBox8 = New GroupBox() : GroupBox10 = New GroupBox() : group24hMode = New GroupBox() : groupForcedFailure = New GroupBox() : groupPowerDebug = New GroupBox()

        Boxed(GroupBox3, "End of line (EOL)", TableLayoutPanelEOL, 8, "Line", "EOL A", "EOL B", "Status A", "Status B", "Input A", "Input B", "Test tone",
              "1", checkOut1A, checkOut1B, labelStatusEOL_A1, labelStatusEOL_B1, labelInputEOLA1, labelInputEOLB1, labelTestTone1,
              "2", checkOut2A, checkOut2B, labelStatusEOL_A2, labelStatusEOL_B2, labelInputEOLA2, labelInputEOLB2, labelTestTone2,
              "3", checkOut3A, checkOut3B, labelStatusEOL_A3, labelStatusEOL_B3, labelInputEOLA3, labelInputEOLB3, labelTestTone3,
              "4", checkOut4A, checkOut4B, labelStatusEOL_A4, labelStatusEOL_B4, labelInputEOLA4, labelInputEOLB4, labelTestTone4,
              labelEOLCh5, checkOut5A, checkOut5B, labelStatusEOL_A5, labelStatusEOL_B5, labelInputEOLA5, labelInputEOLB5, labelTestTone5,
              labelEOLCh6, checkOut6A, checkOut6B, labelStatusEOL_A6, labelStatusEOL_B6, labelInputEOLA6, labelInputEOLB6, labelTestTone6,
              labelEOLCh7, checkOut7A, checkOut7B, labelStatusEOL_A7, labelStatusEOL_B7, labelInputEOLA7, labelInputEOLB7, labelTestTone7,
              labelEOLCh8, checkOut8A, checkOut8B, labelStatusEOL_A8, labelStatusEOL_B8, labelInputEOLA8, labelInputEOLB8, labelTestTone8)
        Boxed(GroupBox2, "Test tone", New TableLayoutPanel(), 2, "Volume (dB)", numToneVolume, "Frequency (Hz)", numToneFreq,
              "Test period (s)", numTestPeriod, "Activity threshold", numFakeActThreshold)
        Boxed(GroupBox5, "Amplifier supervision", TableLayoutPanel2, 2, "Amplifier", "Supervised",
              "1", checkAmpChOut1,
              "2", checkAmpChOut2,
              "3", checkAmpChOut3,
              "4", checkAmpChOut4,
              labelAmpSupCh5, checkAmpChOut5,
              labelAmpSupCh6, checkAmpChOut6,
              labelAmpSupCh7, checkAmpChOut7,
              labelAmpSupCh8, checkAmpChOut8)
        Boxed(GroupBox7, "Amplifier thresholds", New TableLayoutPanel(), 2, "Gain test tolerance (dB)", numGainTestTolerance, "Minimum signal (dB)", numMinSignal,
              "Minimum accuracy (%)", numMinAccuracy, "Temperature low (C)", numLoThreshold, "Temperature high (C)", numHiThreshold,
              "Temperature error (C)", numErrorThreshold)
        Boxed(groupForcedFailure, "Forced failure", New TableLayoutPanel(), 3, "Amplifier", "", "",
              "1", btnForceFailure1, btnForceFailureDis1,
              "2", btnForceFailure2, btnForceFailureDis2,
              "3", btnForceFailure3, btnForceFailureDis3,
              "4", btnForceFailure4, btnForceFailureDis4,
              labelForceFail5, btnForceFailure5, btnForceFailureDis5,
              labelForceFail6, btnForceFailure6, btnForceFailureDis6,
              labelForceFail7, btnForceFailure7, btnForceFailureDis7,
              labelForceFail8, btnForceFailure8, btnForceFailureDis8)
        Boxed(GroupBox6, "Line impedance", GroupBox9, 8, "Line", "Mode", Label16, Label32, Label37, Label39, "", Label44,
              "1", ComboBoxSupMode1, numNomImp1, numNomImpA1, numNomImpB1, checkProtectEnable1, btnCalibrateLine1, labelCalibrationState1,
              "2", ComboBoxSupMode2, numNomImp2, numNomImpA2, numNomImpB2, checkProtectEnable2, btnCalibrateLine2, labelCalibrationState2,
              "3", ComboBoxSupMode3, numNomImp3, numNomImpA3, numNomImpB3, checkProtectEnable3, btnCalibrateLine3, labelCalibrationState3,
              "4", ComboBoxSupMode4, numNomImp4, numNomImpA4, numNomImpB4, checkProtectEnable4, btnCalibrateLine4, labelCalibrationState4,
              labeZCh5, ComboBoxSupMode5, numNomImp5, numNomImpA5, numNomImpB5, checkProtectEnable5, btnCalibrateLine5, labelCalibrationState5,
              labeZCh6, ComboBoxSupMode6, numNomImp6, numNomImpA6, numNomImpB6, checkProtectEnable6, btnCalibrateLine6, labelCalibrationState6,
              labeZCh7, ComboBoxSupMode7, numNomImp7, numNomImpA7, numNomImpB7, checkProtectEnable7, btnCalibrateLine7, labelCalibrationState7,
              labeZCh8, ComboBoxSupMode8, numNomImp8, numNomImpA8, numNomImpB8, checkProtectEnable8, btnCalibrateLine8, labelCalibrationState8)
        Boxed(GroupBox8, "Impedance measure", New TableLayoutPanel(), 2, "Voltage min (V)", numVMin, "Voltage max (V)", numVMax, "Current min (A)", numIMin,
              "Current max (A)", numIMax, "Hardware min (ohm)", numZHWMin, "Hardware max (ohm)", numZHWMax, "Lower tolerance (%)", numZLowerTolerance,
              "Upper tolerance (%)", numZUpperTolerance)
        Boxed(GroupBox1, "Fire panel (CIE)", TableLayoutPanel1, 4, Label20, Label17, Label18, labelECINCMode,
              "General", chkCIE_EnabledGen, chkCIE_FLTGen, chkCIE_NcModeGen,
              "Zone 1", chkCIE_EnableZ1, chkCIE_FLTZ1, chkCIE_NcModeZ1,
              "Zone 2", chkCIE_EnableZ2, chkCIE_FLTZ2, chkCIE_NcModeZ2,
              "Zone 3", chkCIE_EnableZ3, chkCIE_FLTZ3, chkCIE_NcModeZ3,
              "Zone 4", chkCIE_EnableZ4, chkCIE_FLTZ4, chkCIE_NcModeZ4,
              labelCIECh5, chkCIE_EnableZ5, chkCIE_FLTZ5, chkCIE_NcModeZ5,
              labelCIECh6, chkCIE_EnableZ6, chkCIE_FLTZ6, chkCIE_NcModeZ6,
              labelCIECh7, chkCIE_EnableZ7, chkCIE_FLTZ7, chkCIE_NcModeZ7,
              labelCIECh8, chkCIE_EnableZ8, chkCIE_FLTZ8, chkCIE_NcModeZ8)
        Boxed(GroupBox10, "Fire panel options", New TableLayoutPanel(), 2, labelStatusOutMode, cbStatusOutMode, chkStatusOutNormClosed, chkEciAutoReset,
              chkRecOutActiveHigh, chkAvoidVaMsgCut, btnEnableAllCIEs)
        Boxed(GroupBox4, "Power supervision", New TableLayoutPanel(), 2, checkPowerMain, labelEPS_Main_Error, checkPowerBatt, labelEPS_Batt_Error,
              checkPowerCharger, labelEPS_Chg_Error, chkInternalPowerMonitor, labelEPS_PwrInputs, Label67, labelBattMode)
        Boxed(groupPowerDebug, "Power debug", New TableLayoutPanel(), 2, btnACStart, btnGetCSVFile)
        Boxed(group24hMode, "24 h mode", New TableLayoutPanel(), 3, check24hModeEnabled, check24hModeOnlyLines, check24hModeSetOv24,
              labelLaunchTimeTag, num24hModeHour, num24hModeMinute, btnLaunch24hModeNow, label24hBeta, "", labelLastMeasure)

        Page(tabSupervision1, GroupBox3, GroupBox2, GroupBox5, GroupBox7, groupForcedFailure, btnBack1)
        Page(tabSupervision2, GroupBox6, GroupBox8, GroupBox1, GroupBox10, GroupBox4, group24hMode, groupPowerDebug, btnBack2)
        tabSupervision.TabPages.AddRange(New TabPage() {tabSupervision1, tabSupervision2})

        Me.AutoScaleDimensions = New SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = AutoScaleMode.Font
        Me.BackColor = Color.Silver
        Me.ClientSize = New Size(1180, 720)
        Me.Controls.Add(tabSupervision)
        Me.KeyPreview = True
        Me.Name = "formSupervisionConfig"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.Text = "Supervision"
        Me.ResumeLayout(False)
    End Sub

    Private Shared Function Num(ByVal min As Decimal, ByVal max As Decimal, Optional ByVal decimals As Integer = 0) As NumericUpDown
        Return New NumericUpDown() With {.Minimum = min, .Maximum = max, .DecimalPlaces = decimals, .Increment = CDec(10 ^ -decimals), .Width = 70, .TextAlign = HorizontalAlignment.Center}
    End Function

    Private Shared Function Caption(ByVal text As String) As Label
        Return New Label() With {.Text = text, .AutoSize = True, .Anchor = AnchorStyles.Left}
    End Function

    Private Shared Function Status() As Label
        Return New Label() With {.Text = "-", .Size = New Size(90, 17), .TextAlign = ContentAlignment.MiddleLeft, .Anchor = AnchorStyles.Left}
    End Function

    Private Shared Function BackButton() As Button
        Return New Button() With {.Text = "BACK", .ForeColor = Color.Red, .Font = New Font("Microsoft Sans Serif", 8.25!, FontStyle.Bold), .Size = New Size(74, 27)}
    End Function

    ''' <summary>A group box holding a table of the items, row by row; a String item is a caption.</summary>
    Private Shared Sub Boxed(ByVal box As GroupBox, ByVal text As String, ByVal table As TableLayoutPanel, ByVal columns As Integer, ByVal ParamArray items() As Object)
        table.ColumnCount = columns
        table.RowCount = (items.Length + columns - 1) \ columns
        For i As Integer = 1 To columns
            table.ColumnStyles.Add(New ColumnStyle(SizeType.AutoSize))
        Next
        For i As Integer = 1 To table.RowCount
            table.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        Next
        For i As Integer = 0 To items.Length - 1
            Dim c As Control = If(TypeOf items(i) Is String, Caption(CStr(items(i))), CType(items(i), Control))
            If TypeOf c Is CheckBox AndAlso c.Text = String.Empty Then c.Size = New Size(18, 18)
            c.Margin = New Padding(2)
            table.Controls.Add(c, i Mod columns, i \ columns)
        Next
        table.Location = New Point(4, 16)
        table.Size = table.GetPreferredSize(Size.Empty)
        box.Text = text
        box.Size = table.Size + New Size(8, 20)
        box.Controls.Add(table)
    End Sub

    ''' <summary>A tab page showing the controls one after the other, wrapping, scrolling when they do not fit.</summary>
    Private Shared Sub Page(ByVal tab As TabPage, ByVal ParamArray controls() As Control)
        Dim flow As New FlowLayoutPanel() With {.Dock = DockStyle.Fill, .AutoScroll = True}
        flow.Controls.AddRange(controls)
        tab.Controls.Add(flow)
    End Sub
End Class

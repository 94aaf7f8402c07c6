Partial Class formSupervisionConfig
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnBack1 As Button
    Friend WithEvents checkOut1A As CheckBox
    Friend WithEvents checkOut3A As CheckBox
    Friend WithEvents checkOut5A As CheckBox
    Friend WithEvents checkOut7A As CheckBox
    Friend WithEvents Timer1 As Timer
    Friend WithEvents checkOut8A As CheckBox
    Friend WithEvents checkOut6A As CheckBox
    Friend WithEvents checkOut4A As CheckBox
    Friend WithEvents checkOut2A As CheckBox
    Friend WithEvents numTestPeriod As NumericUpDown
    Friend WithEvents numToneVolume As NumericUpDown
    Friend WithEvents numToneFreq As NumericUpDown
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents TableLayoutPanelEOL As TableLayoutPanel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents chkCIE_FLTZ8 As CheckBox
    Friend WithEvents chkCIE_EnableZ7 As CheckBox
    Friend WithEvents chkCIE_EnableZ1 As CheckBox
    Friend WithEvents chkCIE_EnableZ3 As CheckBox
    Friend WithEvents chkCIE_EnableZ5 As CheckBox
    Friend WithEvents chkCIE_FLTZ1 As CheckBox
    Friend WithEvents chkCIE_EnableZ2 As CheckBox
    Friend WithEvents chkCIE_FLTZ2 As CheckBox
    Friend WithEvents chkCIE_FLTZ3 As CheckBox
    Friend WithEvents chkCIE_EnableZ4 As CheckBox
    Friend WithEvents chkCIE_FLTZ4 As CheckBox
    Friend WithEvents chkCIE_FLTZ5 As CheckBox
    Friend WithEvents chkCIE_EnableZ6 As CheckBox
    Friend WithEvents chkCIE_FLTZ6 As CheckBox
    Friend WithEvents chkCIE_FLTZ7 As CheckBox
    Friend WithEvents chkCIE_EnableZ8 As CheckBox
    Friend WithEvents chkCIE_EnabledGen As CheckBox
    Friend WithEvents chkCIE_FLTGen As CheckBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents btnGetCSVFile As Button
    Friend WithEvents btnACStart As Button
    Friend WithEvents checkAmpChOut7 As CheckBox
    Friend WithEvents checkAmpChOut1 As CheckBox
    Friend WithEvents checkAmpChOut3 As CheckBox
    Friend WithEvents checkAmpChOut5 As CheckBox
End Class

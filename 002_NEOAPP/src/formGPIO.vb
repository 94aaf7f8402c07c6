<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class formGPIO
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

#Region "Variables locales"
    'HMI variables
    Private neo As MELDAREL.Device.NEO240EN

    ''' <summary>
    ''' Point is a structure, so this reads (0, 0) until it is assigned, never Nothing.
    ''' </summary>
    Private parentLoc As Point
    ''' <summary>
    ''' Both flags start as False, and so does every other Boolean field here, including the mode
    ''' flags below.
    ''' </summary>
    Private Iniciado As Boolean
    Private Automatico As Boolean

    'CONJUNTOS
    Private labelsDir As ArrayList
    ''' <summary>
    ''' These ArrayList fields, like labelsDir above, are Nothing until an instance is created, so
    ''' touching one earlier throws NullReferenceException. Their items are held as Object, so
    ''' reading one back needs a cast, and a wrong element type fails only at run time.
    ''' </summary>
    Private labelsVal As ArrayList
    Private labelsRead As ArrayList
    Private labelsOverride As ArrayList
    Private textoIn As String
    Private textoOut As String
    Private textoHigh As String
    Private textoLow As String
    ''' <summary>
    ''' Color is a structure that defaults to Color.Empty until assigned. Giving Color.Empty to a
    ''' control's ForeColor or BackColor makes it take its parent's colour, so a state would not
    ''' show a colour of its own.
    ''' </summary>
    Private textoInColor As Color
    Private textoOutColor As Color
    Private textoHighColor As Color
    Private textoLowColor As Color
    ''' <summary>
    ''' This starts at 0 until assigned, so a countdown test that runs first sees it as already
    ''' expired.
    ''' </summary>
    Private updatePanelCountDown As Integer

    'Overrides
    Private ovZones As ArrayList

    'CIE signals
    Private labelsCieZxStatus As ArrayList
    Private labelsCieZxValues As ArrayList

    'EOL Lines
    Private labelsEOL_A As ArrayList
    Private labelsEOL_B As ArrayList

    'ISL Lines
    Private checksISLLineA As ArrayList
    Private checksISLLineB As ArrayList
    Private checksISLSpare As ArrayList

    'ISL Manual Control
    Private labelsISLManual As ArrayList
    Private labelsISLCh As ArrayList


    Private checksMasterIsl As ArrayList

    'Prueba
    Private override_test_values As Byte

    'Modo Externo con cuatro canales
    Private formModeMaster As Boolean
    Private formModeExt4Ch As Boolean
    Private embedded_mode As Boolean
#End Region

End Class

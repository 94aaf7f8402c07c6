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

    ''' <summary>
    ''' loc is only stored here. When embedded is True, the back button is hidden.
    ''' </summary>
    Public Sub New(ByRef neoRef As MELDAREL.Device.NEO240EN,
                   ByVal loc As Point,
                   Optional embedded As Boolean = False,
                   Optional accessLevel As Byte = 3)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        Me.Icon = Drawing.Icon.FromHandle(My.Resources.LOGO_MELDAREL64X.GetHicon).Clone
        BrandTextHelper.BrandTextControl(Me)
        neo = neoRef
        parentLoc = loc
        embedded_mode = embedded
        btnBack.Visible = Not embedded

        'textos de los labels para las direcciones y valores como se configuraron.
        textoIn = "IN"
        textoOut = "OUT"
        textoHigh = "HIGH"
        textoLow = "LOW"
        textoInColor = Color.Blue
        textoOutColor = Color.Black
        textoHighColor = Color.Red
        textoLowColor = Color.Blue

        ' Item n of each list is pin, channel or line n + 1.
        labelsDir = New ArrayList(New Label() {labelDir1, labelDir2, labelDir3, labelDir4, labelDir5, labelDir6, labelDir7, labelDir8, labelDir9, labelDir10, labelDir11, labelDir12, labelDir13, labelDir14, labelDir15, labelDir16})
        labelsVal = New ArrayList(New Label() {labelVal1, labelVal2, labelVal3, labelVal4, labelVal5, labelVal6, labelVal7, labelVal8, labelVal9, labelVal10, labelVal11, labelVal12, labelVal13, labelVal14, labelVal15, labelVal16})
        labelsRead = New ArrayList(New Label() {labelRead1, labelRead2, labelRead3, labelRead4, labelRead5, labelRead6, labelRead7, labelRead8, labelRead9, labelRead10, labelRead11, labelRead12, labelRead13, labelRead14, labelRead15, labelRead16})
        labelsOverride = New ArrayList(New Label() {labelOverride1, labelOverride2, labelOverride3, labelOverride4, labelOverride5, labelOverride6, labelOverride7, labelOverride8})
        ovZones = New ArrayList(New NumericUpDown() {numOv1Zone, numOv2Zone, numOv3Zone, numOv4Zone, numOv5Zone, numOv6Zone, numOv7Zone, numOv8Zone})
        labelsCieZxStatus = New ArrayList(New Label() {cieStatus_Z1, cieStatus_Z2, cieStatus_Z3, cieStatus_Z4, cieStatus_Z5, cieStatus_Z6, cieStatus_Z7, cieStatus_Z8})
        labelsCieZxValues = New ArrayList(New Label() {cieValue_Z1, cieValue_Z2, cieValue_Z3, cieValue_Z4, cieValue_Z5, cieValue_Z6, cieValue_Z7, cieValue_Z8})
        labelsEOL_A = New ArrayList(New Label() {LabelEOL1A, LabelEOL2A, LabelEOL3A, LabelEOL4A, LabelEOL5A, LabelEOL6A, LabelEOL7A, LabelEOL8A})
        labelsEOL_B = New ArrayList(New Label() {LabelEOL1B, LabelEOL2B, LabelEOL3B, labelEOL4B, LabelEOL5B, LabelEOL6B, LabelEOL7B, LabelEOL8B})
        checksISLLineA = New ArrayList(New CheckBox() {chkLine1A, chkLine2A, chkLine3A, chkLine4A, chkLine5A, chkLine6A, chkLine7A, chkLine8A})
        checksISLLineB = New ArrayList(New CheckBox() {chkLine1B, chkLine2B, chkLine3B, chkLine4B, chkLine5B, chkLine6B, chkLine7B, chkLine8B})
        checksISLSpare = New ArrayList(New CheckBox() {chkSpare1, chkSpare2, chkSpare3, chkSpare4, chkSpare5, chkSpare6, chkSpare7, chkSpare8})
        labelsISLManual = New ArrayList(New Label() {labelISLManualCH1, labelISLManualCH2, labelISLManualCH3, labelISLManualCH4, labelISLManualCH5, labelISLManualCH6, labelISLManualCH7, labelISLManualCH8})
        labelsISLCh = New ArrayList(New Label() {labelISLCh1, labelISLCh2, labelISLCh3, labelISLCh4, labelISLCh5, labelISLCh6, labelISLCh7, labelISLCh8})
        ' Row 0 is spare, 1 is line A and 2 is line B, as TimerRefresco_Tick counts them.
        checksMasterIsl = New ArrayList(New CheckBox() {chkAllSpare, chkAllA, chkAllB})

        ' Zones go up to 1024; the designer's default Maximum is 100.
        For Each num As NumericUpDown In ovZones
            num.Maximum = 1024
        Next

        ' The designer lays the screen out for a master with eight channels; SetFormMode moves it
        ' when the device is another kind.
        formModeMaster = True
        formModeExt4Ch = False

        Iniciado = True
    End Sub

    ''' <summary>
    ''' Stops TimerRefresco with the form.
    ''' </summary>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then components.Dispose()
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub


End Class

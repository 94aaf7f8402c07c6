' Provides a debug panel for a connected device: three buttons send small debug commands, a
' checkbox switches remote maintenance, and a button exports the device's log entries to a text
' file. The side buttons each open one tool form inside the right panel of SplitContainer1. At
' most one such form is hosted at a time. The side-button click handler, LoadNewSecondaryForm,
' CloseSecondaryForm and RefreshSideButtons share embeddedForm and lastPressedButton to swap the
' tool and highlight the active button. Closing this form also closes and disposes the hosted
' tool.
Imports System.Drawing
Imports System.Windows.Forms
Imports MELDAREL.Device

Public Class formDebugTools
    ''' <summary>
    ''' Device object supplied by the caller and never created here; it provides connection state,
    ''' configuration, working path and the commands sent.
    ''' </summary>
    Dim WithEvents neo As NEO240EN

    Dim parentLoc As New Point(0, 0)
    ''' <summary>
    ''' Set only at the end of the constructor, so SizeChanged events raised while
    ''' InitializeComponent builds the form can be told apart.
    ''' </summary>
    Dim Iniciado As Boolean = False
    Dim Automatico As Boolean = False
    Dim embedded_mode As Boolean = False
    Dim userAccessLevel As Integer = 3

    Dim formTrace As formNeoTrace = Nothing
    Dim formSime As formSimeEmulation = Nothing
    ''' <summary>
    ''' Typed as Object so the different tool form classes can be handled through late-bound calls;
    ''' Nothing means no tool is hosted.
    ''' </summary>
    Private embeddedForm As Object = Nothing
    ''' <summary>
    ''' Remembers the active side button, both to ignore repeated clicks on it and to draw it
    ''' highlighted.
    ''' </summary>
    Private lastPressedButton As Button = Nothing
    ''' <summary>
    ''' Only these buttons are reset by RefreshSideButtons; the three debug buttons are styled once
    ''' in the constructor instead.
    ''' </summary>
    Private sideButtonsList As List(Of Button)
    Private SideButtonBackColor As Color = Color.Silver
    Private SideButtonMouseOverColor As Color = Color.DimGray
    Private SideButtonMouseDownColor As Color = Color.DarkGray
    Private SideButtonTextColor As Color = Color.Black
    Private SideButtonTextColorSelected As Color = Color.Navy
    Private SideButtonBorderColor As Color = Color.Black
    Private SideButtonBorderColorSelected As Color = Color.LightGray

    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As Drawing.Point, ByVal accessLevel As Byte, Optional ByVal embedded As Boolean = False)
        ' Llamada necesaria para el diseñador.
        InitializeComponent()
        ' GetHicon creates an unmanaged icon handle that Icon.FromHandle does not take ownership
        ' of. The form therefore gets a clone, and the original handle is released with
        ' DestroyIcon.
        Using logoBmp As Bitmap = My.Resources.LOGO_MELDAREL64X
            Dim hLogoIcon As IntPtr = logoBmp.GetHicon()
            Using tmpIcon As Icon = Drawing.Icon.FromHandle(hLogoIcon)
                Icon = CType(tmpIcon.Clone(), Icon)
            End Using
            ' DestroyIcon is a user32 call, so it runs only on Windows NT platforms.
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hLogoIcon)
        End Using
        BrandTextHelper.BrandTextControl(Me)

        ' Todo el código de inicialización se agrega después de la llamada a InitializeComponent().
        parentLoc = loc
        neo = neoRef
        embedded_mode = embedded
        btnBack.Visible = Not embedded        'Si esta "embebido" se le gestiona desde la ventana padre. De otra forma, se autogestiona
        btnBack.BringToFront()
        userAccessLevel = accessLevel


        ' Shown only for Plus devices whose etx firmware is 303 or higher; for example, a Plus
        ' device with firmware 302 hides the button.
        btnI2CMonitor.Visible = (neo.NeoConfig.deviceInfo.isNeoPlus = True) And (neo.NeoConfig.deviceInfo.etxFwVer >= 303)

        'Asigna los botones para desmarcar en la barra lateral
        sideButtonsList = New List(Of Button)
        sideButtonsList.AddRange({btnSimeTest, btnCobranetInfo, btnAdauTest, btnPrioConfig, btnTrace, btnHercules, btnLinkMonitor, btnI2CMonitor})

        'Colores de los botones de debug:
        ButtonDebug1.BackColor = Me.SideButtonBackColor
        ButtonDebug1.ForeColor = Me.SideButtonTextColor
        ButtonDebug2.BackColor = Me.SideButtonBackColor
        ButtonDebug2.ForeColor = Me.SideButtonTextColor
        ButtonDebug3.BackColor = Me.SideButtonBackColor
        ButtonDebug3.ForeColor = Me.SideButtonTextColor

        Iniciado = True
    End Sub


    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        Me.Close()
    End Sub

    Private Sub formDebugTools_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'Cerrar el formulario secundario
        CloseSecondaryForm()
    End Sub

#Region "Botones de debug"

    ''' <summary>
    ''' One handler serves all three debug buttons; the sender decides the command's first byte.
    ''' </summary>
    Private Sub ButtonDebug1_Click(sender As System.Object, e As System.EventArgs) Handles ButtonDebug3.Click, ButtonDebug2.Click, ButtonDebug1.Click
        If neo.Connected Then
            Dim debugValue As UInt16
            Dim debugCmd() As Byte = New Byte(2) {}
            Dim debugPar As Byte

            If sender.Equals(ButtonDebug1) Then
                debugPar = 1
            ElseIf sender.Equals(ButtonDebug2) Then
                debugPar = 2
            Else
                debugPar = 3
            End If
            ' Convert.ToUInt16 throws OverflowException if the numeric value falls outside 0 to
            ' 65535.
            debugValue = Convert.ToUInt16(numTestValue1.Value)
            debugCmd(0) = debugPar
            ' The value is packed high byte first; for example, ButtonDebug2 with value 1000
            ' (&H03E8) sends {2, 3, 232}.
            debugCmd(1) = (debugValue >> 8) And &HFF
            debugCmd(2) = debugValue And &HFF
            neo.foSetEjecutaPruebaDebug(debugCmd)
        End If
    End Sub
    Private Sub chkRemoteMaintenance_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles chkRemoteMaintenance.CheckedChanged
        ' While disconnected the checkbox still toggles but nothing is sent, so its state can
        ' differ from the device's.
        If neo.Connected Then
            neo.foSetRemoteMaintenance(chkRemoteMaintenance.Checked) 'Activar modo de mantenimiento remoto
        End If
    End Sub
#End Region

    Private Sub btnPrintLogEntries_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintLogEntries.Click
        Dim FileSaveDialog As New SaveFileDialog

        FileSaveDialog.Filter = "Text files (*.txt)|*.txt|All files (*.*)|*.*"
        FileSaveDialog.FilterIndex = 1
        ' The dialog starts in the device's working path when a device object exists.
        If neo IsNot Nothing Then
            FileSaveDialog.InitialDirectory = IO.Path.GetFullPath(neo.NEOLDAWorkingPath)
        End If
        FileSaveDialog.FileName = BrandTextHelper.BrandText("NEO log entries list.txt")

        If FileSaveDialog.ShowDialog = DialogResult.OK Then
            neo.foLogGenerateFullEntriesLists(IO.Path.GetFullPath(FileSaveDialog.FileName))
        End If


    End Sub

#Region "Atención de las ventanas embebidas en el form"

    Private Sub btnSideFunction_Click(sender As System.Object, e As System.EventArgs) _
    Handles btnSimeTest.Click, btnAdauTest.Click, btnCobranetInfo.Click,
        btnHercules.Click, btnPrioConfig.Click, btnTrace.Click, btnLinkMonitor.Click, btnI2CMonitor.Click
        Dim neoIp As String = neo.NeoConfig.ethConfig.ip(0).ToString + "." +
                              neo.NeoConfig.ethConfig.ip(1).ToString + "." +
                              neo.NeoConfig.ethConfig.ip(2).ToString + "." +
                              neo.NeoConfig.ethConfig.ip(3).ToString

        ' Clicking the button of the tool already shown does nothing, so that tool is not
        ' recreated and keeps its state.
        If Not sender.Equals(lastPressedButton) Then
            lastPressedButton = sender

            If sender.Equals(btnSimeTest) Then
                Dim newForm = New formSimeEmulation(neoIp, Me.Location, True)
                LoadNewSecondaryForm(newForm)
            ElseIf sender.Equals(btnAdauTest) Then
                Dim newForm = New formAdauTest(neo, Me.Location, True)
                LoadNewSecondaryForm(newForm)
            ElseIf sender.Equals(btnCobranetInfo) Then
                Dim newForm = New formCobranetInfo(neo, Me.Location, True)
                LoadNewSecondaryForm(newForm)
            ElseIf sender.Equals(btnHercules) Then
                Dim newForm = New formUdpSckTool(Me.Location, True)
                LoadNewSecondaryForm(newForm)
            ElseIf sender.Equals(btnPrioConfig) Then
                Dim newForm = New formPrioInConfig(neo, Me.Location, True)
                LoadNewSecondaryForm(newForm)
            ElseIf sender.Equals(btnTrace) Then
                Dim newForm = New formNeoTrace(neo, Me.Location, True)
                LoadNewSecondaryForm(newForm)
            ElseIf sender.Equals(btnLinkMonitor) Then
                ' Unlike the other tool forms, this one receives a fourth argument of 3.
                Dim newForm = New formLinkMonitor(neo, Me.Location, True, 3)
                LoadNewSecondaryForm(newForm)
            ElseIf sender.Equals(btnI2CMonitor) Then
                Dim newForm = New formI2CMonitor(neo, Me.Location, True)
                LoadNewSecondaryForm(newForm)
            End If

            RefreshSideButtons()
        End If
    End Sub

    Private Sub CloseSecondaryForm()
        'Cerrar el formulario secundario presente, si existe
        If embeddedForm IsNot Nothing Then
            ' Close and Dispose are late-bound; clearing the field afterwards makes later calls to
            ' this method do nothing.
            embeddedForm.Close()
            embeddedForm.Dispose()
            embeddedForm = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Closes the previous tool first, which keeps at most one form hosted in the panel.
    ''' </summary>
    Private Sub LoadNewSecondaryForm(ByRef formObj As Object)
        'Cerrar el formulario actual
        CloseSecondaryForm()

        'Insertar el nuevo formulario secundario
        If formObj IsNot Nothing Then
            embeddedForm = formObj
            embeddedForm.SuspendLayout()
            ' A form must stop being top-level before it can be placed inside another control; the
            ' order here matters.
            embeddedForm.TopLevel = False
            embeddedForm.Parent = Me.SplitContainer1.Panel2
            embeddedForm.Dock = DockStyle.Fill
            embeddedForm.FormBorderStyle = FormBorderStyle.None
            ' The form stays hidden while its layout is set up, then Show displays it already
            ' docked and borderless.
            embeddedForm.Visible = False
            embeddedForm.ResumeLayout()
            embeddedForm.BringToFront()
            embeddedForm.Show()
        End If
    End Sub

    ''' <summary>
    ''' Resets every side button to the normal style, then marks the active one with a thicker,
    ''' lighter border and selected text colour.
    ''' </summary>
    Private Sub RefreshSideButtons()
        If sideButtonsList IsNot Nothing Then
            For Each b As Button In sideButtonsList
                b.FlatAppearance.BorderSize = 1
                b.FlatAppearance.BorderColor = Me.SideButtonBorderColor
                b.ForeColor = Me.SideButtonTextColor
                b.BackColor = Me.SideButtonBackColor
                b.FlatAppearance.MouseOverBackColor = Me.SideButtonMouseOverColor
                b.FlatAppearance.MouseDownBackColor = Me.SideButtonMouseDownColor
                b.ForeColor = Me.SideButtonTextColor
            Next
        End If

        If lastPressedButton IsNot Nothing Then
            lastPressedButton.FlatAppearance.BorderSize = 2
            lastPressedButton.FlatAppearance.BorderColor = Me.SideButtonBorderColorSelected
            ' Hover and press colours equal the normal back colour, so the active button gives no
            ' mouse feedback.
            lastPressedButton.FlatAppearance.MouseOverBackColor = Me.SideButtonBackColor
            lastPressedButton.FlatAppearance.MouseDownBackColor = Me.SideButtonBackColor
            lastPressedButton.ForeColor = Me.SideButtonTextColorSelected
        End If
    End Sub

#End Region

    Private Sub formDebugTools_SizeChanged(sender As Object, e As System.EventArgs) Handles Me.SizeChanged
        ' Checking Iniciado keeps any resize handling out of the constructor phase, when size
        ' changes are raised during InitializeComponent.
        If Iniciado Then
        End If

    End Sub
End Class

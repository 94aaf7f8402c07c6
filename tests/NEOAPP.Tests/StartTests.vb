Imports System.Reflection
Imports NEOAPP

''' <summary>The program's start: the application framework's main window, the login, the link, every panel.</summary>
Public Class StartTests

    ''' <summary>
    ''' Runs one session through all twenty panel buttons of the main window. Each button must be
    ''' enabled and visible, and opening it must give a form of exactly the paired type. Then the
    ''' panel left open by the last iteration is extracted, and the application framework's start is
    ''' checked against the same session.
    ''' </summary>
    <Fact>
    Public Sub StartsLogsInLinksAndOpensEveryPanel()
        Using s As New AppSession(60400)
            Dim m As MainForm = s.Main
            ' Each button is paired with the form type it must open. Assert.IsType needs the exact
            ' type, so a form derived from the listed one would fail.
            Dim panels As New Dictionary(Of Button, Type) From {
                {m.btnZoneManager, GetType(formZoneManager)}, {m.btnEvents, GetType(formEvents)}, {m.btnFlexnet, GetType(formFlexnetMaster)},
                {m.btnAcsinet, GetType(formAcsiNet)}, {m.btnAudioMessages, GetType(formAudioMessages)}, {m.btnSystem, GetType(formSystem)},
                {m.btnSerialPorts, GetType(formSerialPorts)}, {m.btnPresets, GetType(formPresets)}, {m.btnGPIO, GetType(formGPIO)},
                {m.btnETXComm, GetType(formETXCommTool)}, {m.btnFileTransfer, GetType(formFirmwareUpdate2)}, {m.btnSupervision, GetType(formSupervisionConfig)},
                {m.btnMeasurements, GetType(formMeasurements)}, {m.btnVumeters, GetType(formVumeters)}, {m.btnUdpClients, GetType(formUdpClientsInfo)},
                {m.btnDSPMonitor, GetType(formDsp)}, {m.btnAesModule, GetType(formAesModule)}, {m.btnLogs, GetType(formLogsViewer2)},
                {m.btnDebugTools, GetType(formDebugTools)}, {m.btnAesMonitor, GetType(formAesMonitor)}}
            For Each p As KeyValuePair(Of Button, Type) In panels
                Assert.True(p.Key.Enabled AndAlso p.Key.Visible, p.Key.Name & " is not available")
                ' Open is called with Form so that any panel is accepted by the call itself; the
                ' type check is left to Assert.IsType.
                Assert.IsType(p.Value, s.Open(Of Form)(p.Key))
            Next

            ' The panel pops out into a frame of its own.
            Dim shown As Form = s.Panel
            ' s.Panel is read before this click, so the check below follows the panel that was
            ' showing at the time of the extraction.
            Ui.Click(m.btnExtract)
            ' Gives the extraction time to create its frame before Application.OpenForms is
            ' searched.
            Ui.Pump(300)
            ' The same panel object must now be among the controls of some open formAuxFrame. A
            ' copy of the panel would not pass this check.
            Assert.Contains(Application.OpenForms.OfType(Of formAuxFrame)(), Function(frame) Ui.AllControls(frame).Contains(shown))

            ' The application framework's start opens this same main window.
            Dim app As New NEOAPP.My.MyApplication()
            ' OnCreateMainForm is a non-public instance method of the application class, so it is
            ' called by reflection, without starting the application's message loop.
            GetType(NEOAPP.My.MyApplication).GetMethod("OnCreateMainForm", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(app, Nothing)
            ' MainForm is read by reflection on WindowsFormsApplicationBase. Assert.Same needs the
            ' framework's main window to be the very instance the session already holds, not a
            ' second MainForm.
            Assert.Same(s.Main, GetType(Microsoft.VisualBasic.ApplicationServices.WindowsFormsApplicationBase).GetProperty("MainForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(app))
        End Using
    End Sub
End Class

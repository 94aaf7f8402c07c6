Imports System.IO
Imports System.Reflection
Imports NEOAPP

''' <summary>
''' The program as a user starts it: the device stand-in, then the main window the application
''' framework opens (My.Forms.MainForm), the login answered with a level's password (AccessLevels.txt),
''' and a link to the device typed in the address box.
''' </summary>
Public Class AppSession
    Implements IDisposable

    Public ReadOnly Device As DeviceProcess
    Public ReadOnly Main As MainForm

    Public Sub New(ByVal port As Integer, Optional ByVal password As String = "level6", Optional ByVal connect As Boolean = True, Optional ByVal deviceOptions() As String = Nothing, Optional ByVal ip As String = "127.0.0.1")
        Directory.SetCurrentDirectory(AppDomain.CurrentDomain.BaseDirectory)
        ' The program's config file (work/config.txt): no address, size or remembered password from an earlier run.
        Dim config As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "work", "config.txt")
        If File.Exists(config) Then File.Delete(config)
        Device = New DeviceProcess(ip, port, If(deviceOptions, New String() {}))
        Ui.AnswerNextDialog("OK", typed:=password)
        Main = NEOAPP.My.MyProject.Forms.MainForm
        Main.Show()
        Ui.Pump(200)
        If connect Then Me.Connect()
    End Sub

    ''' <summary>Types the device's address and presses Connect; waits until the side buttons are enabled.</summary>
    Public Sub Connect()
        Main.textIP.Text = Device.Ip & ":" & Device.Port
        Ui.Click(Main.btnConnect)
        Ui.WaitUntil(Function() Main.btnSystem.Enabled, 10000)
    End Sub

    ''' <summary>The main window's driver, linked to the device.</summary>
    Public ReadOnly Property Neo As MELDAREL.Device.NEO240EN
        Get
            Return CType(GetType(MainForm).GetProperty("neo", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Main), MELDAREL.Device.NEO240EN)
        End Get
    End Property

    ''' <summary>The panel the main window holds now.</summary>
    Public ReadOnly Property Panel As Form
        Get
            Return CType(GetType(MainForm).GetField("embeddedForm", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(Main), Form)
        End Get
    End Property

    ''' <summary>Presses a side button and returns the panel it opened.</summary>
    Public Function Open(Of T As Form)(ByVal sideButton As Button) As T
        Ui.Click(sideButton)
        Ui.Pump(300)
        Return CType(Panel, T)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not Main.IsDisposed Then
            Main.Close()
            Main.Dispose()
        End If
        Device.Dispose()
    End Sub
End Class

Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Text
Imports NEOAPP

''' <summary>The UDP socket tool (formUdpSckTool): open, send, receive, export and import its settings.</summary>
Public Class UdpSckToolTests

    <Fact>
    Public Sub SendsACommandAndAppendsEveryDatagramReceived()
        ' The peer binds loopback port 0, so the system picks a free port. Its real number is read
        ' back from LocalEndPoint and typed in as the tool's remote port, so nothing is
        ' hard-coded.
        Using peer As New UdpClient(New IPEndPoint(IPAddress.Loopback, 0))
            Dim f As New formUdpSckTool(Point.Empty)
            f.Show()
            f.txtIP.Text = "127.0.0.1"
            f.txtRemotePort.Text = CType(peer.Client.LocalEndPoint, IPEndPoint).Port.ToString()
            ' Local port "0" lets the system choose the tool's own port as well. The peer learns
            ' that port from the sender endpoint of the PING it receives, and sends its replies
            ' there.
            f.txtLocalPort.Text = "0"
            Ui.Click(f.btnOpenClose)
            Assert.Equal("Close", f.btnOpenClose.Text)

            f.TextBox1.Text = "PING"
            Ui.Click(f.Button1)
            ' Without a timeout, Receive would block forever if PING never came. With 3000 ms it
            ' throws instead, and the test fails at this point.
            peer.Client.ReceiveTimeout = 3000
            Dim from As New IPEndPoint(IPAddress.Any, 0)
            Assert.Equal("PING", Encoding.ASCII.GetString(peer.Receive(from)))

            peer.Send(Encoding.ASCII.GetBytes("one;"), 4, from)
            ' Pumping 300 ms after each send lets the form take in each datagram on its own. The
            ' assert then expects both appended in arrival order, "one;" then "two;", with no
            ' separator between them.
            Ui.Pump(300)
            peer.Send(Encoding.ASCII.GetBytes("two;"), 4, from)
            Ui.Pump(300)
            Assert.Equal("one;two;", f.textReceived.Text)

            Ui.Click(f.btnOpenClose)
            Assert.Equal("Open", f.btnOpenClose.Text)
            f.Close()
        End Using
    End Sub

    <Fact>
    Public Sub ExportedSettingsComeBackOnImport()
        Dim file As String = Path.Combine(Path.GetTempPath(), "udpSckTest.cfg")
        Dim f As New formUdpSckTool(Point.Empty)
        f.Show()
        f.txtIP.Text = "10.1.2.3"
        f.TextBox5.Text = "HELLO"
        Ui.AnswerNextDialog("Save", file)
        Ui.Click(f.btnExportConfig)
        Assert.True(IO.File.Exists(file))

        f.txtIP.Text = "10.9.9.9"
        f.TextBox5.Text = "x"
        Ui.AnswerNextDialog("Open", file)
        Ui.Click(f.btnImportConfig)
        Assert.Equal("10.1.2.3", f.txtIP.Text)
        Assert.Equal("HELLO", f.TextBox5.Text)
        f.Close()
        IO.File.Delete(file)
    End Sub
End Class

Imports System.Diagnostics
Imports System.IO
Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The device stand-in (stubs/NeoDevice) run as its own process for a test.</summary>
Public Class DeviceProcess
    Implements IDisposable

    Private ReadOnly proc As Process
    Private ReadOnly lines As New List(Of String)
    Public ReadOnly Ip As String
    Public ReadOnly Port As Integer

    Public Sub New(ByVal ip As String, ByVal port As Integer, ByVal ParamArray options() As String)
        Me.Ip = ip
        Me.Port = port
        Dim exe As String = Path.Combine(Path.GetDirectoryName(GetType(DeviceProcess).Assembly.Location), "NeoDevice.exe")
        Dim info As New ProcessStartInfo("mono", """" & exe & """ --ip " & ip & " --port " & port & " " & String.Join(" ", options))
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        proc = Process.Start(info)
        AddHandler proc.OutputDataReceived, Sub(s, e)
                                                If e.Data IsNot Nothing Then SyncLock lines : lines.Add(e.Data) : End SyncLock
                                            End Sub
        proc.BeginOutputReadLine()
        If Not WaitFor("NEO device", 10000) Then Throw New Exception("device stand-in did not start")
    End Sub

    ''' <summary>Waits until the device has logged a line that contains the text.</summary>
    Public Function WaitFor(ByVal text As String, Optional ByVal ms As Integer = 3000) As Boolean
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do
            SyncLock lines
                If lines.Any(Function(l) l.Contains(text)) Then Return True
            End SyncLock
            Ui.Pump(20)
        Loop While Date.Now < until
        Return False
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not proc.HasExited Then proc.Kill()
        proc.WaitForExit(2000)
    End Sub
End Class

''' <summary>Drives Windows Forms from a test as a user would: clicks, message pumping, modal answers.</summary>
Public Module Ui

    Sub New()
        ' An exception in a handler or a timer tick fails the test instead of opening the error dialog.
        Application.SetUnhandledExceptionMode(UnhandledExceptionMode.ThrowException)
    End Sub

    Public Sub Pump(ByVal ms As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop While Date.Now < until
    End Sub

    ''' <summary>Pumps messages until the condition holds; fails after the time limit.</summary>
    Public Sub WaitUntil(ByVal condition As Func(Of Boolean), Optional ByVal ms As Integer = 5000)
        Dim until As Date = Date.Now.AddMilliseconds(ms)
        Do Until condition()
            If Date.Now > until Then Throw New TimeoutException("condition not met in " & ms & " ms")
            Pump(20)
        Loop
    End Sub

    ''' <summary>Raises the control's Click as a mouse click would (OnClick is protected).</summary>
    Public Sub Click(ByVal ctrl As Object)
        If TypeOf ctrl Is ToolStripItem Then
            DirectCast(ctrl, ToolStripItem).PerformClick()
            Return
        End If
        ctrl.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctrl, New Object() {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Answers the next modal dialog (with this caption, when given) by clicking its button with this text; for a file dialog,
    ''' fileName is typed into its file name box first. The function it gives tells the dialog's
    ''' "caption: text" once it is answered, Nothing before.
    ''' </summary>
    Public Function AnswerNextDialog(ByVal buttonText As String, Optional ByVal fileName As String = Nothing, Optional ByVal typed As String = Nothing, Optional ByVal caption As String = Nothing) As Func(Of String)
        Dim seen As String = Nothing
        Dim t As New Timer With {.Interval = 100}
        Dim expires As Date = Date.Now.AddSeconds(30)
        AddHandler t.Tick, Sub()
                               ' An answer no dialog took is dropped, so it can't answer a later test's dialog.
                               If Date.Now > expires Then t.Stop() : Return
                               For Each f As Form In Application.OpenForms
                                   If f.Modal AndAlso (caption Is Nothing OrElse f.Text = caption) Then
                                       If fileName IsNot Nothing Then AllControls(f).OfType(Of ComboBox)().First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = fileName
                                       If typed IsNot Nothing Then AllControls(f).OfType(Of TextBox)().First(Function(c) c.Visible AndAlso c.Enabled).Text = typed
                                       For Each b As Button In AllControls(f).OfType(Of Button)()
                                           If b.Text.Replace("&", "") = buttonText Then
                                               t.Stop()
                                               Dim text As FieldInfo = f.GetType().GetField("msgbox_text", BindingFlags.Instance Or BindingFlags.NonPublic)
                                               seen = f.Text & ": " & If(text Is Nothing, "", CStr(text.GetValue(f)))
                                               b.PerformClick()
                                               Return
                                           End If
                                       Next
                                   End If
                               Next
                           End Sub
        t.Start()
        Return Function() seen
    End Function

    ''' <summary>Clicks a grid cell with the mouse: a check box cell ticks or unticks unless it is read-only.</summary>
    Public Sub ClickCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal col As Integer)
        Dim r As Rectangle = grid.GetCellDisplayRectangle(col, row, False)
        ClickAt(grid, r.X + r.Width \ 2, r.Y + r.Height \ 2)
    End Sub

    Public Sub SelectRows(ByVal grid As DataGridView, ByVal ParamArray rows() As Integer)
        grid.ClearSelection()
        For Each r As Integer In rows
            grid.Rows(r).Selected = True
        Next
    End Sub

    ''' <summary>A left click of the mouse at this point of the control: down, up, click.</summary>
    Public Sub ClickAt(ByVal ctrl As Control, ByVal x As Integer, ByVal y As Integer)
        Dim e As New MouseEventArgs(MouseButtons.Left, 1, x, y, 0)
        For Each m As String In {"OnMouseDown", "OnMouseUp", "OnMouseClick"}
            ctrl.GetType().GetMethod(m, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ctrl, New Object() {e})
        Next
    End Sub

    ''' <summary>Types into a grid cell as the user does: a click, F2 (refused on a read-only cell), the text, Enter.</summary>
    Public Sub TypeInCell(ByVal grid As DataGridView, ByVal row As Integer, ByVal col As Integer, ByVal text As String)
        ClickCell(grid, row, col)
        Assert.True(grid.BeginEdit(True), "the cell takes no typing")
        grid.EditingControl.Text = text
        grid.EndEdit()
    End Sub

    Public Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Dim all As New List(Of Control)
        For Each c As Control In parent.Controls
            all.Add(c)
            all.AddRange(AllControls(c))
        Next
        Return all
    End Function
End Module

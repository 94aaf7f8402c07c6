Imports System.Text.RegularExpressions
Imports MELDAREL.Device

Public Class formAesMonitor

    ' Reference to NEO object
    Private WithEvents neo As NEO240EN

    ' The top-left location of the parent form, used to set the top-left location of the
    ' monitor form.
    Private parentLoc As New Point(0, 0)

    ' A flag to show whether the monitor form is running in embedded mode, i.e., loaded
    ' inside the main NEOApp form. 
    Private embeddedMode As Boolean = False

    ' A reference to the main form, in case this form is running in embedded mode.
    Private embeddedForm As Object = Nothing

    Private AesViews As List(Of myAesView)

    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Private Shared Function DestroyIcon(hIcon As IntPtr) As Boolean
    End Function

    ' Constructor
    Public Sub New(ByRef neoRef As NEO240EN, ByVal loc As Point, accessLevel As Byte, _
                   Optional embedded As Boolean = False)

        ' This call is required by the designer.
        InitializeComponent()
        Dim hIcon As IntPtr = My.Resources.LOGO_MELDAREL64X.GetHicon()
        Using tmpIcon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(hIcon)
            Me.Icon = CType(tmpIcon.Clone(), System.Drawing.Icon)
        End Using
        If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        ' Add any initialization after the InitializeComponent() call.
        BrandTextHelper.BrandTextControl(Me)

        parentLoc = loc

        neo = neoRef

        embeddedMode = embedded

        AesViews = New List(Of myAesView)

    End Sub

    Private Sub formAesMonitor_FormClosing(ByVal sender As Object, _
                                           ByVal e As FormClosingEventArgs) Handles Me.FormClosing

        ' Focus back on the previous form
        CloseSecondaryForm()

    End Sub

    Private Sub formAesMonitor_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' Align new form with top-left edge of parent
        Me.Location = Point.Add(parentLoc, New Size(20, 40))

        ' Set this form in the front of all other forms
        Me.BringToFront()

    End Sub

    Private Sub CloseSecondaryForm()

        ' Close open AES forms
        For Each myview As myAesView In AesViews
            myview.Close()
        Next

        ' Close open EasyNeo form
        If Me.embeddedForm IsNot Nothing Then
            Me.embeddedForm.Close()
            Me.embeddedForm.Dispose()
            Me.embeddedForm = Nothing
        End If

    End Sub

    ''' <summary>
    ''' Expects IP to be in the list; FindIndex gives -1 otherwise and the indexer throws.
    ''' </summary>
    Private Sub DeleteAesView(sender As Object, IP As String)

        ' Find the index of the aesView instance to be deleted
        Dim index = AesViews.FindIndex(Function(aesView) aesView.IP.Equals(IP))

        ' Close the aesView instance
        AesViews(index).Close()

        ' Remove it from the Aesviews collection
        AesViews.RemoveAt(index)

        ' Redraw the aesViews
        DrawAesViews()

    End Sub

    ''' <summary>
    ''' Returns False for a duplicate and True once the view is added; each view's Resize triggers a
    ''' full redraw.
    ''' </summary>
    Private Function AddNewAesView()

        ' Get a list of AesViews' IP
        Dim aesIPs As New List(Of String)
        For Each aesView As myAesView In AesViews
            aesIPs.Add(aesView.IP)
        Next

        ' Plain string comparison, so the same address written with leading zeros, such as 010 for
        ' 10, counts as new.
        If aesIPs.Contains(Me.textBoxIp.Text) Then

            MessageBox.Show("Device with IP " & Me.textBoxIp.Text & " is already being monitored.", _
                            "IP address already in use", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Return False

        Else

            ' Create a new aesView and add it to the AesViews collection
            AesViews.Add(New myAesView(Me.textBoxIp.Text))

            ' Set event handler for deletion of the aes view
            AddHandler AesViews.Last.DeleteAesViewEvent, AddressOf DeleteAesView

            ' Handler for resizing AesViews
            AddHandler AesViews.Last.Resize,
                Sub() DrawAesViews()

        End If

        Return True

    End Function

    ''' <summary>
    ''' Resize can be raised while InitializeComponent sets the size, before the constructor creates
    ''' the list, so the Nothing check below is needed.
    ''' </summary>
    Private Sub DrawAesViews() Handles Me.Resize

        ' The panel's layout is held while the views are placed: it resizes them, and their Resize
        ' would redraw again.
        SplitContainer1.Panel2.SuspendLayout()

        'Clear all aes view
        Me.SplitContainer1.Panel2.Controls.Clear()

        If AesViews Is Nothing Then SplitContainer1.Panel2.ResumeLayout(False) : Exit Sub

        ' Set spacing between each AES View.
        Dim spacing As Integer = 5
        Dim x As Integer = spacing          ' Top left corner's x-coordinate of the current view.
        Dim y As Integer = spacing          ' Top left corner's y-coordinate of the current view.
        Dim maxHeight As Integer = 0        ' Height of the highest aesView in the current row.

        ' Print aesViews in order, row by row; 
        For Each aesView As myAesView In AesViews

            ' Move the new AesView to the right place. 
            aesView.Location = New Point(x, y)

            ' Increment x by the width and the left spacing of the previous view, so as
            ' to leave some space in between the views. 
            x = x + aesView.Width + spacing

            ' If current aesView has the highest height in the current row, then 
            ' set maxHeight to its height.
            If aesView.Height > maxHeight Then maxHeight = aesView.Height

            ' If the right edge of the next view, drawn after the present one, 
            ' passes the right edge of the panel, then move to the beginning of
            ' the next row, i.e. increment y by the maximum height in the current
            ' row, and reset x to the left spacing.
            If (x + aesView.Width + spacing) > SplitContainer1.Panel2.Width Then
                ' The width of the view just placed stands in for the next one's. With 200-wide
                ' views, spacing 5 and an 815-wide panel, x goes 5, 210, 415, then 620 + 205 = 825
                ' > 815, so three views fit per row.
                x = spacing
                y = y + maxHeight + spacing
                maxHeight = 0
            End If

            ' Set the AesView to be visible and add it to the monitorPanel's controls.
            aesView.Visible = True
            ' All views are cleared and re-added on each redraw, so list order sets layout order.
            SplitContainer1.Panel2.Controls.Add(aesView)

        Next

        SplitContainer1.Panel2.ResumeLayout(False)

    End Sub

    ''' <summary>
    ''' The pattern is anchored, so the whole text must be four dotted octets; the two excluded
    ''' addresses are caught only as exact strings.
    ''' </summary>
    Private Function IPv4_IsValid(ByRef inputStr As String) As Boolean

        ' Do some preliminary checking
        If inputStr.Equals("0.0.0.0") Or inputStr.Equals("255.255.255.255") Then Return False

        ' from http://www.regular-expressions.info/ip.html
        Static regIpv4 As Regex = New Regex("^(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\.(25[0-5]|2[0-4][0-9]|[01]?[0-9][0-9]?)\z")

        ' Validate
        Return (regIpv4.IsMatch(inputStr))

    End Function

    Private Sub btnIp_Click(sender As Object, e As EventArgs) Handles btnIp.Click

        'validate and return the text:
        If IPv4_IsValid(Me.textBoxIp.Text) Then
            If AddNewAesView() Then DrawAesViews()
        Else
            MessageBox.Show("Please enter a valid IPv4 address", "IP address error", _
                            MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If

    End Sub

    Private Sub textBoxIp_KeyDown(sender As Object, e As KeyEventArgs) Handles textBoxIp.KeyDown

        ' PerformClick does nothing while the button is disabled, so Enter adds only text that
        ' KeyUp last accepted.
        If (e.KeyCode = Keys.Enter) Then btnIp.PerformClick()

    End Sub

    ''' <summary>
    ''' Only keystrokes refresh the button state; text changed without a key up keeps the last
    ''' state.
    ''' </summary>
    Private Sub textBoxIp_KeyUp(sender As Object, e As KeyEventArgs) Handles textBoxIp.KeyUp

        ' Validate the input
        If IPv4_IsValid(Me.textBoxIp.Text) Then
            Me.textBoxIp.ForeColor = Color.Black
            btnIp.Enabled = True
        Else
            Me.textBoxIp.ForeColor = Color.OrangeRed
            btnIp.Enabled = False
        End If

    End Sub

End Class

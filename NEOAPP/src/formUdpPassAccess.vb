' A password prompt that decides whether access is allowed, working in one of two modes chosen by
' whether the owner is a MainForm. With a MainForm owner, the typed password is handed to the
' device object, and the dialog waits until setPassAccessValidation reports the outcome. With any
' other owner, it compares the text against the L2/L3 passwords in the device configuration.
' Timer1 drives processTick, which shows the outcome after a delay and then either closes the
' dialog with OK or re-enables input for another try.
Imports MELDAREL.Device

Public Class formUdpPassAccess

    Private WithEvents neo As NEO240EN
    Private parentLoc As Point = New Point(0, 0)
    ''' <summary>
    ''' Public so the caller can read the outcome after the dialog closes; only
    ''' setPassAccessValidation writes it.
    ''' </summary>
    Public allowPassAccess As Boolean = False
    Private LocalPassword As String
    ''' <summary>
    ''' While true, processTick counts closeTickscount toward closing the dialog or resetting it for
    ''' another attempt.
    ''' </summary>
    Private allowsCounter As Boolean = False
    Private closeTickscount As UInt16 = 0
    Private suspensionPointTickscount As UInt16 = 0
    Private passOkLbl As String = Nothing
    Private passFailLbl As String = Nothing
    Private passdefaultLbl As String = Nothing
    Private passWaintingLbl As String = Nothing
    ''' <summary>
    ''' Set by setPassAccessValidation and cleared by processTick once the outcome has been
    ''' displayed.
    ''' </summary>
    Private neoResponseReceived = False
    Private responseTickCount As UInt16 = 0
    Private textPassVisible = False

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    Sub New(ByRef neoRef As NEO240EN, ByVal loc As Point, ByVal owner As Form, Optional ByVal embedded As Boolean = False)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Using logoBmp As Bitmap = My.Resources.LOGO_MELDAREL64X
            ' GetHicon creates an unmanaged handle that Icon.FromHandle does not own, so the icon
            ' is cloned before disposal and the handle is released with DestroyIcon.
            Dim hIcon As IntPtr = logoBmp.GetHicon()
            Using tmpIcon As Drawing.Icon = Drawing.Icon.FromHandle(hIcon)
                Me.Icon = CType(tmpIcon.Clone(), Drawing.Icon)
            End Using
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
        End Using
        BrandTextControl(Me)
        parentLoc = loc
        neo = neoRef
        Me.Owner = owner
        If neoRef IsNot Nothing Then
            ' Cancel is the default, so any close not made by processTick after a success returns
            ' Cancel.
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            If TypeOf Me.Owner Is MainForm Then
                Me.lblMain.Text = "The remote device requests a L2/L3 password to allow remote access"
                Me.passOkLbl = "Access Alowed!"
                Me.passWaintingLbl = "Waiting for response"
            Else
                Me.lblMain.Text = "Enter a L2/L3 password to continue"
                Me.passOkLbl = "OK!"
                Me.passWaintingLbl = "Checking password "
            End If
            Me.passFailLbl = "Invalid Password!"
            Me.passdefaultLbl = "Enter password"

        End If

    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles Me.Load
        If TypeOf Me.Owner Is MainForm Then
            CenterToParent()
        Else
            Location = Point.Add(parentLoc, New Size(20, 40))
        End If
        Me.BringToFront()
    End Sub

    Private Sub btnSend_Click(sender As Object, e As EventArgs) Handles btnSend.Click
        sendPassword()
    End Sub

    Private Sub txtPass_KeyDown(sender As Object, e As KeyEventArgs) Handles txtPass.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter is ignored while a check is pending, because enableControl(False) disables
            ' btnSend.
            If btnSend.Enabled Then
                sendPassword()
            End If
        End If
    End Sub

    Private Sub picShowPass_Click(sender As Object, e As EventArgs) Handles picShowPass.Click
        setPassView(Not textPassVisible)
    End Sub

    Private Sub btnExit_Click(sender As Object, e As EventArgs) Handles btnExit.Click
        Me.Close()
    End Sub

    Private Sub Form_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        If TypeOf Me.Owner Is MainForm Then
            ' Runs on every close path, including Exit, the window close box and the automatic
            ' close after success.
            CType(Me.Owner, MainForm).setUserPasswordProcessState(False)
        End If
    End Sub

    Private Sub sendPassword()
        lblPassState.Text = passWaintingLbl
        lblPassState.ForeColor = Color.Black
        lblPassState.Visible = True
        lblSuspensivePoints.Visible = True
        LocalPassword = txtPass.Text
        If TypeOf Me.Owner Is MainForm Then
            ' No result is returned here; processTick keeps waiting until setPassAccessValidation
            ' marks a response.
            Me.neo.foSetUserUdpPassAccess(txtPass.Text, False)
        Else
            Dim pass As String
            ' The stored passwords are compared with a trailing null character, so "abc" only
            ' matches a stored "abc" plus vbNullChar.
            pass = txtPass.Text + vbNullChar
            If pass = neo.NeoConfig.deviceInfo.passL2 Or pass = neo.NeoConfig.deviceInfo.passL3 Then
                setPassAccessValidation(True)
            Else
                setPassAccessValidation(False)
            End If
        End If
        enableControl(False)
    End Sub

    Protected Friend Sub setPassAccessValidation(result As Boolean)
        allowPassAccess = result
        neoResponseReceived = True
    End Sub

    ''' <summary>
    ''' Returns &amp;HFFFF (unknown) when LocalPassword is not a whole number between 0 and 65535.
    ''' </summary>
    Protected Friend Function getLocalPassword() As UInt16
        ' Convert.ToUInt16 returns 0 for a Nothing string, so before any send this gives 0. "0042"
        ' gives 42, while "abc" or "70000" jumps to exc.
        On Error GoTo exc
        Return Convert.ToUInt16(LocalPassword)
exc:
        Return &HFFFF
    End Function

    Private Sub enableControl(enable As Boolean)
        btnSend.Enabled = enable
        txtPass.Enabled = enable
        picShowPass.Enabled = enable
        If enable Then
            txtPass.Focus()
        End If
    End Sub

    ''' <summary>
    ''' True shows the password as plain text and switches the icon to the visible eye.
    ''' </summary>
    Private Sub setPassView(enable)
        txtPass.UseSystemPasswordChar = Not enable
        If enable Then
            picShowPass.Image = My.Resources.eye_visible
        Else
            picShowPass.Image = My.Resources.eye_invisible
        End If
        textPassVisible = enable
    End Sub

    Private Sub Timer1_Tick(sender As System.Object, e As System.EventArgs) Handles Timer1.Tick
        processTick()
    End Sub

    Private Sub processTick()
        If neoResponseReceived Then
            ' Because the count starts at 0 and must exceed 15, the outcome appears on the 17th
            ' tick after the response flag is set.
            If responseTickCount > 15 Then
                lblSuspensivePoints.Visible = False
                allowsCounter = True
                If Me.allowPassAccess Then
                    lblPassState.Text = passOkLbl
                    lblPassState.ForeColor = Color.Green
                Else
                    lblPassState.Text = passFailLbl
                    lblPassState.ForeColor = Color.Red
                    ' After a failed attempt, the text is cleared and hidden again before the next
                    ' try.
                    txtPass.Clear()
                    setPassView(False)
                End If
                neoResponseReceived = False
                responseTickCount = 0
            Else
                responseTickCount += 1
            End If
        Else
            responseTickCount = 0
        End If
        If allowsCounter Then
            closeTickscount += 1
        Else
            closeTickscount = 0
        End If
        ' closeTickscount reaches 1 on the tick that shows the outcome, so the close or reset
        ' happens 10 ticks later.
        If closeTickscount > 10 Then
            If Me.allowPassAccess Then
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            Else
                enableControl(True)
                lblPassState.Text = passdefaultLbl
                lblPassState.ForeColor = Color.Black
            End If
            allowsCounter = False
            closeTickscount = 0
        End If
        If lblSuspensivePoints.Visible Then
            ' One dot is added every sixth tick, cycling "." to "....." and then to an empty
            ' string. Hiding the label resets the text to a single dot.
            If suspensionPointTickscount < 5 Then
                suspensionPointTickscount += 1
            Else
                If lblSuspensivePoints.Text = "....." Then
                    lblSuspensivePoints.Text = ""
                Else
                    lblSuspensivePoints.Text += "."
                End If
                suspensionPointTickscount = 0
            End If
        Else
            lblSuspensivePoints.Text = "."
        End If
    End Sub
End Class

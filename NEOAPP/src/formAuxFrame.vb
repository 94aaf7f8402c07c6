''' <summary>
''' A window frame that hosts other forms as child controls and shows a centered app tag, a
''' connection status line and a short-lived status message. The constructor sets the icon, tag and
''' connection text. Load and Resize re-center the tag. The addMessage overloads stamp lastMessageT,
''' which Timer1_Tick reads to blank the message three seconds later. Closing is cancelled while any
''' hosted form stays open.
''' </summary>
Public Class formAuxFrame
    Private _myId As Integer = 0
    Public Property CustomizableId As Integer
        Get
            Return _myId
        End Get
        Set(value As Integer)
            _myId = value
        End Set
    End Property

    'Form control variables
    Private lastMessageT As Date = Date.MinValue

    <System.Runtime.InteropServices.DllImport("user32.dll")>
    Private Shared Function DestroyIcon(ByVal hIcon As IntPtr) As Boolean
    End Function

    Public Sub New(ByVal appTag As String, Optional ByVal model As String = Nothing, Optional ByVal ip As String = Nothing)
        Me.InitializeComponent()
        Using bmp As System.Drawing.Bitmap = My.Resources.LOGO_MELDAREL64X
            ' GetHicon makes an unmanaged handle that Icon.FromHandle does not own, so a clone is
            ' kept and the handle is freed in Finally even if cloning throws.
            Dim hIcon As IntPtr = bmp.GetHicon
            Try
                Using tmpIcon As System.Drawing.Icon = System.Drawing.Icon.FromHandle(hIcon)
                    Me.Icon = CType(tmpIcon.Clone, System.Drawing.Icon)
                End Using
            Finally
                If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hIcon)
            End Try
        End Using

        BrandTextHelper.BrandTextControl(Me)
        'Load App tag
        If Not appTag Is Nothing Then
            Me.lblTag.Text = appTag
        End If

        If Not model Is Nothing Then
            Me.lblConected.Text = "Connected to: " & model
            If Not ip Is Nothing Then
                Me.lblConected.Text &= " " & ip
            End If
        Else
            Me.lblConected.Text = "Not Connected"
        End If
    End Sub

    Private Sub formAuxFrame_Load(sender As Object, e As EventArgs) Handles Me.Load
        centerAppTag()
    End Sub

    ''' <summary>The panel it holds is closed first; when the panel stays open, so does the frame.</summary>
    Private Sub formAuxFrame_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Iterating a copy avoids changing Controls mid-loop if closing a child removes it.
        For Each child As Control In New ArrayList(Controls)
            If TypeOf child Is Form Then
                CType(child, Form).Close()
                If Not child.IsDisposed Then e.Cancel = True
            End If
        Next
    End Sub

    Private Sub formAuxFrame_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.CenterToParent()
    End Sub

    Protected Friend Sub addMessage(ByVal text As String)
        addMessage(text, Color.Black, False, Me)
    End Sub

    Protected Friend Sub addMessage(ByVal text As String, ByVal color As Color, ByVal bold As Boolean, ByVal sender As Object)
        Dim fs As FontStyle = If(bold, FontStyle.Bold, FontStyle.Regular)
        Me.lblGlobalInfo.ForeColor = color
        ' A new Font is built only when the style actually differs.
        If Me.lblGlobalInfo.Font.Style <> fs Then Me.lblGlobalInfo.Font = New Font(Me.lblGlobalInfo.Font, fs)
        Me.lblGlobalInfo.Text = text
        lastMessageT = Date.Now
    End Sub

    Protected Friend Sub clearMessage()
        addMessage(String.Empty)
    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        ' Clearing goes through addMessage, which restamps lastMessageT, so the blank text is
        ' rewritten every three seconds.
        If (Date.Now - lastMessageT).TotalSeconds >= 3 Then
            addMessage(String.Empty)
        End If
    End Sub

    Private Sub formAuxFrame_Resize(sender As Object, e As EventArgs) Handles MyBase.Resize
        centerAppTag()
    End Sub

    Private Sub centerAppTag()
        Dim point As Point = New Point
        ' For example, frame width 400 and tag width 100 give X = 150.
        point.X = CInt(Me.Width / 2 - lblTag.Width / 2)
        point.Y = lblTag.Top
        lblTag.Location = point
    End Sub

End Class

Imports System.IO.Ports
Imports MELDAREL.Device

''' <summary>
''' Closing through the window's X leaves filename as Nothing, which is the same result as Back.
''' </summary>
Public Class formAcsiCustomUpdate
    Private WithEvents neo As NEO240EN
    Private parentLoc As New Point(0, 0)
    Private Iniciado As Boolean = False
    Private Automatico As Boolean = False

    Private Declare Function DestroyIcon Lib "user32.dll" (ByVal hIcon As IntPtr) As Boolean

    ' Whatever filename is specified in the box will be placed in here upon exit
    Public filename As String = Nothing

    Public Sub New(ByRef neoRef As NEO240EN, loc As Point)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        Using bmpLogo As Bitmap = My.Resources.LOGO_MELDAREL64X
            Dim hLogo As IntPtr = bmpLogo.GetHicon()
            Using tmpIcon As Icon = Icon.FromHandle(hLogo)
                Me.Icon = CType(tmpIcon.Clone(), Icon)
            End Using
            If Environment.OSVersion.Platform = PlatformID.Win32NT Then DestroyIcon(hLogo)
        End Using

        ' colocado el icono y el texto centrado
        Call BrandTextHelper.BrandTextControl(Me)

        Me.neo = neoRef

        ' La referencia a NEO existe?
        If Not neoRef Is Nothing Then
            ' Without a device reference, parentLoc and Iniciado keep (0,0) and False.
            Me.parentLoc = loc
            Me.Iniciado = True
        End If
    End Sub

    Private Sub formLoad(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.CenterToParent()
        Me.BringToFront()
    End Sub

    Private Sub btnBack_Click(sender As Object, e As EventArgs) Handles btnBack.Click
        ' Back means no filename stored in filename
        Me.filename = Nothing

        Me.Close()
    End Sub

    ''' <summary>
    ''' An empty box stores an empty string rather than Nothing, so callers must check for both.
    ''' </summary>
    Private Sub buttonSend_Click(sender As Object, e As EventArgs) Handles buttonSend.Click
        ' Send sets the filename to whatever was specified in the text box
        filename = txtBoxFilename.Text

        Me.Close()
    End Sub
End Class

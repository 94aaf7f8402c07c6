Namespace My.Resources

    ''' <summary>The program's images, read from My/Resources/Resources.resx (blank placeholders: the art is not in the repo).</summary>
    Friend Module Resources

        ''' <summary>
        ''' Holds the manager once it is built, so every property below shares one instance.
        ''' </summary>
        Private resourceMan As Global.System.Resources.ResourceManager

        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                ' Built lazily on the first read from the resources named "NEOAPP.Resources" in
                ' this assembly. Later reads return the cached manager.
                If resourceMan Is Nothing Then
                    resourceMan = New Global.System.Resources.ResourceManager("NEOAPP.Resources", GetType(Resources).Assembly)
                End If
                Return resourceMan
            End Get
        End Property

        ''' <summary>
        ''' The main form and the dialogs take their window icon from this bitmap through GetHicon.
        ''' </summary>
        Friend ReadOnly Property LOGO_MELDAREL64X() As System.Drawing.Bitmap
            Get
                ' GetObject returns Nothing for a name it does not find, and CType passes that
                ' Nothing through as the Bitmap result.
                Return CType(ResourceManager.GetObject("LOGO_MELDAREL64X"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eye_visible() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eye_visible"), System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property eye_invisible() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("eye_invisible"), System.Drawing.Bitmap)
            End Get
        End Property


        Friend ReadOnly Property material_close_20() As System.Drawing.Bitmap
            Get
                Return CType(ResourceManager.GetObject("material_close_20"), System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

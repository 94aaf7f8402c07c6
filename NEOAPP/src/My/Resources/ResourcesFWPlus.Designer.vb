Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class ResourcesFWPlus
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New()
        End Sub
        
        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NEOAPP.ResourcesFWPlus", GetType(ResourcesFWPlus).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property etx_NEO4250Eplus_v03_04_05_00_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("etx_NEO4250Eplus_v03.04.05.00_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property etx_NEO4500Eplus_v03_04_07_00_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("etx_NEO4500Eplus_v03.04.07.00_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property etx_NEO4500LEplus_v03_04_06_00_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("etx_NEO4500LEplus_v03.04.06.00_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property etx_NEO8060plus_v03_04_01_04_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("etx_NEO8060plus_v03.04.01.04_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property etx_NEO8250Eplus_v03_04_03_00_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("etx_NEO8250Eplus_v03.04.03.00_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property front_neoplus_vxx_xx_xx_04_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("front_neoplus_vxx.xx.xx.04_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property mipaud_v01_00_03_02_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("mipaud_v01.00.03.02_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property NEO4250Eplus_v03_04_05_00_update_bundle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("NEO4250Eplus_v03.04.05.00_update_bundle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property NEO4500Eplus_v03_04_07_00_update_bundle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("NEO4500Eplus_v03.04.07.00_update_bundle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property NEO4500LEplus_v03_04_06_00_update_bundle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("NEO4500LEplus_v03.04.06.00_update_bundle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property NEO8060plus_v03_04_01_04_update_bundle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("NEO8060plus_v03.04.01.04_update_bundle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Looks up a localized resource of type System.Byte[].
        '''</summary>
        Friend Shared ReadOnly Property NEO8250Eplus_v03_04_03_00_update_bundle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("NEO8250Eplus_v03.04.03.00_update_bundle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
    End Class
End Namespace

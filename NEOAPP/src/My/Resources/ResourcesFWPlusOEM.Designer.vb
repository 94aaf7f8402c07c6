Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Une classe de ressource fortement typée destinée, entre autres, à la consultation des chaînes localisées.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "17.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Class ResourcesFWPlusOEM
        
        Private Shared resourceMan As Global.System.Resources.ResourceManager
        
        Private Shared resourceCulture As Global.System.Globalization.CultureInfo
        
        Friend Sub New()
            MyBase.New
        End Sub
        
        '''<summary>
        '''  Retourne l'instance ResourceManager mise en cache utilisée par cette classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("NEOAPP.ResourcesFWPlusOEM", GetType(ResourcesFWPlusOEM).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Remplace la propriété CurrentUICulture du thread actuel pour toutes
        '''  les recherches de ressources à l'aide de cette classe de ressource fortement typée.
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
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property etx_EX4250plus_v03_04_05_00_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("etx_EX4250plus_v03.04.05.00_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property etx_EX4500Lplus_v03_04_06_00_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("etx_EX4500Lplus_v03.04.06.00_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property etx_EX4500plus_v03_04_07_00_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("etx_EX4500plus_v03.04.07.00_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property etx_EX8250plus_v03_04_03_00_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("etx_EX8250plus_v03.04.03.00_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property etx_MASTER1plus_v03_04_01_04_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("etx_MASTER1plus_v03.04.01.04_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property EX4250plus_v03_04_05_00_update_bundle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("EX4250plus_v03.04.05.00_update_bundle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property EX4500Lplus_v03_04_06_00_update_bundle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("EX4500Lplus_v03.04.06.00_update_bundle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property EX4500plus_v03_04_07_00_update_bundle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("EX4500plus_v03.04.07.00_update_bundle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property EX8250plus_v03_04_03_00_update_bundle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("EX8250plus_v03.04.03.00_update_bundle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property front_neoplus_vxx_xx_xx_04_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("front_neoplus_vxx.xx.xx.04_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property MASTER1plus_v03_04_01_04_update_bundle() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("MASTER1plus_v03.04.01.04_update_bundle", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
        
        '''<summary>
        '''  Recherche une ressource localisée de type Byte[].
        '''</summary>
        Friend Shared ReadOnly Property mipaud_v01_00_03_02_update() As Byte()
            Get
                Dim obj As Object = ResourceManager.GetObject("mipaud_v01.00.03.02_update", resourceCulture)
                Return CType(obj,Byte())
            End Get
        End Property
    End Class
End Namespace

Option Strict On
Option Explicit On

Imports System

Namespace My.Resources
    
    '''<summary>
    '''  Egy lokalizált karakterláncok stb. kikeresésére szolgáló erősen típusos erőforrásosztály.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module Resources
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '''<summary>
        '''  Visszaadja az ebben az osztályban használt, gyorsítótárazott ResourceManager példányt.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("midabex.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '''<summary>
        '''  Felülbírálja a jelenlegi szál CurrentUICulture tulajdonságát az összes
        '''  erőforrás-hozzárendelés segítségével végzett erőforrás-keresés során ezen erőforrásosztály által.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set
                resourceCulture = value
            End Set
        End Property
        
        '''<summary>
        '''  Keres egy (Bitmap típusú) lokalizált erőforrást.
        '''</summary>
        Friend ReadOnly Property beallitasok_b() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("beallitasok_b", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Keres egy (Bitmap típusú) lokalizált erőforrást.
        '''</summary>
        Friend ReadOnly Property cimzett_email_minta() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("cimzett_email_minta", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Keres egy (Bitmap típusú) lokalizált erőforrást.
        '''</summary>
        Friend ReadOnly Property Delete_database() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Delete_database", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Keres egy (Bitmap típusú) lokalizált erőforrást.
        '''</summary>
        Friend ReadOnly Property Empyt_Long_Green() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Empyt_Long_Green", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Keres egy (Bitmap típusú) lokalizált erőforrást.
        '''</summary>
        Friend ReadOnly Property Light_green_1_csoamg() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Light_green_1_csoamg", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Keres egy (Bitmap típusú) lokalizált erőforrást.
        '''</summary>
        Friend ReadOnly Property Settings_email() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Settings_email", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Keres egy (Bitmap típusú) lokalizált erőforrást.
        '''</summary>
        Friend ReadOnly Property tertikepallo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tertikepallo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Keres egy (Bitmap típusú) lokalizált erőforrást.
        '''</summary>
        Friend ReadOnly Property tertikepfekvo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("tertikepfekvo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '''<summary>
        '''  Keres egy (Bitmap típusú) lokalizált erőforrást.
        '''</summary>
        Friend ReadOnly Property uj_ceg_2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("uj_ceg_2", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module grafica_menu
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RENTADEX.grafica_menu", GetType(grafica_menu).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property
        
        '<summary>
        '  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '  risorse eseguite la ricerca utilizzando questa classe di risorse fortemente tipizzata.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal Value As Global.System.Globalization.CultureInfo)
                resourceCulture = Value
            End Set
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property buzzer() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("buzzer", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property calibratura() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calibratura", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property canalizzazione() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("canalizzazione", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property diagnosi() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("diagnosi", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property ecu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property firmware() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("firmware", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property ICOECU() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ICOECU", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property ICOPC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ICOPC", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property iniettore_gas() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iniettore_gas", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property installazione() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("installazione", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property livello() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("livello", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property MicroLogo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MicroLogo", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property riduttore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("riduttore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property sensori() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("sensori", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module grafica_auto
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RENTADEX.grafica_auto", GetType(grafica_auto).Assembly)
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
        Friend ReadOnly Property A4() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property A4_highligt_ecu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4 highligt ecu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property A4_highligt_int() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4 highligt int", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property A4_highligt_petrol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4 highligt petrol", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property A4_highligt_rail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4 highligt rail", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property A4_highligt_reduc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4 highligt reduc", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property A4_highligt_sl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4 highligt sl", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

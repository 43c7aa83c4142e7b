Option Strict On
Option Explicit On


Namespace My.Resources
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module grafica_bottoni
        
        Private resourceMan As Global.System.Resources.ResourceManager
        
        Private resourceCulture As Global.System.Globalization.CultureInfo
        
        '<summary>
        '  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RENTADEX.grafica_bottoni", GetType(grafica_bottoni).Assembly)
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
        Friend ReadOnly Property Analyse() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Analyse", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property ChartNew() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ChartNew", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Config() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Config", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Configpara() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Configpara", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Connect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Connect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Custom_Step() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Custom Step", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property decline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("decline", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property DisConnect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DisConnect", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Explore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Explore", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Fileopen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fileopen", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property filesave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("filesave", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Icon similar to (Icona).
        '</summary>
        Friend ReadOnly Property GRAPH01() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("GRAPH01", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Icon similar to (Icona).
        '</summary>
        Friend ReadOnly Property GRAPH07() As System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("GRAPH07", resourceCulture)
                Return CType(obj,System.Drawing.Icon)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property iddrawline_new() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("iddrawline_new", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property OK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OK", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pause", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Readecu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Readecu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property StatsGeneric() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StatsGeneric", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property StopDebugging() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("StopDebugging", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Wiz() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Wiz", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
        
        '<summary>
        '  Cerca una risorsa localizzata di tipo System.Drawing.Bitmap.
        '</summary>
        Friend ReadOnly Property Writeecu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Writeecu", resourceCulture)
                Return CType(obj,System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  Classe di risorse fortemente tipizzata per la ricerca di stringhe localizzate e così via.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Restituisce l'istanza di ResourceManager nella cache utilizzata da questa classe.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RENTADEX.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Esegue l'override della proprietà CurrentUICulture del thread corrente per tutte le
        '''  ricerche di risorse eseguite utilizzando questa classe di risorse fortemente tipizzata.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property
        Friend ReadOnly Property _5() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("_5", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A4_highligt() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4_highligt", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A4_highligt_ecu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4_highligt_ecu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A4_highligt_int() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4_highligt_int", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A4_highligt_petrol() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4_highligt_petrol", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A4_highligt_rail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4_highligt_rail", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A4_highligt_reduc() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4_highligt_reduc", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property A4_highligt_sl() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("A4_highligt_sl", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property calibratura() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("calibratura", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property CommGIF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("CommGIF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property commutatore() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("commutatore", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Connect() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Connect", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Connect1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Connect1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Custom_Step() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Custom_Step", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property decline() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("decline", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property DeleteFolderHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DeleteFolderHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ecusetid() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecusetid", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ecusetidfail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecusetidfail", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ecusetidok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecusetidok", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ecutest() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecutest", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ecutestfail() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecutestfail", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ecutestok() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ecutestok", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Fileopen() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Fileopen", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property filesave() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("filesave", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property FillDownHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FillDownHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property FillUpHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("FillUpHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property gear_32() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("gear_32", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Help", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property icoecuconn() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icoecuconn", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property icoecuconnsel() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icoecuconnsel", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property icoecuconnselpress() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("icoecuconnselpress", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property led_medio_blu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("led_medio_blu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property led_medio_giallo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("led_medio_giallo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property led_medio_rosso() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("led_medio_rosso", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property led_medio_verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("led_medio_verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property led_piccolo_blu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("led_piccolo_blu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property led_piccolo_giallo() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("led_piccolo_giallo", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property led_piccolo_grigio() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("led_piccolo_grigio", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property led_piccolo_grigio1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("led_piccolo_grigio1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property led_piccolo_rosso() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("led_piccolo_rosso", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property led_piccolo_verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("led_piccolo_verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property livello() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("livello", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property NewFolderHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NewFolderHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property NoAction() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("NoAction", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property OK() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OK", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property OK1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OK1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property OK2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("OK2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Pause() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Pause", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property PrintHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("PrintHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property quadrato_grande_rosso() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("quadrato_grande_rosso", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property quadrato_grande_verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("quadrato_grande_verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Readecu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Readecu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Readecu1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Readecu1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Readecu2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Readecu2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property ReadXLC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("ReadXLC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SETCONF() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SETCONF", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SETCONF1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SETCONF1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property SplashAnim() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("SplashAnim", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property TaskHS() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("TaskHS", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property triangolo_grande_verde() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("triangolo_grande_verde", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property VSFolder_open() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("VSFolder_open", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property wizard() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wizard", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property wizard1() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("wizard1", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Writeecu() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Writeecu", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property Writeecu2() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("Writeecu2", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
        Friend ReadOnly Property WriteXLC() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("WriteXLC", resourceCulture)
                Return CType(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace

Option Strict On
Option Explicit On

<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"), _
 Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
Friend Class MyResources

    Private Shared resourceMan As Global.System.Resources.ResourceManager

    Private Shared resourceCulture As Global.System.Globalization.CultureInfo

    Friend Sub New()
        MyBase.New()
    End Sub

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("RENTADEX.MyResources", GetType(MyResources).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property

    <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
    Friend Shared Property Culture() As Global.System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set(ByVal value As Global.System.Globalization.CultureInfo)
            resourceCulture = value
        End Set
    End Property
    Friend Shared ReadOnly Property _5() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("_5", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property A4() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("A4", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property A4_splash() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("A4_splash", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property gear_32() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("gear_32", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property gear_321() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("gear_321", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property GRAPH01() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("GRAPH01", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property GRAPH07() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("GRAPH07", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property GRAPH071() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("GRAPH071", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property ICOECU() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ICOECU", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property ICOPC() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ICOPC", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property NoAction1() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("NoAction1", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property OK() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("OK", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property OK1() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("OK1", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property quadrato_grande_verde() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("quadrato_grande_verde", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property Readecu() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Readecu", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property ReadXLC() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ReadXLC", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property StatsGeneric() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("StatsGeneric", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property Trend() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Trend", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property Wiz() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Wiz", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property Writeecu2() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("Writeecu2", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
    Friend Shared ReadOnly Property WriteXLC1() As Global.System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("WriteXLC1", resourceCulture)
            Return CType(obj, Global.System.Drawing.Bitmap)
        End Get
    End Property
End Class

' Designer-generated partial Windows Forms class that declares the editor's controls and the
' public state the rest of the form's code works with. The control fields are Friend WithEvents,
' so event handlers can attach to them through Handles clauses. The other fields hold chart
' overlay objects, a fixed sample buffer, integer parameters and flags. The constructor builds the
' controls through InitializeComponent. Dispose tears down the component container before the base
' form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RentaDex_InjCurveEditor
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form still disposes its own resources even if
        ' disposing the container throws.
        Try
            ' The container is touched only on an explicit Dispose call (disposing True) and only
            ' if one was created, so a Nothing container or a finalizer-path call skips it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods bind to these controls' events with Handles clauses, and Friend
    ''' exposes them to other code in the same assembly.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TJLAB As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents lambda As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TJ As System.Windows.Forms.Label
    Friend WithEvents RPM As System.Windows.Forms.Label
    Friend WithEvents MAP As System.Windows.Forms.Label
    Friend WithEvents Label50 As System.Windows.Forms.Label
    ''' <summary>
    ''' The chart control comes from the SysaVo.ChartFX library, the same library that supplies the
    ''' constant line, annotation and stripe fields below.
    ''' </summary>
    Friend WithEvents Chart2 As SysaVo.ChartFX.Chart
    Friend WithEvents HScrollBar1 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar2 As System.Windows.Forms.HScrollBar
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents HScrollBar3 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar4 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar5 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar6 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar7 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar8 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar9 As System.Windows.Forms.HScrollBar
    Friend WithEvents HScrollBar10 As System.Windows.Forms.HScrollBar
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents SCOMP As System.Windows.Forms.HScrollBar
    Friend WithEvents TCOMP As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents ST0 As System.Windows.Forms.HScrollBar
    Friend WithEvents S0 As System.Windows.Forms.HScrollBar
    Friend WithEvents TT0 As System.Windows.Forms.TextBox
    Friend WithEvents T0 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label

    ''' <summary>
    ''' Without New, these two constant lines hold Nothing until something assigns them, unlike the
    ''' annotation and stripes below, which are created with the form.
    ''' </summary>
    Public constantLine As SysaVo.ChartFX.ConstantLine
    Public constantLineH As SysaVo.ChartFX.ConstantLine
    Public chartannot As New SysaVo.ChartFX.Annotation.AnnotationX
    Public stripeint As New SysaVo.ChartFX.Stripe
    Public stripedrift As New SysaVo.ChartFX.Stripe
    ''' <summary>
    ''' A VB array bound of 15 gives 16 slots, indices 0 to 15. samplecount is a separate counter
    ''' that starts at 0.
    ''' </summary>
    Public samplelist(15) As IntX.sample
    Public samplecount As Integer
    ''' <summary>
    ''' Typed As Object and set to a boxed Integer 0, so any use of trimmer is late-bound.
    ''' </summary>
    Public trimmer As Object = 0
    Public lastpoint As New IntX.sample
    Public trimref As Boolean

    ''' <summary>
    ''' Class-level Dim fields are Private. The set with the sc suffix matches the other set except
    ''' for the last value: 5 against 3.
    ''' </summary>
    Dim tolleranzamapsc As Integer = 7
    Dim tolleranzarpmsc As Integer = 500
    Dim tolleranzainiezsc As Integer = 5
    Dim tolleranzamap As Integer = 7
    Dim tolleranzarpm As Integer = 500
    Dim tolleranzainiez As Integer = 3
    ''' <summary>
    ''' stabilita has no initializer, so it starts at 0.
    ''' </summary>
    Dim stabilita As Integer

    Public TMN As Integer
    ''' <summary>
    ''' Offset_par and Gain_par start at 128, while the neighbouring integer fields start at 0.
    ''' </summary>
    Public Offset_par As Integer = 128
    Public Gain_par As Integer = 128
    ''' <summary>
    ''' seg_0 to seg_d and trim_0 to trim_d form two matching sets of five, and every field in them
    ''' starts at 0.
    ''' </summary>
    Public seg_0 As Integer
    Public seg_a As Integer
    Public seg_b As Integer
    Public seg_c As Integer
    Public seg_d As Integer
    Public trim_0 As Integer
    Public trim_a As Integer
    Public trim_b As Integer
    Public trim_c As Integer
    Public trim_d As Integer
    Public op As Integer
    Public Comp As Integer
    ''' <summary>
    ''' firstload starts True, and trimref above starts False by default.
    ''' </summary>
    Public firstload As Boolean = True

    ''' <summary>
    ''' VB runs the field initializers above after the implicit base constructor call and before
    ''' this body. This means chartannot and both stripes already exist when InitializeComponent
    ''' creates the controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class

' Holds the state of a Windows Forms window: its designer controls (labels, dials, a chart, two
' timers, two fuel radio buttons) and the buffers, counters and tuning values kept between events.
' The constructor only builds the controls through InitializeComponent. Dispose releases the
' designer's component container and then hands off to the base form. The scan buffers have a
' fixed size, while the four full-load buffers are sized from ScanBuffLenght when the instance is
' created. The Public fields expose values that other code can read or set.
Imports System.ComponentModel
Imports RENTADEX.FunzioniComunicazioneEcu


Partial Public Class I6PCS_Acquisizione
    Inherits System.Windows.Forms.Form
    Private EsecuzioneAcquisizione As Boolean
    'integratore
    Private steps As Byte
    Private rpm As Integer

    ''' <summary>
    ''' The debugger steps over this constructor. Every control field stays Nothing until
    ''' InitializeComponent has run, so nothing may touch the controls before that call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'Overrides sub dispose so it can clean the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose (disposing True), and only when
        ' the designer created one. Finalization leaves managed objects alone, and the base call
        ' runs in both cases.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these fields receive their events.
    ''' Assigning a new control to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents ls8 As System.Windows.Forms.Label
    Friend WithEvents ls7 As System.Windows.Forms.Label
    Friend WithEvents ls3 As System.Windows.Forms.Label
    Friend WithEvents ls2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents eseguito As System.Windows.Forms.Label
    Friend WithEvents messaggio As System.Windows.Forms.Label
    Friend WithEvents Lsnow As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents groupbox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ls1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents L11 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents L16 As System.Windows.Forms.Label
    Friend WithEvents L15 As System.Windows.Forms.Label
    Friend WithEvents L14 As System.Windows.Forms.Label
    Friend WithEvents L13 As System.Windows.Forms.Label
    Friend WithEvents L12 As System.Windows.Forms.Label
    Friend WithEvents L17 As System.Windows.Forms.Label
    Friend WithEvents L46 As System.Windows.Forms.Label
    Friend WithEvents L45 As System.Windows.Forms.Label
    Friend WithEvents L44 As System.Windows.Forms.Label
    Friend WithEvents L43 As System.Windows.Forms.Label
    Friend WithEvents L42 As System.Windows.Forms.Label
    Friend WithEvents L41 As System.Windows.Forms.Label
    Friend WithEvents L37 As System.Windows.Forms.Label
    Friend WithEvents L36 As System.Windows.Forms.Label
    Friend WithEvents L35 As System.Windows.Forms.Label
    Friend WithEvents L34 As System.Windows.Forms.Label
    Friend WithEvents L33 As System.Windows.Forms.Label
    Friend WithEvents L32 As System.Windows.Forms.Label
    Friend WithEvents L31 As System.Windows.Forms.Label
    Friend WithEvents L27 As System.Windows.Forms.Label
    Friend WithEvents L26 As System.Windows.Forms.Label
    Friend WithEvents L25 As System.Windows.Forms.Label
    Friend WithEvents L24 As System.Windows.Forms.Label
    Friend WithEvents L23 As System.Windows.Forms.Label
    Friend WithEvents L22 As System.Windows.Forms.Label
    Friend WithEvents L21 As System.Windows.Forms.Label
    Friend WithEvents L47 As System.Windows.Forms.Label
    Friend WithEvents LC1 As System.Windows.Forms.Label
    Friend WithEvents LC6 As System.Windows.Forms.Label
    Friend WithEvents LC5 As System.Windows.Forms.Label
    Friend WithEvents LC4 As System.Windows.Forms.Label
    Friend WithEvents LC3 As System.Windows.Forms.Label
    Friend WithEvents LC2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents m2 As KineticaRT.Controls.Dial
    Friend WithEvents m1 As KineticaRT.Controls.Dial
    Friend WithEvents rpmmet As KineticaRT.Controls.Dial
    Friend WithEvents fp2 As System.Windows.Forms.PictureBox
    Friend WithEvents fp3 As System.Windows.Forms.PictureBox
    Friend WithEvents fp4 As System.Windows.Forms.PictureBox
    Friend WithEvents fp5 As System.Windows.Forms.PictureBox
    Friend WithEvents l01 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents fp1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents monitortempi As SysaVo.ChartFX.Chart
    Friend WithEvents CNGopt As System.Windows.Forms.RadioButton
    Friend WithEvents LPGopt As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label

    Private ContatoreScansioni As Short
    ''' <summary>
    ''' VB array bounds are inclusive, so each of these four arrays has 256 slots, indexed 0 to 255,
    ''' which covers any Byte index.
    ''' </summary>
    Private ArrayMap(255) As Byte 'vettore mappa
    Private ArrayRPM(255) As Short  'vettore rpm
    Private ArrayTInj(255) As Byte 'vettore tinj solo tempo apertura
    Private ArrayPgas(255) As Byte
    ''' <summary>
    ''' Changing this value after construction does not resize the full-load arrays below, because
    ''' they already exist by then.
    ''' </summary>
    Public ScanBuffLenght As Byte = 50
    Public TolleranzaDerivaCarico As Byte = 15
    Public TempoMinimoCarico As Byte = 20
    Public AcquisizBenzCaricoMapMin As Byte = 90
    Public PRESCALER2 As Integer
    ''' <summary>
    ''' Has 321 slots, indexed 0 to 320, which is more than a Byte index can reach.
    ''' </summary>
    Private ArrayPienoCarico(320) As Byte
    ''' <summary>
    ''' Field initializers run in declaration order, so ScanBuffLenght is already 50 here. Each of
    ''' the four full-load arrays therefore gets 51 slots, indexed 0 to 50.
    ''' </summary>
    Private ArrayPienoCarico2000(ScanBuffLenght) As Byte
    Private PienoCarico2000 As Byte
    Private PienoCarico2000Gas As Byte

    Private ArrayPienoCarico3000(ScanBuffLenght) As Byte
    Private PienoCarico3000 As Byte
    Private PienoCarico3000Gas As Byte

    Private ArrayPienoCarico4000(ScanBuffLenght) As Byte
    Private PienoCarico4000 As Byte
    Private PienoCarico4000Gas As Byte

    Private ArrayPienoCarico5000(ScanBuffLenght) As Byte
    Private PienoCarico5000 As Byte
    Private PienoCarico5000Gas As Byte

    ''' <summary>
    ''' Has 101 slots, indexed 0 to 100.
    ''' </summary>
    Private ArrayPressioneRiduttore(100) As Byte  'vettore Pgas
    Private PressioneMediaRiduttore As Short
    Private PressioneMediaRiduttoreST As Short

    Private ContPartScanReg As Integer  'variabile di appoggio

    Private CalibOk As Boolean = False

    'correttore PieniCarico
    Private counter2000 As Short
    ''' <summary>
    ''' Each of the four bands keeps its own counter, corrector, cursor and prescaler. Counters,
    ''' cursors and prescalers start at 0 and correctors at 100, and no field is shared between
    ''' bands.
    ''' </summary>
    Private counter3000 As Short
    Private counter4000 As Short
    Private counter5000 As Short
    Private correttore5000 As Short = 100
    Private correttore4000 As Short = 100
    Private correttore3000 As Short = 100
    Private correttore2000 As Short = 100
    Private cursore5000 As Short = 0
    Private cursore4000 As Short = 0
    Private cursore3000 As Short = 0
    Private cursore2000 As Short = 0
    Private presccorr5000 As Short = 0
    Private presccorr4000 As Short = 0
    Private presccorr3000 As Short = 0
    Private presccorr2000 As Short = 0
    Public RPMMinimo As Short
    Public MapMinimo As Byte
    Public MapRegim As Byte
    Public TInjMinimo As Byte
    ''' <summary>
    ''' Declared As Object with no initializer, this starts as Nothing. Arithmetic on an Object
    ''' field is resolved at run time, not at compile time.
    ''' </summary>
    Public IntGasMinimo As Object
    Public TInjMinimoGas As Byte
    Public TInjRegGas As Byte
    Public TInjMassimo As Byte
    Public RPMMassimo As Short
    Private WRcounter As Short = 0
    Public MediaPgas As Short
    ''' <summary>
    ''' Both integrators start as a boxed Integer 0. Any later assignment can change the type they
    ''' hold.
    ''' </summary>
    Public IntegratoreGas As Object = 0
    Public IntegratoreGas2 As Object = 0
    Public IntgasMinimoReg As Integer
    Private AttesaIntCalMin As Integer
    Private PrescalerCorrettore As Byte = 0 'reuisce 1secondo un campiinamento
    Private MediaTinjPC As Integer
    ''' <summary>
    ''' Has 11 slots, indexed 0 to 10.
    ''' </summary>
    Private VettoreTinjPC(10) As Byte

    ''' <summary>
    ''' Minimums start at 250 and maximums at 0, at opposite ends. A first reading between 0 and 250
    ''' therefore passes both a less-or-equal test against the minimum and a greater-or-equal test
    ''' against the maximum.
    ''' </summary>
    Private tminpet As Byte = 250
    Private tmaxpet As Byte = 0
    Private tmingas As Byte = 250
    Private tmaxgas As Byte = 0
    Private ctemp As Integer
    Public autocommsettata As Boolean
    Public prewait As Integer
    Public FIFIT As Boolean

End Class

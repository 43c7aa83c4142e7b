' Declares part of a Windows Forms window: its designer-managed controls, public text, byte and
' flag fields that other code can read and set, a native shell-launch declaration, and
' construction and disposal. Each field gets its default value as the object is built, and then
' the constructor runs InitializeComponent. Dispose first releases the components container when
' called with disposing set, then always hands off to the base form.
Imports System.ComponentModel
Imports System.Drawing

Partial Public Class RentaDex_Browser

    Inherits System.Windows.Forms.Form

    'please note, unique classes are splitted in several files.

#Region " Component Designer Generated Code "

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind event handlers to these controls; assigning a different
    ''' control to a field moves its handlers to that control.
    ''' </summary>
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PictureSystem As System.Windows.Forms.PictureBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents arcrep As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents ErrorProvider1 As ErrorProvider
    Friend WithEvents Button7 As Button
    Friend WithEvents Label16 As Label
    Friend WithEvents Button8 As Button
    Friend WithEvents Button9 As Button
    Friend WithEvents Button10 As Button
    Friend WithEvents Button11 As Button
    Friend WithEvents Timer3 As Timer
    Friend WithEvents Button12 As Button
    Friend WithEvents PictureBox10 As PictureBox
    Friend WithEvents Button13 As Button
    Friend WithEvents Timer4 As Timer
#End Region

    ''' <summary>
    ''' Every string field starts as an empty string rather than Nothing, so code can concatenate,
    ''' compare or measure it without a null check.
    ''' </summary>
    Public nomepropriet As String = ""
    Public cognomepropriet As String = ""
    Public marca As String = ""
    Public modello As String = ""
    Public versione As String = ""
    Public Testo As String = ""
    Public indirizzopropriet As String = ""
    Public cfpiva As String = ""
    Public ntel As String = ""
    Public email As String = ""
    Public IDECU As String = ""
    Public Datacoll As String = ""
    Public Collaudat As String = ""
    Public ECUVers As String = ""
    Public datinstall As String = ""
    Public installat As String = ""
    Public noteecu As String = ""
    Public targa As String = ""
    Public auto As String = ""
    ''' <summary>
    ''' Byte fields hold only 0 to 255; under Visual Basic's default integer overflow checks,
    ''' assigning a value outside that range raises an OverflowException instead of wrapping.
    ''' </summary>
    Public tcomm As Byte = 0
    Public tacomm As Byte = 0
    Public pcomm As Byte = 0
    Public pacomm As Byte = 0
    Public newf As Boolean = False
    Public interventi As String = ""
    Private load As Boolean = True
    Public BGCOL As Color = Color.LightSlateGray
    ''' <summary>
    ''' Each new browser creates its own RentaDex_Setwin instance during construction, before
    ''' InitializeComponent runs.
    ''' </summary>
    Public settaggio As New RentaDex_Setwin
    Private treeviewbusy As Boolean = False
    Public jumpreopen As Boolean = False
    Public currentsenderx As String = "Main Menu"

    ''' <summary>
    ''' Declared Ansi, so every string argument is converted to the system ANSI code page, and
    ''' characters outside it cannot reach the shell intact. A return value above 32 signals success
    ''' and smaller values are error codes. nShowCmd takes a Windows show-window value.
    ''' The strings go in only (LPStr), so vbNullString reaches the shell as a null pointer.
    ''' </summary>
    Public Declare Ansi Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" (ByVal hWnd As Integer, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpOperation As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpFile As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpParameters As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor, so stepping goes straight
    ''' into the code that follows it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only when disposing is True, meaning Dispose was called
        ' explicitly rather than from finalization.
        If disposing Then
            ' The components container may be Nothing, for example when no component was ever
            ' added to it, so it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base Dispose runs whether or not disposing is True, so the form's own handle and
        ' child controls are always released.
        MyBase.Dispose(disposing)
    End Sub

End Class

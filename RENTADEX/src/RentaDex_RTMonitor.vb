' Partial Windows Forms class that holds the form's state fields and its designer-declared
' controls. The constructor calls the base form constructor and then InitializeComponent. Dispose
' releases the components container before handing off to the base form.
Imports System.Timers
Imports Scripting
Imports KineticaRT.Controls
Imports KineticaRT.Channels
Imports SysaVo.ChartFX

Partial Public Class RentaDex_RTMonitor
	Inherits System.Windows.Forms.Form
	' costanti
	Private Const connection As Byte = 1
	''' <summary>
	''' Private Byte constants fixed at compile time; their values carry no meaning in this file.
	''' </summary>
	Private Const time As Byte = 2
	' variabili
	Public conshowstep, conshowpost As Integer
	' variabili
	Private dato As Char
	Private lpc As Byte
	Private play As Boolean
	''' <summary>
	''' VB array bounds are inclusive, so this is 3 by 101 Integers: first index 0 to 2, second 0 to
	''' 100.
	''' </summary>
	Private vettore_grafico2(2, 100) As Integer
	''' <summary>
	''' Created as part of the form's field initialization, so it exists for the form's whole
	''' lifetime.
	''' </summary>
	Public CHMap As New KineticaRT.Channels.Channel()
	Public lambdascale As Integer = 100
	Public DispColorOff As Color = Color.YellowGreen
	Public DispColorOn As Color = Color.GreenYellow
	''' <summary>
	''' A non-generic ArrayList stores items as Object, so readers must cast each entry back to its
	''' real type.
	''' </summary>
	Public DatalogData As New ArrayList()
	Public RECPOINT As Integer
	''' <summary>
	''' A class-level Dim is Private, like the fields above.
	''' </summary>
	Dim K As New Data.DataSet

#Region " Codice generato da Progettazione Windows Form "

	<System.Diagnostics.DebuggerNonUserCode()>
	Public Sub New()
		' VB runs field initializers such as CHMap, DatalogData and K right after MyBase.New. That
		' happens before InitializeComponent, so code it calls can already use them.
		MyBase.New()
		InitializeComponent()
	End Sub

	<System.Diagnostics.DebuggerNonUserCode()>
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		' Only an explicit Dispose (disposing True) releases the container, and the Nothing check
		' covers a form whose container was never created.
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		' The base form is disposed on every call, whether or not disposing is True.
		MyBase.Dispose(disposing)
	End Sub

	'Richiesto da Progettazione Windows Form
	Private components As System.ComponentModel.IContainer

	''' <summary>
	''' WithEvents lets handlers bind with Handles clauses. Friend exposes the controls to the rest
	''' of the assembly.
	''' </summary>
	Friend WithEvents c4 As System.Windows.Forms.Label
	Friend WithEvents c3 As System.Windows.Forms.Label
	Friend WithEvents c2 As System.Windows.Forms.Label
	Friend WithEvents c1 As System.Windows.Forms.Label
	Friend WithEvents ComboBox1 As ComboBox
	Friend WithEvents Label1 As Label
	Friend WithEvents Label15 As Label
	Friend WithEvents Label13 As Label
	Friend WithEvents Label12 As Label
	Friend WithEvents monitor_iniezione As SysaVo.ChartFX.Chart
	Friend WithEvents frame_display_principale As GroupBox
	Friend WithEvents p2sc As Label
	Friend WithEvents PictureBox6 As PictureBox
	Friend WithEvents PictureBox5 As PictureBox
	Friend WithEvents Label45 As Label
	Friend WithEvents monitor_segnali As SysaVo.ChartFX.Chart
	Friend WithEvents Frequenza As NumericUpDown
	Friend WithEvents e_voltmetro_batt As System.Windows.Forms.Label
	Friend WithEvents led_vbatt As System.Windows.Forms.PictureBox
	Friend WithEvents voltmetro_batteria As KineticaRT.Controls.Dial
	Friend WithEvents termometro_sk As KineticaRT.Controls.Dial
	Friend WithEvents GroupBox2 As GroupBox
	Friend WithEvents e_termometro_sk As Label
	Friend WithEvents Label3 As Label
	Friend WithEvents Button4 As Button
	Friend WithEvents Chart2 As SysaVo.ChartFX.Chart
	Friend WithEvents Label7 As Label
	Friend WithEvents Label6 As Label
	Friend WithEvents Label5 As Label
	Friend WithEvents Label4 As Label
	Friend WithEvents CheckBox8 As CheckBox
	Friend WithEvents CheckBox7 As CheckBox
	Friend WithEvents CheckBox5 As CheckBox
	Friend WithEvents CheckBox6 As CheckBox
	Friend WithEvents CheckBox2 As CheckBox
	Friend WithEvents CheckBox1 As CheckBox
	Friend WithEvents CheckBox3 As CheckBox
	Friend WithEvents CheckedListBox1 As CheckedListBox
	Friend WithEvents Label8 As Label
	Friend WithEvents CheckBox11 As CheckBox
	Friend WithEvents GroupBox1 As GroupBox
	Friend WithEvents CheckBox14 As CheckBox
	Friend WithEvents CheckBox13 As CheckBox
	Friend WithEvents CheckBox12 As CheckBox
	Friend WithEvents GroupBox3 As GroupBox
	Friend WithEvents Button7 As Button
	Friend WithEvents CheckBox4 As CheckBox
	Friend WithEvents led_termometro_sk As PictureBox
	Friend WithEvents CheckBox10 As CheckBox
	Friend WithEvents load_frame As GroupBox
	Friend WithEvents LogoBox As PictureBox
	Friend WithEvents Label11 As Label
	Friend WithEvents Label10 As Label
	Friend WithEvents Label2 As Label
	Friend WithEvents Label17 As Label
	Friend WithEvents Label14 As Label
	Friend WithEvents HelpProvider1 As HelpProvider
	Friend WithEvents CheckBox9 As CheckBox
	Friend WithEvents SaveFile As SaveFileDialog
	Friend WithEvents Label18 As Label
	Friend WithEvents Label19 As Label
	Friend WithEvents Label20 As Label
	Friend WithEvents Label21 As Label
	Friend WithEvents Label22 As Label
	Friend WithEvents Label23 As Label
	Friend WithEvents Label24 As Label
	Friend WithEvents Label25 As Label
	Friend WithEvents Label26 As Label
	Friend WithEvents def As PictureBox

#End Region

End Class

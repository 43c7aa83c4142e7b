' Declares the state of a Windows Forms settings window: the controls it hosts, a few public
' fields that other code reads or sets on a form instance, and private constants for status text,
' connection modes and status-bar panel numbers. The control fields are Friend WithEvents, so any
' event handler of this class can attach to them with a Handles clause, and code anywhere in the
' same assembly can reach them. A handler bound this way follows whatever object the field
' currently holds, so assigning a new control to a field moves its handlers to that control. The
' public fields carry values per form instance, not per application, and each starts at its type's
' default until some code assigns it.
Imports System.IO
Imports System.IO.Ports
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports System.Environment
Imports System.ComponentModel
Imports System.Math

Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds Nothing until it is assigned; an IContainer disposes every component added to it when
    ''' it is disposed itself, so anything placed in it shares that lifetime.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents Box_presscomm As System.Windows.Forms.GroupBox
    Friend WithEvents Slivr As System.Windows.Forms.TextBox
    ''' <summary>
    ''' ShowDialog returns a DialogResult, and SelectedPath is only meaningful as the user's choice
    ''' when that result is OK.
    ''' </summary>
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Box_inj As System.Windows.Forms.GroupBox
    Friend WithEvents OpenFileInjButton As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents SaveFileInjButton As System.Windows.Forms.Button
    Friend WithEvents label_TSU As System.Windows.Forms.Label
    Friend WithEvents Label_Duty_Cycle As System.Windows.Forms.Label
    Friend WithEvents Label_Frequenza As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents eplab6 As System.Windows.Forms.Label
    Friend WithEvents eplab5 As System.Windows.Forms.Label
    Friend WithEvents eplab3 As System.Windows.Forms.Label
    Friend WithEvents eplab4 As System.Windows.Forms.Label
    Friend WithEvents eplab2 As System.Windows.Forms.Label
    Friend WithEvents eplab1 As System.Windows.Forms.Label
    Friend WithEvents labelmapgas As System.Windows.Forms.Label
    Friend WithEvents labelpmin As System.Windows.Forms.Label
    Friend WithEvents Labeltmin As System.Windows.Forms.Label
    Friend WithEvents Labeltmin4gas As System.Windows.Forms.Label
    Friend WithEvents Labelsl1 As System.Windows.Forms.Label
    Friend WithEvents Labelsl2 As System.Windows.Forms.Label
    Friend WithEvents Labelsl3 As System.Windows.Forms.Label
    Friend WithEvents Labelsl4 As System.Windows.Forms.Label
    Friend WithEvents Box_tempcom As System.Windows.Forms.GroupBox
    Friend WithEvents tempunit1 As System.Windows.Forms.Label
    Friend WithEvents tempunit2 As System.Windows.Forms.Label
    ''' <summary>
    ''' Visual Basic identifiers are case-insensitive, so tcomm and Tcomm_f stay distinct only
    ''' because of the suffix, and a new member named TCOMM would clash with tcomm.
    ''' </summary>
    Friend WithEvents tacomm As System.Windows.Forms.ComboBox
    Friend WithEvents tcomm As System.Windows.Forms.ComboBox
    Friend WithEvents tacomm_f As System.Windows.Forms.CheckBox
    Friend WithEvents Tcomm_f As System.Windows.Forms.CheckBox
    Friend WithEvents Box_interfaccia As System.Windows.Forms.GroupBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    ''' <summary>
    ''' Unlike radio buttons, these two check boxes are independent, so both, either or neither can
    ''' be checked at the same time.
    ''' </summary>
    Friend WithEvents int_led As System.Windows.Forms.CheckBox
    Friend WithEvents int_lcd As System.Windows.Forms.CheckBox
    Friend WithEvents Box_livello As System.Windows.Forms.GroupBox
    Friend WithEvents Directorysetbutton As System.Windows.Forms.Button
    Friend WithEvents SaveFileLevelButton As System.Windows.Forms.Button
    Friend WithEvents OpenFileLevelButton As System.Windows.Forms.Button
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    ''' <summary>
    ''' Despite its prefix this is a Label, so code can set its Text but it offers no selection or
    ''' checked state.
    ''' </summary>
    Friend WithEvents CB_segnale_impostato As System.Windows.Forms.Label
    ''' <summary>
    ''' SelectedIndex is -1 and SelectedItem is Nothing while no entry is chosen, so reading a
    ''' choice must handle that case first.
    ''' </summary>
    Friend WithEvents ComboSliv As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox16 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Each of these combo boxes reports SelectedIndex -1 when empty or unselected, the same as
    ''' ComboSliv.
    ''' </summary>
    Friend WithEvents ComboBox25 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox24 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox23 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox22 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox20 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox19 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox7 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox4 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox3 As System.Windows.Forms.CheckBox
    Friend WithEvents ComboBox18 As System.Windows.Forms.ComboBox
    Friend WithEvents CheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents GroupBox15 As System.Windows.Forms.GroupBox
    Friend WithEvents sounden As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Radio buttons with AutoCheck set clear each other only when they share the same parent
    ''' container, which is what keeps exactly one of Politone and Monotone checked.
    ''' </summary>
    Friend WithEvents Politone As System.Windows.Forms.RadioButton
    Friend WithEvents Monotone As System.Windows.Forms.RadioButton
    Friend WithEvents BoxDiagnosi As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents lb As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox26 As System.Windows.Forms.GroupBox
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBox10 As System.Windows.Forms.CheckBox
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    ''' <summary>
    ''' Setting Value outside the Minimum to Maximum range throws ArgumentOutOfRangeException, so a
    ''' computed progress value has to be clamped first. For example, with Maximum 100, a value of
    ''' 101 throws.
    ''' </summary>
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents cbckfw As System.Windows.Forms.CheckBox
    Friend WithEvents cbtcsu As System.Windows.Forms.CheckBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Like the progress bar, Value must lie between Minimum and Maximum or the setter throws, so
    ''' values loaded from a file need range checks.
    ''' </summary>
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    Friend WithEvents Label131 As System.Windows.Forms.Label
    Friend WithEvents Label130 As System.Windows.Forms.Label
    Friend WithEvents Label129 As System.Windows.Forms.Label
    Friend WithEvents GroupBox23 As System.Windows.Forms.GroupBox
    Friend WithEvents l3 As System.Windows.Forms.PictureBox
    Friend WithEvents l2 As System.Windows.Forms.PictureBox
    Friend WithEvents l1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label132 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    ''' <summary>
    ''' Whether Text includes the mask's literal and prompt characters depends on TextMaskFormat,
    ''' and MaskCompleted tells whether every required position has been filled.
    ''' </summary>
    Friend WithEvents MaskedTextBox1 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox27 As System.Windows.Forms.GroupBox
    Friend WithEvents Label137 As System.Windows.Forms.Label
    Friend WithEvents Label138 As System.Windows.Forms.Label
    Friend WithEvents Label135 As System.Windows.Forms.Label
    Friend WithEvents Label136 As System.Windows.Forms.Label
    Friend WithEvents Label133 As System.Windows.Forms.Label
    Friend WithEvents Label134 As System.Windows.Forms.Label
    Friend WithEvents Label139 As System.Windows.Forms.Label
    Friend WithEvents Label140 As System.Windows.Forms.Label
    Friend WithEvents GroupBox28 As System.Windows.Forms.GroupBox
    Friend WithEvents Label143 As System.Windows.Forms.Label
    Friend WithEvents Label144 As System.Windows.Forms.Label
    Friend WithEvents Label145 As System.Windows.Forms.Label
    Friend WithEvents Label146 As System.Windows.Forms.Label
    Friend WithEvents Label147 As System.Windows.Forms.Label
    Friend WithEvents Label148 As System.Windows.Forms.Label
    Friend WithEvents CheckBox14 As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox30 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox29 As System.Windows.Forms.GroupBox
    Friend WithEvents Label141 As System.Windows.Forms.Label
    Friend WithEvents Label142 As System.Windows.Forms.Label
    Friend WithEvents GroupBox31 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox35 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox33 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox37 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox36 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Both fields are TextBoxes even though they are named as labels, so the user can edit them
    ''' unless ReadOnly is set.
    ''' </summary>
    Friend WithEvents label149 As System.Windows.Forms.TextBox
    Friend WithEvents label74 As System.Windows.Forms.TextBox
    Friend WithEvents Label150 As System.Windows.Forms.Label
    Friend WithEvents GroupBox24 As System.Windows.Forms.GroupBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox47 As System.Windows.Forms.TextBox
    Friend WithEvents Label128 As System.Windows.Forms.Label
    Friend WithEvents Label111 As System.Windows.Forms.Label
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Label112 As System.Windows.Forms.Label
    Friend WithEvents Label113 As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents Label116 As System.Windows.Forms.Label
    Friend WithEvents Label117 As System.Windows.Forms.Label
    Friend WithEvents Label118 As System.Windows.Forms.Label
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label119 As System.Windows.Forms.Label
    Friend WithEvents Label120 As System.Windows.Forms.Label
    Friend WithEvents Label121 As System.Windows.Forms.Label
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents Label123 As System.Windows.Forms.Label
    Friend WithEvents GroupBox39 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox38 As System.Windows.Forms.GroupBox
    Friend WithEvents CheckBox15 As System.Windows.Forms.CheckBox
    Friend WithEvents Label95 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' A HelpProvider attaches help strings or help topics to individual controls and shows them
    ''' when the user presses F1 while that control has focus.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents Label69 As System.Windows.Forms.Label
    ''' <summary>
    ''' A Windows Forms timer raises Tick on the UI thread, so its handler can touch controls
    ''' directly but blocks the window while it runs. It raises nothing until Enabled is set or
    ''' Start is called.
    ''' </summary>
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents signvalx As System.Windows.Forms.Label
    Friend WithEvents Label127 As System.Windows.Forms.Label
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox

    ''' <summary>
    ''' Public, so any code holding a reference to this form can read or replace it; it holds its
    ''' type's default until assigned.
    ''' </summary>
    Public TargetSignal As IntX.segnale
    ''' <summary>
    ''' Starts as Nothing, so calling a member such as Length before assignment throws
    ''' NullReferenceException. Visual Basic's = operator, however, treats Nothing as equal to an
    ''' empty string.
    ''' </summary>
    Public target As String

    'Declariamo le costanti per il monitoring della comunicazione con la RS232 
    Const STATUS_NOT_CON As String = "Not connected..."
    ''' <summary>
    ''' Begins with a space, so text joined in front of it needs no separator of its own. It is a
    ''' different value from STATUS_FOUND_DEVICE, and the two are not interchangeable.
    ''' </summary>
    Const STATUS_DEVICE_FOUND As String = " detected..."
    Const STATUS_DATA_FILE_NOT_FOUND As String = "Data file not found..."
    Const STATUS_FAILED_TO_OPEN_PORT As String = "Failed to open port..."
    Const STATUS_NO_VERSION_INFO As String = "No firmware version available..."
    Const STATUS_FOUND_DEVICE As String = "Device found..."
    Const STATUS_READ_FAILURE As String = "Failed to read device..."
    Const STATUS_WRITE_FAILURE As String = "Failed to write device..."
    Const STATUS_ABORT As String = "Operation aborted..."
    Const STATUS_FINISHED As String = "Finished operation..."
    Const STATUS_VERIFY_ERROR As String = "Verify error received..."
    Const STATUS_RUNMODE_SET As String = "Run mode is set..."
    ''' <summary>
    ''' The three HEX import messages are distinct, so a caller can tell a badly padded file apart
    ''' from one rejected outright as invalid.
    ''' </summary>
    Const STATUS_HEX_FORMAT As String = "HEX file not padded properly..."
    Const STATUS_HEX_IMPORTED As String = "HEX file imported..."
    Const STATUS_INVALID_HEX As String = "Invalid HEX file..."
    Const STATUS_HEX_EXPORTED As String = "HEX file exported..."

    'processor info menu options
    Const MODE_NOT_CONNECTED As Short = 0
    Const MODE_CONNECTED_IDLE As Short = 1
    Const MODE_WORKING As Short = 2

    'Status Bar
    Const PANEL_STATUS As Short = 1
    Const PANEL_FWVER As Short = 2
    Const PANEL_DEVICE As Short = 3
    Const PANEL_PORT As Short = 4
    Const PANEL_BITRATE As Short = 5
    ''' <summary>
    ''' Defaults to False, so the form reads as error-free until code sets the flag. A True left by
    ''' an earlier check stays set until code clears it.
    ''' </summary>
    Public errorflag As Boolean 'Serve per sapere se durante fse di test dell'ingresso in setup c'è stato o meno un errore 
    ''' <summary>
    ''' Public and initially False; any holder of the form reference can set it.
    ''' </summary>
    Public slivcombochbypg As Boolean
    ''' <summary>
    ''' Separate from target even though the names overlap. It starts as Nothing under the same
    ''' rules as target.
    ''' </summary>
    Public Target_device As String

End Class

' Runs the main browser window's lifecycle. Load reads the INI settings and applies
' edition-specific branding. It then fills the language list, sets the window title and initial
' IntX state, and builds the browser tree and the XLC list. Activated rebuilds the tree menu only
' when another part of the program has raised a flag for it. Closing saves the INI settings and
' ends the application. RefreshBrowserForm reapplies translated texts, and ShowConfig opens the
' XLC viewer on a given file.
Imports System.Data.OleDb
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.IO
Imports System.IO.StringReader
Partial Public Class RentaDex_Browser

    Inherits System.Windows.Forms.Form

    Public WithEvents LinkLabel3 As System.Windows.Forms.LinkLabel
    Public WithEvents LinkLabel8 As System.Windows.Forms.LinkLabel
    Public WithEvents Tab3 As System.Windows.Forms.TabPage
    Public WithEvents LinkLabel9 As System.Windows.Forms.LinkLabel
    Public WithEvents linktv As System.Windows.Forms.LinkLabel
    Public WithEvents TreeView1 As System.Windows.Forms.TreeView

    ''' <summary>
    ''' The flag is cleared before menubrowserbuild runs, so one request causes one rebuild, and a
    ''' request raised later is handled on the next activation.
    ''' </summary>
    Private Sub I6PCS_Browser_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated

        IntX.modalita = "Idle"
        If Variabili_applicazione.TreeViewUpdateRequest = True Then
            Variabili_applicazione.TreeViewUpdateRequest = False
            menubrowserbuild()
        End If

    End Sub

    Private Sub RentaDex_Browser_Deactivate(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Deactivate

    End Sub


    Private Sub I6PCS_Browser_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Settings are saved on every closing pass. When Application.Exit closes this window
        ' again, INISave can therefore run a second time.
        INI.INISave()
        ' Application.Exit closes this window again (reason ApplicationExitCall); under Mono it has
        ' no guard against being re-entered from here.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub


    Public Sub I6PCS_Browser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' INI settings are opened before any of the setup below reads application variables.
        INI.INIOpen()

        ' Hidden by default; only the Quatero, Daldania, BELRILIN and MG Fenbero checks below
        ' show them again.
        linktv.Visible = False
        PictureBox10.Visible = False

        ' The CALRANEX edition also recolours the load frames of the chart and real-time monitor
        ' forms, and blanks both the text and the tag of Label12.
        If Variabili_applicazione.VarApp.versione = "CALRANEX" Then
            Panel2.BackColor = Color.MidnightBlue
            BGCOL = Color.MidnightBlue
            PictureSystem.Image = Variabili_applicazione.VarApp.highligt
            PictureSystem.BackColor = Color.MidnightBlue
            micrologobox.Image = Variabili_applicazione.VarApp.micrologo
            Me.Refresh()
            RentaDex_Chart.load_frame.BackColor = Color.MidnightBlue
            RentaDex_RTMonitor.load_frame.BackColor = Color.MidnightBlue
            Label12.Text = ""
            Label12.Tag = ""
        End If

        If Variabili_applicazione.VarApp.versione = "Quatero" Then
            micrologobox.Visible = False
            Label12.Visible = False
            ' The link and its picture sit side by side, with the picture 35 pixels to the left.
            ' BELRILIN and MG Fenbero reuse these same positions.
            linktv.Location = New Point(386, 100)
            linktv.Visible = True
            linktv.Text = "Quatero on line"
            PictureBox10.Location = New Point(351, 100)
            PictureBox10.Visible = True
        End If
        ' Daldania keeps the designer position and text of linktv and PictureBox10.
        If Variabili_applicazione.VarApp.versione = "Daldania" Then
            micrologobox.Visible = False
            Label12.Visible = False
            linktv.Visible = True
            PictureBox10.Visible = True
        End If
        ' Unlike Quatero and Daldania, BELRILIN and MG Fenbero leave micrologobox and Label12
        ' visible.
        If Variabili_applicazione.VarApp.versione = "BELRILIN" Then
            linktv.Visible = True
            linktv.Location = New Point(386, 100)
            linktv.Text = "BELRILIN assistenza"
            PictureBox10.Location = New Point(351, 100)
            PictureBox10.Visible = True
        End If
        If Variabili_applicazione.VarApp.versione = "MG Fenbero" Then
            linktv.Visible = True
            linktv.Location = New Point(386, 100)
            linktv.Text = "MG assistenza"
            PictureBox10.Location = New Point(351, 100)
            PictureBox10.Visible = True
        End If
        ComboBox1.Items.Clear()
        ComboBox1.Items.AddRange(Variabili_applicazione.OttieniLingueDisponibili())

        ' Until an ECU is identified, its identity shows the localized "no ECU" word.
        IntX.ECU.identita.valore = Languages.GetWord("NoneEcu")
        ' The title joins the application name, edition, version, localized title and user name.
        ' RefreshBrowserForm rebuilds the same string after a language change.
        Me.Text = Variabili_applicazione.VarApp.nome_applicazione + " " + Variabili_applicazione.VarApp.versione + Variabili_applicazione.versioneapplicazione + Languages.GetWord("TitMain") + "  (" + Variabili_applicazione.utente + ")->"
        Me.menu_principale()

        Me.Icon = Variabili_applicazione.VarApp.Icon
        Me.LogoBox.Image = Variabili_applicazione.VarApp.LogoProd.Image
        Me.Panel1.BackColor = Variabili_applicazione.VarApp.BackColor
        Me.Titolo.BackColor = Variabili_applicazione.VarApp.BackColor
        Me.ECULABEL.BackColor = Variabili_applicazione.VarApp.BackColor
        Me.Panel1.ForeColor = Variabili_applicazione.VarApp.Label1.ForeColor
        Me.Titolo.ForeColor = Variabili_applicazione.VarApp.Label1.ForeColor
        Me.ECULABEL.ForeColor = Variabili_applicazione.VarApp.Label1.ForeColor
        Me.ComboBox1.SelectedItem = Variabili_applicazione.LangFile

        Variabili_applicazione.lat_time = 20
        RicercaPorte()


        ' This needs RicercaPorte to have left at least one entry in PortBox; with an empty list,
        ' index 0 throws.
        PortBox.SelectedIndex = 0

        Variabili_applicazione.iniettore_osservato = 1
        IntX.modalita = "Idle"
        IntX.RefreshTimer.Enabled = True
        IntX.FreqRTM = 40


        Dim RowT As New TreeNode
        Dim RowP As New TreeNode
        RowT.ImageIndex = 0
        RowT.SelectedImageIndex = 0
        Dim TT As String
        TT = Variabili_applicazione.FexpPath
        RowT.Text = TT
        ' The empty child gives the node an expand marker before its real children exist.
        RowT.Nodes.Add("")
        RadioButton1.Checked = True
        ' "ByBrand" matches the radio button checked just above, so the grouping mode and the UI
        ' agree before the tree is built.
        Variabili_applicazione.AexpMod = "ByBrand"

        RefreshBrowserForm()
        Me.menubrowserbuild()

        Me.Refresh()
        ' Auto-connection is not done inline; it is left to Timer2, whose ticks can only run after
        ' Load returns.
        If Variabili_applicazione.StartupAutoConnection = True Then
            Timer2.Enabled = True
        End If
        load = False


        TreeView1.ExpandAll()

        AEXPBuildXLC()


    End Sub

    ''' <summary>
    ''' "gas" switches to petrol and "pet" switches to gas. Any other description, including an
    ''' unknown state, falls back to petrol.
    ''' </summary>
    Public Shared Sub switchfeed()

        Select Case IntX.commutatore.DescrizioneStato.valore
            Case "gas"  'carbu
                IntX.SwitchPet()
            Case "pet"
                IntX.SwitchGasEESet()
            Case Else
                IntX.SwitchPet()
        End Select


    End Sub

    ''' <summary>
    ''' The form is disabled while its texts are rewritten, so no input is handled halfway through.
    ''' Items 0 and 1 of the context menu must exist.
    ''' </summary>
    Public Sub RefreshBrowserForm()

        Me.Enabled = False
        Languages.RefreshForm(Me, ToolTip1)

        Me.Text = Variabili_applicazione.VarApp.nome_applicazione + " " + Variabili_applicazione.VarApp.versione + Variabili_applicazione.versioneapplicazione + Languages.GetWord("TitMain") + "  (" + Variabili_applicazione.utente + ")->"
        ContextMenuStrip1.Items(0).Text = Languages.GetWord("OpenConfButtonCM")
        ContextMenuStrip1.Items(1).Text = Languages.GetWord("DeleteConfButtonCM")
        AEXPBuildXLC()
        Me.Enabled = True
    End Sub

    Public Sub ShowConfig(ByVal File As String)

        ' If the viewer was open, Close disposes it, and the next default-instance reference
        ' creates a fresh viewer. That viewer gets TARGETFILE before Show.
        XLCViewer.Close()
        XLCViewer.TARGETFILE = File
        XLCViewer.TopLevel = True
        XLCViewer.TopMost = True
        XLCViewer.BringToFront()
        XLCViewer.Show()
        XLCViewer.Button1.Visible = True

    End Sub

End Class

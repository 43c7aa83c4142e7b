' Drives the main browser window: a string-keyed dispatcher (menu_drive) turns the tag of a
' clicked link or picture into a submenu rebuild, an editor window or a settings window, and hands
' any unknown key to the Windows shell. Helper routines show, hide or clear the fixed slots of
' links, pictures, labels and boxes that the menu builders fill. A timer rebuilds the status bar,
' switch-state colour, connection LED and button enabling on every tick from the shared IntX,
' VarApp and connection flags. The connect button toggles the link, then replays the last
' top-level menu and rebuilds the tree.
Imports ChartFX.WinForms
Imports System.Data.SqlClient
Imports System.IO
Imports System.Threading

Partial Public Class RentaDex_Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Central menu dispatcher: senderx is a link tag such as "Feed System" or "Back".
    ''' IntX.commbusy is raised for the whole call and lowered after the Try block, so it is cleared
    ''' even when a branch throws, because the exception is caught and dropped. Only the top-level
    ''' menus (Main Menu, a matched Back, Management System, Feed System) record currentsenderx,
    ''' which PulsanteSetupComEx_Click replays after a connection change.
    ''' </summary>
    Sub menu_drive(ByVal senderx As String)
        Dim indietro As String

        IntX.commbusy = True

        ' Every call first resets the chart type to the base map, so only the Basemap branches
        ' leave it meaningfully set.
        tipo_grafico = "mappa_base"
        'meccanismo delle freccie "indietro"
        indietro = Titolo.Tag
        Label1.Visible = False

        Try
            Select Case senderx
                Case "Main Menu"
                    menu_principale()
                    currentsenderx = senderx
                Case "Back"
                    ' Back from a first-level menu returns to the main menu, and from Petrol or
                    ' Gas to the feed-system menu; any other title tag matches no case, so nothing
                    ' is redrawn and currentsenderx keeps its old value.
                    Select Case indietro
                        Case "Management System", "Feed System", "ECU Parameters", "About", "Diagrams"
                            menu_principale()
                            currentsenderx = senderx
                        Case "Feed System Petrol", "Feed System Gas"
                            menu_alimentazione()
                            currentsenderx = senderx
                    End Select
                Case "Management System"
                    menu_gestione()
                    currentsenderx = senderx
                Case "Feed System"
                    menu_alimentazione()
                    currentsenderx = senderx
                Case "ECU Parameters"
                    menu_parecu()
                Case "Real Time Monitor"
                    ' The monitor is shown and its chart reset only if its form has not been
                    ' disposed; otherwise this click does nothing.
                    If Not RentaDex_RTMonitor.IsDisposed Then
                        RentaDex_RTMonitor.Show()
                        RentaDex_RTMonitor.resetchart()
                    End If
                Case "Diagrams"
                    menu_schemi()

                Case "About"
                    menu_about()
                Case "TestPanel"
                    menu_testpanel()
                Case "Exit"
                    If MsgBox(Languages.GetWord("ExitAsk"), vbYesNo, Languages.GetWord("Exit")) = vbYes Then
                        Application.Exit()
                    End If
                Case "Application Setup"
                    Variabili_applicazione.settarget = "AppSetup"
                    setwinopen()
                Case "Diagnosis"

                    ' In the "NITRO OXID" edition the highlight images come from VarApp; every
                    ' other edition uses the built-in A4 resources. The same choice repeats in the
                    ' Switching, Level indication and Pressure reducer branches.
                    If VarApp.versione = "NITRO OXID" Then
                        PictureSystem.Image = VarApp.highligt_ecu

                    Else
                        PictureSystem.Image = My.Resources.grafica_auto.A4_highligt_ecu
                    End If

                    ' Branches that open the shared settings window assign settarget first and
                    ' then call setwinopen, so the window knows which page to show.
                    settarget = "diagnosi"
                    setwinopen()
                Case "Identity"
                    settarget = "ecuparam"
                    setwinopen()
                Case "Fitting data"
                    settarget = "datinstall"
                    setwinopen()
                Case "Firmware"
                    settarget = "firmware"
                    setwinopen()
                Case "Switching"
                    settarget = "comm"
                    setwinopen()
                    If VarApp.versione = "NITRO OXID" Then
                        PictureSystem.Image = VarApp.highligt
                    Else
                        PictureSystem.Image = My.Resources.grafica_auto.A4_highligt_ecu
                    End If

                Case "Level indication"
                    settarget = "livello"

                    setwinopen()
                    If VarApp.versione = "NITRO OXID" Then
                        PictureSystem.Image = VarApp.highligt_sl
                    Else
                        PictureSystem.Image = My.Resources.grafica_auto.A4_highligt_sl
                    End If

                Case "Acoustic support"
                    settarget = "acustico"
                    setwinopen()
                Case "Sensors settings"
                    settarget = "sens"
                    setwinopen()
                Case "Petrol"
                    menu_benzina()
                Case "Gas"
                    menu_gas()
                Case "Calibration"
                    ' TopMost, Show, then BringToFront keeps the editor above the browser even
                    ' when it was already open behind it.
                    I6PCS_Acquisizione.TopMost = True
                    I6PCS_Acquisizione.Show()
                    I6PCS_Acquisizione.BringToFront()
                Case "Channels"
                    settarget = "canalizz"
                    setwinopen()
                Case "Basemap"
                    tipo_grafico = "mappa_base"
                    RentaDex_Chart.TopMost = True
                    RentaDex_Chart.Show()
                    RentaDex_Chart.BringToFront()
                Case "BasemapPlus"
                    tipo_grafico = "mappa_base"
                    RentaDex_InjCurveEditor.TopMost = True
                    RentaDex_InjCurveEditor.Show()
                    RentaDex_InjCurveEditor.BringToFront()
                Case "Injector type"
                    settarget = "ginj"
                    setwinopen()
                Case "Pressure compensatory"
                    settarget = "CPG"
                    setwinopen()

                Case "MapInt"
                    settarget = "MapInt"
                    setwinopen()

                Case "TempInt"
                    settarget = "TempInt"
                    setwinopen()

                Case "RPMInt"
                    settarget = "RPMInt"
                    setwinopen()

                Case "MatrInt"

                    ' Unlike the other interpolation entries, this one shows its own form directly
                    ' and assigns settarget afterwards, without calling setwinopen.
                    MatrixIntFrm.Show()
                    MatrixIntFrm.BringToFront()
                    settarget = "MatrixInt"

                Case "Pressure reducer"
                    If VarApp.versione = "NITRO OXID" Then
                        PictureSystem.Image = VarApp.highligt_reduc
                    Else
                        PictureSystem.Image = My.Resources.grafica_auto.A4_highligt_reduc
                    End If
                    settarget = "ridutt"
                    setwinopen()

                Case Else
                    ' Any tag not matched above is passed to the shell, so a tag holding a URL or
                    ' file path opens in its associated program.
                    GoURL(senderx)
            End Select

        Catch ex As Exception
        End Try
        IntX.commbusy = False
    End Sub
    ''' <summary>
    ''' Opens DestUrl through the Win32 ShellExecute with no verb, so the default action applies, in
    ''' a normal window; the raw ShellExecute result is returned, where values above 32 mean
    ''' success.
    ''' </summary>
    Public Function GoURL(ByVal DestUrl As String) As Long
        Const SW_SHOWNORMAL As Integer = 1
        Return ShellExecute(0, vbNullString, DestUrl, vbNullString, vbNullString, SW_SHOWNORMAL)
    End Function

    ''' <summary>
    ''' Clears link slots 1 to 7 and LinkLabel9 and hides their pictures, leaving slot 8 as the Back
    ''' entry with image 2 of ListaImmagini, so clicking it or its picture sends "Back" to
    ''' menu_drive.
    ''' </summary>
    Sub reset_link_pic()

        LinkLabel1.Text = ""
        PictureBox1.Image = Nothing
        PictureBox1.BorderStyle = BorderStyle.None
        LinkLabel2.Text = ""
        PictureBox2.Image = Nothing
        PictureBox2.BorderStyle = BorderStyle.None
        LinkLabel3.Text = ""
        LinkLabel9.Text = ""
        PictureBox3.Image = Nothing
        PictureBox3.BorderStyle = BorderStyle.None
        LinkLabel4.Text = ""
        PictureBox4.Image = Nothing
        PictureBox4.BorderStyle = BorderStyle.None
        LinkLabel5.Text = ""
        PictureBox5.Image = Nothing
        PictureBox5.BorderStyle = BorderStyle.None
        LinkLabel6.Text = ""
        PictureBox6.Image = Nothing
        PictureBox6.BorderStyle = BorderStyle.None
        LinkLabel7.Text = ""
        PictureBox7.Image = Nothing
        PictureBox7.BorderStyle = BorderStyle.None
        LinkLabel8.Tag = "Back"
        PictureBox8.Image = ListaImmagini.Images.Item(2)
        PictureBox1.Visible = False
        PictureBox2.Visible = False
        PictureBox3.Visible = False
        PictureBox4.Visible = False
        PictureBox5.Visible = False
        PictureBox6.Visible = False
        PictureBox7.Visible = False


    End Sub
    ''' <summary>
    ''' Shows or hides all eight boxes together.
    ''' </summary>
    Sub caselle(ByVal visibilita As Boolean)
        casella1.Visible = visibilita
        casella2.Visible = visibilita
        casella3.Visible = visibilita
        casella4.Visible = visibilita
        casella5.Visible = visibilita
        casella6.Visible = visibilita
        casella7.Visible = visibilita
        casella8.Visible = visibilita
    End Sub

    ''' <summary>
    ''' Applies the visibility to labels 1 to 7; Label8 is hidden on every call whatever the
    ''' argument.
    ''' </summary>
    Sub etichette(ByVal visibilita As Boolean)
        Label1.Visible = visibilita
        Label2.Visible = visibilita
        Label3.Visible = visibilita
        Label4.Visible = visibilita
        Label5.Visible = visibilita
        Label6.Visible = visibilita
        Label7.Visible = visibilita
        Label8.Visible = False
    End Sub



    ''' <summary>
    ''' LinkLabel5 and LinkLabel6 are re-enabled on every call, and LinkLabel8 (Back) always stays
    ''' visible. The status bar takes the opposite visibility, so it appears only while the menu
    ''' links are hidden.
    ''' </summary>
    Sub linklabels(ByVal visibilita As Boolean)
        LinkLabel5.Enabled = True
        LinkLabel6.Enabled = True
        LinkLabel1.Visible = visibilita
        LinkLabel2.Visible = visibilita
        LinkLabel3.Visible = visibilita
        LinkLabel4.Visible = visibilita
        LinkLabel5.Visible = visibilita
        LinkLabel6.Visible = visibilita
        LinkLabel7.Visible = visibilita
        LinkLabel9.Visible = visibilita
        LinkLabel8.Visible = True
        stbar.Visible = Not (visibilita)
    End Sub

    Sub resetta_icone()
        PictureBox1.Image = Nothing
        PictureBox2.Image = Nothing
        PictureBox3.Image = Nothing
        PictureBox4.Image = Nothing
        PictureBox5.Image = Nothing
        PictureBox6.Image = Nothing
        PictureBox7.Image = Nothing
        PictureBox8.Image = Nothing
    End Sub
    ''' <summary>
    ''' Turns on only the boxes whose label is visible; it never hides a box and never touches
    ''' casella8, so call caselle(False) first for a clean state.
    ''' </summary>
    Sub visualizza_caselle()

        If Label1.Visible = True Then casella1.Visible = True
        If Label2.Visible = True Then casella2.Visible = True
        If Label3.Visible = True Then casella3.Visible = True
        If Label4.Visible = True Then casella4.Visible = True
        If Label5.Visible = True Then casella5.Visible = True
        If Label6.Visible = True Then casella6.Visible = True
        If Label7.Visible = True Then casella7.Visible = True
    End Sub
    ''' <summary>
    ''' Shared handler for the link labels: the clicked control's Tag is the menu key passed to
    ''' menu_drive. The event argument is optional so the picture-box handlers can call this with
    ''' just the matching link label.
    ''' </summary>
    Private Sub LinkLabel_LinkClicked( _
          ByVal sender As System.Object, _
          Optional ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs = Nothing) _
          Handles LinkLabel1.LinkClicked, LinkLabel4.LinkClicked, _
          LinkLabel2.LinkClicked, LinkLabel5.LinkClicked, LinkLabel6.LinkClicked, _
          LinkLabel7.LinkClicked, LinkLabel3.LinkClicked, _
          LinkLabel8.LinkClicked

        menu_drive(sender.tag)

    End Sub 'LinkLabel_LinkClicked

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WatchTarget = ""
    End Sub
    Private Sub SaveFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
    Private Sub OpenFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenFile.Filter = "ECU Fitting File (*.dff)|*.dff"
        OpenFile.ShowDialog()
    End Sub
    Private Sub PulsanteSetupCom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ConnettiDisconnetti()
    End Sub
    ''' <summary>
    ''' Label16 joins platform, prototype, memory map and ECU type with no separators between them.
    ''' </summary>
    Friend Sub browser_ecu_id_refresh()
        Me.Text = VarApp.nome_applicazione + " - Main - " + IntX.ECU.identita.valore
        ECULABEL.Text = IntX.ECU.identita.valore + " "
        Label16.Text = IntX.platform + IntX.prototype + IntX.memap & IntX.ECU.ECU_type.valore
    End Sub


    ''' <summary>
    ''' settarget is assigned before Show, so it is already set when the new settings window opens.
    ''' </summary>
    Private Sub casella_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim setedita As New RentaDex_Setwin
        settarget = "ecuparam"
        setedita.Show()
    End Sub
    ''' <summary>
    ''' Rebuilds the status text from scratch on each tick (the first assignment replaces the old
    ''' text), then refreshes the switch colour, form enabling, title and connection indicators from
    ''' the shared state.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim stato_start As String

        stbar.Text = Languages.GetWord("LangID")
        stbar.Text = stbar.Text + vbCrLf + get_dayofweek_it(Now.DayOfWeek) + " " + Format(Now, "dd/MM/yyyy")
        ' Seconds follow a dot. For example, 14:05:09 shows as "14:05.09".
        stbar.Text = stbar.Text + vbCrLf + Format(Now, "HH:mm.ss")

        IntX.AggiornaDescrizioneStato()
        stato_start = IntX.commutatore.DescrizioneStato.valore
        ' Switch state colour: "pet" gives red, "gas" gives green-yellow, an empty description
        ' gives white smoke, and any other value gives yellow.
        Select Case stato_start
            Case "pet"
                Me.Button1.BackColor = Color.Red
            Case "gas"
                Me.Button1.BackColor = Color.GreenYellow
            Case ""
                Me.Button1.BackColor = Color.WhiteSmoke
            Case Else
                Me.Button1.BackColor = Color.Yellow
        End Select


        ' While the wizard mode flag is set, the whole browser form is disabled so it ignores
        ' input.
        If WIZMODE = True Then
            Me.Enabled = False
        Else
            Me.Enabled = True
        End If

        ' The title and ECU label are refreshed only in Idle mode, so the title stays fixed during
        ' other activity.
        If IntX.modalita = "Idle" Then
            Me.Text = VarApp.nome_applicazione + " - " + VarApp.versione + " - " + versioneapplicazione + Languages.GetWord("TitMain") + "  (" + utente + ")->" + IntX.ECU.identita.valore
            ECULABEL.Text = IntX.ECU.identita.valore
        End If
        If IntX.rs232_connection = True Then

            ' The LED shows the source: green for "ECU" (the ECU action buttons are enabled),
            ' yellow for "XLC", and "file" leaves everything as it is.
            Select Case IntX.SOURCE
                Case "ECU"
                    CONNLED.Image = My.Resources.led_medio_verde
                    Button3.Enabled = True
                    Button1.Enabled = True
                    Button5.Enabled = True
                    XLCViewer.Button10.Enabled = True
                Case "XLC"
                    CONNLED.Image = My.Resources.led_medio_giallo
                    XLCViewer.Button10.Enabled = True
                Case "file"

            End Select

            Dim l_baud As Integer, l_com As Byte
            PulsanteSetupComEx.Image = My.Resources.grafica_bottoni.DisConnect


            ' l_com is a Byte, so the port number must lie in 0..255 for the conversion to
            ' succeed. With port 3 at 19200 baud the line reads "On Line - <identity> on COM3
            ' @19200bps".
            l_com = IntX.ComPort
            l_baud = IntX.mors232.BaudRate
            stbar.Text = stbar.Text + vbCrLf + "On Line - " + IntX.ECU.identita.valore + " on COM" + CStr(l_com) + " @" + CStr(l_baud) + "bps"


            Button11.Enabled = True


        Else
            ' When offline and not bootloading, the LED turns red, the ECU buttons are disabled
            ' and the ECU identity is overwritten with the "NoneEcu" word on every tick. During
            ' bootloading only the LED changes, to blue, and no connection line is added to the
            ' status bar.
            If Bootloading = False Then
                CONNLED.Image = My.Resources.led_medio_rosso
                Button1.Enabled = False
                Button3.Enabled = False
                Button5.Enabled = False
                stbar.Text = stbar.Text + vbCrLf + "Off Line"
                PulsanteSetupComEx.Image = My.Resources.grafica_bottoni.Connect
                Button11.Enabled = False
                IntX.ECU.identita.valore = Languages.GetWord("NoneEcu")
                Select Case IntX.SOURCE
                    Case "ECU"

                    Case "XLC"
                        CONNLED.Image = My.Resources.led_medio_giallo
                        XLCViewer.Button10.Enabled = False

                    Case "file"

                End Select
            Else
                CONNLED.Image = My.Resources.led_medio_blu

            End If
        End If

        ' The mode label is refreshed on every tick, whatever the connection state.
        modlabel.Text = ModType

    End Sub
    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        LinkLabel_LinkClicked(LinkLabel1, e)
    End Sub
    Private Sub Button1_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Each picture box forwards to its matching link label, so a picture and its link run the same
    ''' menu action.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        LinkLabel_LinkClicked(LinkLabel1)
    End Sub
    Private Sub PictureBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        LinkLabel_LinkClicked(LinkLabel2)
    End Sub
    Private Sub PictureBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox3.Click
        LinkLabel_LinkClicked(LinkLabel3)
    End Sub
    Private Sub PictureBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox4.Click
        LinkLabel_LinkClicked(LinkLabel4)
    End Sub
    Private Sub PictureBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox5.Click
        LinkLabel_LinkClicked(LinkLabel5)
    End Sub
    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox6.Click
        LinkLabel_LinkClicked(LinkLabel6)
    End Sub
    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox7.Click
        LinkLabel_LinkClicked(LinkLabel7)
    End Sub
    Private Sub PictureBox8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox8.Click
        LinkLabel_LinkClicked(LinkLabel8)
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        IntX.AbilitaBootloader()
        IntX.comando_out = 68 'D




    End Sub

    Private Sub intxrsList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles intxrsList.SelectedIndexChanged
        ' Loads the selected entry from the intxrs folder beside the executable; selecting "Std"
        ' loads "<app folder>\intxrs\Std.di2", and with no selection the name part is empty.
        setintxr(My.Application.Info.DirectoryPath + "\intxrs\" & intxrsList.SelectedItem & ".di2")
    End Sub

    ''' <summary>
    ''' Toggles the connection, then redraws the last top-level menu and rebuilds the browser tree
    ''' so the links and tree match the new connection state.
    ''' </summary>
    Private Sub PulsanteSetupComEx_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PulsanteSetupComEx.Click
        ConnettiDisconnetti()
        menu_drive(currentsenderx)
        menubrowserbuild()
        TreeView1.ExpandAll()
        Me.BringToFront()
    End Sub
End Class

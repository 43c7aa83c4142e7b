Imports System.IO

''' <summary>
''' The settings window's pages, opened as the main window's menu opens them (settarget, then
''' setwinopen), against the ECU simulator. Read is Button2, Write Button1, OK Button7.
''' </summary>
Public Class SetwinTests
    Implements IDisposable

    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly modo As String = Variabili_applicazione.ModType
    Private ReadOnly matrice As Boolean = Variabili_applicazione.MatrixIntFlag
    Private ReadOnly sorgente As String = Unita.SOURCE
    Private ReadOnly principale As RentaDex_Browser = Global.RENTADEX.My.MyProject.Forms.RentaDex_Browser
    ' The unit's memory, put back after each test.
    Private ReadOnly memoria As Byte()()

    Public Sub New()
        ' The boot form's culture: the pages show and read comma decimals.
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Simulatore.Connetti()
        memoria = Simulatore.Memoria()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        principale.settaggio.Hide()
        Ripristina(memoria)
        Variabili_applicazione.ModType = modo
        Variabili_applicazione.MatrixIntFlag = matrice
        Unita.SOURCE = sorgente
        Threading.Thread.CurrentThread.CurrentCulture = cultura
    End Sub

    Private Function Apri(ByVal pagina As String) As RentaDex_Setwin
        Variabili_applicazione.settarget = pagina
        principale.setwinopen()
        Return principale.settaggio
    End Function

    ''' <summary>Clicks a button once enabled (the page's timer enables Read and Write while connected).</summary>
    Private Shared Sub Premi(ByVal pulsante As Control)
        Assert.True(Attendi(Function() pulsante.Enabled, 30))
        DirectCast(pulsante, Button).PerformClick()
    End Sub

    Private Shared Function Campo(ByVal w As Form, ByVal nome As String) As Control
        Return w.Controls.Find(nome, True).Single()
    End Function

    ''' <summary>Confirms a file dialog on a file, as its OK button does.</summary>
    Private Shared Sub Scegli(ByVal dialogo As FileDialog, ByVal nome As String)
        dialogo.FileName = Path.Combine(Ambiente.Cartella, nome)
        Solleva(dialogo, "FileOk", New ComponentModel.CancelEventArgs())
    End Sub

    <Theory>
    <InlineData("ecuparam", "TextBox3", 51, 48, 90, "ZENCH", "QA", 81)>
    <InlineData("datinstall", "TextBox8", 51, 128, 88, "XB123", "MI456", 77)>
    <InlineData("comm", "ComboF1", 48, 8, 31, "3", "1,5", 16)>
    <InlineData("livello", "Sliv1", 48, 90, 1, "0,49", "1,5", 5)>
    <InlineData("ginj", "rmx", 48, 4, 60, "6", "5,5", 55)>
    <InlineData("acustico", "ComboBox28", 48, 58, 5, "0,5", "0,8", 8)>
    <InlineData("canalizz", "XPTRES", 48, 74, 25, "2,5", "3", 30)>
    <InlineData("ridutt", "mapmax", 48, 29, 150, "1,5", "1,2", 120)>
    Public Sub PaginaLeggeEScrive(ByVal pagina As String, ByVal nome As String, ByVal banco As Integer, ByVal indirizzo As Integer,
                                  ByVal messo As Byte, ByVal letto As String, ByVal nuovo As String, ByVal scritto As Byte)
        Dim w = Apri(pagina)
        Scrivi(banco, indirizzo, messo)
        Premi(w.Button2)
        Assert.StartsWith(letto, Campo(w, nome).Text)
        Campo(w, nome).Text = nuovo
        Premi(w.Button1)
        Assert.Equal(scritto, Leggi(banco, indirizzo)(0))
    End Sub

    ''' <summary>Resets (FULL mode), injector test, OK (writes and hides), Cancel (only hides), clear codes.</summary>
    <Theory>
    <InlineData("ecuparam", "TextBox4", "EE", 51, 8, 49, "Button6", 32)>
    <InlineData("canalizz", "BCHG2", "3", 1, 12, 0, "BIS2", 4)>
    <InlineData("ridutt", "mapmax", "1,3", 48, 29, 110, "Button7", 130)>
    <InlineData("ridutt", "mapmax", "1,3", 48, 29, 110, "Cancel", 110)>
    <InlineData("diagnosi", "Label102", "", 48, 21, 64, "Button11", 0)>
    Public Sub PulsantiDellaPagina(ByVal pagina As String, ByVal nome As String, ByVal testo As String, ByVal banco As Integer, ByVal indirizzo As Integer,
                                   ByVal messo As Byte, ByVal pulsante As String, ByVal atteso As Byte)
        Scrivi(banco, indirizzo, messo)
        Scrivi(3, 6, 9)
        Variabili_applicazione.ModType = "FULL"
        Dim w = Apri(pagina)
        Campo(w, nome).Text = testo
        Premi(Campo(w, pulsante))
        Assert.Equal(atteso, Leggi(banco, indirizzo)(0))
        Assert.Equal(pulsante <> "Button7" And pulsante <> "Cancel", w.Visible)
    End Sub

    ''' <summary>
    ''' OK with nothing edited leaves the unit's settings as they were (the acoustic page with every
    ''' event ticked, so that each tone list is read back).
    ''' </summary>
    <Theory>
    <InlineData("comm", 0, 256)>
    <InlineData("livello", 0, 256)>
    <InlineData("acustico", 63, 7)>
    Public Sub PaginaConfermataSenzaModificheLasciaIValori(ByVal pagina As String, ByVal indirizzo As Integer, ByVal n As Integer)
        Dim w = Apri(pagina)
        Dim prima As Byte() = Leggi(48, indirizzo, n)
        If pagina = "acustico" Then Array.ForEach({w.CheckBox1, w.CheckBox2, w.CheckBox3, w.CheckBox4, w.CheckBox5, w.CheckBox6, w.CheckBox7}, Sub(c) c.Checked = True)
        Premi(w.Button7)
        Assert.Equal(prima, Leggi(48, indirizzo, n))
    End Sub

    ''' <summary>A table page opened after the sensor page was left in its setup view takes edits.</summary>
    <Fact>
    Public Sub TabellaDopoLaVistaImpostazioniSensori()
        Premi(Apri("sens").Button13)
        Assert.True(Apri("CPG").TabGrid.Enabled)
    End Sub

    <Fact>
    Public Sub DiagnosiElencaICodici()
        Scrivi(0, 252, 96)
        Scrivi(48, 21, 64)
        Dim w = Apri("diagnosi")
        Assert.Equal({"Errori attuali (2)", "", Unita.ErrTredSens, Unita.ErrTgasSens, "", "Errori memorizzati (1)", "", Unita.ErrTredSens}, w.lb.Items.Cast(Of String))
    End Sub

    <Theory>
    <InlineData("comm", 0, 210, 71, "tempcurr", "71 °C")>
    <InlineData("ridutt", 0, 211, 33, "Label133", "33°C")>
    <InlineData("livello", 0, 218, 196, "signvalx", "2,50 V")>
    Public Sub PaginaMostraValoriCorrenti(ByVal pagina As String, ByVal banco As Integer, ByVal indirizzo As Integer, ByVal valore As Byte, ByVal nome As String, ByVal atteso As String)
        Unita.modalita = "Idle"
        Dim w = Apri(pagina)
        Scrivi(banco, indirizzo, valore, 9)
        Assert.True(Attendi(Function() Campo(w, nome).Text = atteso, 30))
    End Sub

    ''' <summary>A page's settings saved to its file and opened back.</summary>
    <Theory>
    <InlineData("livello", "Lev", "prova.dls", "Sliv2", "2,25")>
    <InlineData("ginj", "Inj", "prova.dit", "rmx", "4,5")>
    Public Sub FileSalvatoERiaperto(ByVal pagina As String, ByVal tipo As String, ByVal file As String, ByVal nome As String, ByVal valore As String)
        Dim w = Apri(pagina)
        Campo(w, nome).Text = valore
        Variabili_applicazione.filetype = tipo
        Scegli(w.SaveFile, file)
        Campo(w, nome).Text = "1"
        Scegli(w.OpenFile, file)
        Assert.Equal(valore, Campo(w, nome).Text)
    End Sub

    ''' <summary>Writing the level page keeps the unit's user options, the polytone bit (&amp;H40) too.</summary>
    <Fact>
    Public Sub LivelloScrittoTieneLeOpzioni()
        Scrivi(48, 7, &H40)
        Dim w = Apri("livello")
        Premi(w.Button2)
        Premi(w.Button1)
        Assert.Equal(CByte(&H40), Leggi(48, 7)(0))
    End Sub

    ''' <summary>
    ''' A level of 2,75 V, whose high byte is a line feed, cuts the second line of the .dls: the
    ''' levels come back from the first line, one step each.
    ''' </summary>
    <Fact>
    Public Sub FileDlsConRigaTroncata()
        Dim w = Apri("livello")
        w.Sliv2.Text = "2,75"
        Variabili_applicazione.filetype = "Lev"
        Scegli(w.SaveFile, "troncato.dls")
        w.Sliv2.Text = "1"
        Scegli(w.OpenFile, "troncato.dls")
        Assert.InRange(CDbl(w.Sliv2.Text), 2.6, 2.9)
    End Sub

    ''' <summary>
    ''' Sensor table: a cell edited with +/- and the wheel, four rows set through the value dialog
    ''' (ParInputFrm, answered with Enter), written, saved and opened back; the live cursor.
    ''' </summary>
    <Fact>
    Public Sub TabellaSensoreModificataNellaGriglia()
        Scrivi(83, 0, Enumerable.Range(0, 256).Select(Function(i) CByte(255 - i)).ToArray())
        Dim w = Apri("sens")
        Assert.Equal("250", w.TabGrid.Rows(5).Cells(0).Value)
        w.TabGrid.CurrentCell = w.TabGrid.Rows(5).Cells(0)
        Premi(w.Button8)
        Premi(w.Button8)
        Premi(w.Button10)
        Solleva(w.TabGrid, "MouseWheel", New MouseEventArgs(MouseButtons.None, 0, 0, 0, 240))
        w.TabGrid.ClearSelection()
        Array.ForEach({10, 11, 12, 13}, Sub(riga) w.TabGrid.Rows(riga).Selected = True)
        Dim dialogo As ParInputFrm = Global.RENTADEX.My.MyProject.Forms.ParInputFrm
        Dim risposta As New Timer With {.Interval = 200, .Enabled = True}
        AddHandler risposta.Tick, Sub()
                                      If Not dialogo.Visible Then Return
                                      risposta.Stop()
                                      dialogo.TextBox1.Text = "7"
                                      Solleva(dialogo.TextBox1, "KeyPress", New KeyPressEventArgs(ChrW(13)))
                                  End Sub
        Solleva(w.TabGrid, "MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Premi(w.Button1)
        Assert.Equal(New Byte() {253, 7, 7, 7, 7}, Leggi(83, 5, 9).Where(Function(b, i) i = 0 Or i >= 5))

        Variabili_applicazione.filetype = "Table"
        Scegli(w.SaveFile, "prova.sen_map")
        w.TabGrid.Rows(5).Cells(0).Value = "1"
        Scegli(w.OpenFile, "prova.sen_map")
        Assert.Equal({"253", "7", "prova"}, {w.TabGrid.Rows(5).Cells(0).Value, w.TabGrid.Rows(10).Cells(0).Value, w.Label101.Text})

        Scrivi(1, 13, 40)
        w.CheckBox13.Checked = True
        Assert.True(Attendi(Function() w.TabGrid.Rows(40).Selected, 30))
        w.CheckBox13.Checked = False
    End Sub

    ''' <summary>
    ''' Integrator (24 values +128, bottom row first): read, a cell set with the track bar, written,
    ''' saved, opened back. MatrixIntFlag (behind its password) keeps MAP and RPM off the matrix.
    ''' </summary>
    <Theory>
    <InlineData("CPG", 0, "CPG", "prova.gpc")>
    <InlineData("TempInt", 24, "CTG", "prova.gtc")>
    <InlineData("MapInt", 48, "CPM", "prova.mpc")>
    <InlineData("RPMInt", 72, "CRPM", "prova.rpmc")>
    Public Sub IntegratoreLettoModificatoEScritto(ByVal pagina As String, ByVal indirizzo As Integer, ByVal tipo As String, ByVal file As String)
        Variabili_applicazione.MatrixIntFlag = True
        Scrivi(86, indirizzo, 138, 118)
        Dim w = Apri(pagina)
        Assert.Equal({"-10", "10"}, {w.TabGrid.Rows(22).Cells(0).Value, w.TabGrid.Rows(23).Cells(0).Value})
        w.TabGrid.CurrentCell = w.TabGrid.Rows(23).Cells(0)
        w.TrackBar1.Value = -20
        Solleva(w.TrackBar1, "Scroll", EventArgs.Empty)
        Premi(w.Button1)
        Assert.Equal(New Byte() {108, 118}, Leggi(86, indirizzo, 2))

        Variabili_applicazione.filetype = tipo
        Scegli(w.SaveFile, file)
        w.TabGrid.Rows(23).Cells(0).Value = "0"
        Scegli(w.OpenFile, file)
        Assert.Equal("-20", w.TabGrid.Rows(23).Cells(0).Value)
    End Sub

    ''' <summary>
    ''' Application setup: OK saves to RENTADEX.ini, read back by INIOpen. Wrong MatrixInt and mode
    ''' passwords give nothing (FULL mode and the flag are set behind them).
    ''' </summary>
    <Fact>
    Public Sub SetupApplicazioneSalvatoInIni()
        Dim fileIni As String = Path.Combine(My.Application.Info.DirectoryPath, "RENTADEX.ini")
        Dim prima As Byte() = If(File.Exists(fileIni), File.ReadAllBytes(fileIni), Nothing)
        Dim giri As Integer = Variabili_applicazione.AcquisizBenzMinRpmMin
        Dim tempo As Integer = Variabili_applicazione.AcquisizBenzMinTempoMin
        Try
            Variabili_applicazione.ModType = "FULL"
            Variabili_applicazione.MatrixIntFlag = True
            Dim w = Apri("AppSetup")
            w.TabControl1.SelectedTab = w.TabPage1
            w.MaskedTextBox2.Text = "matrix"
            Premi(w.ButtonSubmitPWMatrint)
            w.MaskedTextBox1.Text = "full"
            Premi(w.Button12)
            Assert.Equal({"EASY", "False"}, {Variabili_applicazione.ModType, CStr(Variabili_applicazione.MatrixIntFlag)})

            w.TextBox14.Text = "650"
            w.TextBox19.Text = "6,8"
            Premi(w.Button7)
            Variabili_applicazione.AcquisizBenzMinRpmMin = 0
            INI.INIOpen()
            Assert.Equal(650, Variabili_applicazione.AcquisizBenzMinRpmMin)
            Assert.Equal(68, Variabili_applicazione.AcquisizBenzMinTempoMin)
            Assert.Equal("650", Apri("AppSetup").TextBox14.Text)
        Finally
            Variabili_applicazione.AcquisizBenzMinRpmMin = giri
            Variabili_applicazione.AcquisizBenzMinTempoMin = tempo
            If prima Is Nothing Then File.Delete(fileIni) Else File.WriteAllBytes(fileIni, prima)
        End Try
    End Sub

    ''' <summary>A page opened from the .xlc viewer's list (P7) edits the configuration file, not the unit.</summary>
    <Fact>
    Public Sub PaginaSuFileXlcScriveNelFile()
        Dim temporaneo As String = Path.Combine(My.Application.Info.DirectoryPath, "TempXLC.xlc")
        Scrivi(48, 29, 110)
        Try
            Unita.riduttore.Map_massimo.valore = 150
            XLC.SalvaConfig(temporaneo)
            ' As with the viewer open: the source is the file, and the unit's last replies are gone.
            Unita.SOURCE = "XLC"
            Attendi(Function() False, 1)
            Global.RENTADEX.My.MyProject.Forms.XLCViewer.P7.handleclick("P7")
            Dim w = principale.settaggio
            Assert.Equal({"ridutt", "1,5", "False"}, {Variabili_applicazione.settarget, w.mapmax.Text, CStr(w.Button1.Visible)})
            w.mapmax.Text = "1,7"
            Premi(w.Button7)
            Unita.riduttore.Map_massimo.valore = 0
            XLC.ApriConfig(temporaneo)
            Assert.Equal(170, CInt(Unita.riduttore.Map_massimo.valore))
            Assert.Equal(New Byte() {110}, Leggi(48, 29))
        Finally
            Variabili_applicazione.XLCMODIF = False
            File.Delete(temporaneo)
        End Try
    End Sub

End Class

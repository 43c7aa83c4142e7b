Imports System.IO

''' <summary>
''' Configuration files (.xlc), the archive tree and the installation wizard.
''' </summary>
Public Class XlcTests

    ''' <summary>
    ''' The default XLCViewer instance, the same one the program's own code opens; ShowConfig loads
    ''' a file into it, the tests read its rows and title, and each test that opens it closes it in
    ''' Finally.
    ''' </summary>
    Private Shared ReadOnly Property Vista As XLCViewer
        Get
            Return Global.RENTADEX.My.MyProject.Forms.XLCViewer
        End Get
    End Property

    ''' <summary>
    ''' The default main-window instance, whose archive tree and configuration commands the tests
    ''' drive directly.
    ''' </summary>
    Private Shared ReadOnly Property Browser As RentaDex_Browser
        Get
            Return Global.RENTADEX.My.MyProject.Forms.RentaDex_Browser
        End Get
    End Property

    ''' <summary>
    ''' Gives each test its own folder "xlc-&lt;nome&gt;" under the run's folder, so one test's
    ''' files never show up in another's; CreateDirectory does nothing when the folder already
    ''' exists.
    ''' </summary>
    Private Shared Function Cartella(ByVal nome As String) As String
        Dim c As String = Path.Combine(Ambiente.Cartella, "xlc-" & nome)
        Directory.CreateDirectory(c)
        Return c
    End Function

    ''' <summary>
    ''' Values of our own saved with SalvaConfig come back from ApriConfig, edit points (each table
    ''' its own values) and a zero included.
    ''' </summary>
    <Fact>
    Public Sub SavedConfigurationOpensWithTheSameValues()
        Dim percorso As String = Path.Combine(Cartella("giro"), "Prova.xlc")
        ' The values are chosen to differ from what is set before reopening, and Tinj_Minimo is 0
        ' so a zero must also survive the round trip.
        Unita.commutatore.tcomm.valore = 45
        Unita.iniettore_benzina.Tinj_Minimo.valore = 0
        ' Each table gets its own range (10, 40, 70 and 100 plus the index), so values swapped
        ' between tables would fail the asserts.
        For i As Integer = 0 To 15
            Unita.MapEditPoints(i) = 10 + i
            Unita.MapEditPointsMAP(i) = 40 + i
            Unita.MapEditPointsRPM(i) = 70 + i
            Unita.MapEditPointsDRIFT(i) = 100 + i
        Next
        For i As Integer = 0 To 23
            Variabili_applicazione.array_IPG(i) = CByte(120 + i)
        Next
        Variabili_applicazione.targa = "XY987ZW"
        XLC.SalvaConfig(percorso)

        ' Everything saved is now overwritten or cleared, so only ApriConfig reading the file can
        ' bring the saved values back.
        Unita.commutatore.tcomm.valore = 1
        Unita.iniettore_benzina.Tinj_Minimo.valore = 1
        For Each punti As Integer() In {Unita.MapEditPoints, Unita.MapEditPointsMAP, Unita.MapEditPointsRPM, Unita.MapEditPointsDRIFT}
            Array.Clear(punti, 0, 16)
        Next
        Array.Clear(Variabili_applicazione.array_IPG, 0, 25)
        Variabili_applicazione.targa = ""
        XLC.ApriConfig(percorso)

        Assert.Equal(45, Unita.commutatore.tcomm.valore)
        Assert.Equal(0, Unita.iniettore_benzina.Tinj_Minimo.valore)
        Assert.Equal(Enumerable.Range(10, 16), Unita.MapEditPoints)
        Assert.Equal(Enumerable.Range(40, 16), Unita.MapEditPointsMAP)
        Assert.Equal(Enumerable.Range(70, 16), Unita.MapEditPointsRPM)
        Assert.Equal(Enumerable.Range(100, 16), Unita.MapEditPointsDRIFT)
        ' Only the 24 bytes written are compared, turned into Integer to match the range 120 to
        ' 143.
        Assert.Equal(Enumerable.Range(120, 24), Variabili_applicazione.array_IPG.Take(24).Select(Function(b) CInt(b)))
        Assert.Equal("XY987ZW", Variabili_applicazione.targa)
        ' Opening the saved file must also have raised these flags.
        Assert.True(XLC.Flag_Calibratura And XLC.Flag_Int_Press_Gas And Variabili_applicazione.XLCVERSION)
    End Sub

    ''' <summary>A text file that is no configuration loads none of its sections.</summary>
    <Fact>
    Public Sub TextFileOpensNoSection()
        Dim percorso As String = Path.Combine(Cartella("testo"), "Testo.xlc")
        ' Plain lines with no section markers, so no section can match.
        File.WriteAllLines(percorso, {"Una", "nota", "di", "testo", "qualunque"})
        XLC.ApriConfig(percorso)
        Assert.Equal({False, False, False, False, False, False}, {XLC.Flag_Commutatore, XLC.Flag_Indicatore, XLC.Flag_Riduttore,
                     XLC.Flag_Segnalatore_acustico, XLC.Flag_Iniettore_gas, XLC.Flag_Canalizzatore})
    End Sub

    ''' <summary>
    ''' Opening a file shows the rows P1-P15, the injector row names the library file with the same
    ''' values, and the title carries the file's ECU type, not the one before it.
    ''' </summary>
    <Fact>
    Public Sub ViewerShowsTheRowsOfTheOpenedFile()
        Dim c As String = Cartella("viewer")
        ' The library folders and MatrixIntFlag are shared program state; they are saved here and
        ' put back in Finally.
        Dim librerie() As String = {path_sliv, path_injtype, basemap_path, Table_path}
        Dim matrice As Boolean = MatrixIntFlag
        ' Each folder ends with "/" because file names are appended to it directly, as the
        ' injector file below is.
        path_sliv = c & "/Level Sensors/" : path_injtype = c & "/Gas Injectors/" : basemap_path = c & "/Gas Maps/" : Table_path = c & "/Sensors/"
        MatrixIntFlag = False
        Try
            Directory.CreateDirectory(path_injtype)
            ' An injector library file, with header lines and then the data line the viewer
            ' compares with the unit's injector values.
            File.WriteAllText(path_injtype & "Prova.dit", "RENTADEX" & vbCrLf & "x" & vbCrLf & "01/01/2020" & vbCrLf & "10:00:00" & vbCrLf & "(2" & Chr(25) & Chr(255) & Chr(10) & Chr(11) & "(" & Chr(5))
            ' These values are meant to match the library file, so the viewer's P2 row names
            ' "Prova".
            With Unita.iniettore_gas
                .pwm_freq.valore = 40 : .duty_cycle.valore = 50 : .tempo_speed_up.valore = 25 : .Offset.valore = 10
                .Res_min.valore = 11 : .Res_max.valore = 40 : .RispApertura.valore = 5
            End With
            Dim percorso As String = Path.Combine(c, "Vista.xlc")
            XLC.SalvaConfig(percorso)
            ' The file then carries its own ECU type section, and the title must come from it
            ' rather than from the unit's type set just below.
            File.AppendAllText(percorso, "[ecutype]" & Chr(5) & "[/ecutype]")
            Unita.ECU.ECU_type.valore = 0

            Browser.ShowConfig(percorso)

            ' Single fails if a row name is missing or found twice; every row from P1 to P15 must
            ' also be visible.
            Assert.All(Enumerable.Range(1, 15), Sub(n) Assert.True(Vista.Controls.Find("P" & n, True).Single().Visible))
            Assert.Equal("Prova", Vista.P2.Label.Text)
            Assert.EndsWith(" - Vista-ET5", Vista.Text)
        Finally
            Vista.Close()
            path_sliv = librerie(0) : path_injtype = librerie(1) : basemap_path = librerie(2) : Table_path = librerie(3)
            MatrixIntFlag = matrice
            ' The unit's ECU type is set back to 0, the value the test gave it before opening the
            ' file.
            Unita.ECU.ECU_type.valore = 0
        End Try
    End Sub

    ''' <summary>
    ''' Brand folders are the roots; a brand lists its models and "model\file" entries, a model its
    ''' versions; deleting a selected version folder removes it from disk and from the tree, deleting
    ''' a file entry removes that file only, and a folder named as a file beside it the folder only.
    ''' </summary>
    <Fact>
    Public Sub ArchiveTreeShowsTheFoldersAndDeletesOne()
        Dim archivio As String = Cartella("archivio")
        Dim prima As String = AexpPath
        Directory.CreateDirectory(Path.Combine(archivio, "FIAT", "PUNTO", "1.2"))
        Directory.CreateDirectory(Path.Combine(archivio, "FIAT", "PANDA"))
        Directory.CreateDirectory(Path.Combine(archivio, "LANCIA"))
        Directory.CreateDirectory(Path.Combine(archivio, "FIAT", "PUNTO", "EF789GH"))
        File.WriteAllText(Path.Combine(archivio, "FIAT", "PUNTO", "AB123CD.xlc"), "")
        File.WriteAllText(Path.Combine(archivio, "FIAT", "PUNTO", "EF789GH.xlc"), "")
        File.WriteAllText(Path.Combine(archivio, "FIAT", "PUNTO", "1.2", "CD456EF.xlc"), "")
        AexpPath = archivio
        ' "ByBrand" is the layout the asserts expect, with brand folders as roots.
        AexpMod = "ByBrand"
        Dim albero As TreeView = Browser.ArchivesExplorer
        ' DelConfFile asks for confirmation in a modal box that would block the test. The timer
        ' ticks while that box's loop runs and answers Yes to every modal form. Disposing it once
        ' the call returns keeps it from answering later dialogs.
        Dim elimina = Sub(nodo As TreeNode)
                          albero.SelectedNode = nodo
                          Using risposta As New Timer With {.Interval = 200, .Enabled = True}
                              AddHandler risposta.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.DialogResult = DialogResult.Yes)
                              Browser.DelConfFile()
                          End Using
                      End Sub
        Try
            Browser.AEXPBuildXLC()
            Assert.Equal({"FIAT", "LANCIA"}, albero.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Dim fiat As TreeNode = albero.Nodes(0)
            ' Files inside a model's folder are listed under the brand as "model\file" entries.
            Assert.Equal({"PANDA", "PUNTO", "PUNTO\AB123CD", "PUNTO\EF789GH"}, fiat.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            Assert.Equal(0, fiat.Nodes(0).Nodes.Count)
            ' PUNTO's children are checked only after it is expanded.
            fiat.Nodes(1).Expand()
            Assert.Equal({"1.2", "1.2\CD456EF", "EF789GH"}, fiat.Nodes(1).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))

            ' Node 2 is the EF789GH version folder; the file of the same name beside it must
            ' survive.
            elimina(fiat.Nodes(1).Nodes(2))
            Assert.False(Directory.Exists(Path.Combine(archivio, "FIAT", "PUNTO", "EF789GH")))
            Assert.True(File.Exists(Path.Combine(archivio, "FIAT", "PUNTO", "EF789GH.xlc")))
            ' The brand node is taken from the tree again, and PUNTO expanded again, before the
            ' next node is chosen.
            fiat = albero.Nodes(0)
            fiat.Nodes(1).Expand()
            ' Node 0 is now the "1.2" folder; deleting it must leave PUNTO's own files.
            elimina(fiat.Nodes(1).Nodes(0))
            Assert.False(Directory.Exists(Path.Combine(archivio, "FIAT", "PUNTO", "1.2")))
            Assert.True(File.Exists(Path.Combine(archivio, "FIAT", "PUNTO", "AB123CD.xlc")))
            Assert.Equal(2, albero.Nodes.Count)

            ' With EF789GH's folder gone, index 2 under FIAT is the "PUNTO\AB123CD" file entry.
            elimina(albero.Nodes(0).Nodes(2))
            Assert.False(File.Exists(Path.Combine(archivio, "FIAT", "PUNTO", "AB123CD.xlc")))
            Assert.True(File.Exists(Path.Combine(archivio, "FIAT", "PUNTO", "EF789GH.xlc")))
            Assert.Equal({"PANDA", "PUNTO", "PUNTO\EF789GH"}, albero.Nodes(0).Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
        Finally
            AexpPath = prima
        End Try
    End Sub

    ''' <summary>
    ''' "Leggi ECU" reads what the unit holds; a file written to the unit from the viewer (Button10)
    ''' leaves the file's values in the unit's memory.
    ''' </summary>
    <Fact>
    Public Sub ReadFromTheUnitAndWriteAFileToIt()
        Simulatore.Connetti()
        ' The whole memory is saved first because the test writes to the unit; Ripristina in
        ' Finally puts back only the changed banks.
        Dim memoria As Byte()() = Simulatore.Memoria()
        Dim tc As IntX.segnale = Unita.commutatore.tcomm
        Try
            ' 33 is written straight into the unit, so the read must fetch it from there.
            Simulatore.Scrivi(tc.banco, tc.indirizzo, 33)
            Languages.ReadConfigFromECU()
            Assert.Equal(33, tc.valore)

            ' The file holds 47 and the program then holds 0, so a 47 in the unit afterwards can
            ' only come from the file.
            tc.valore = 47
            Dim percorso As String = Path.Combine(Cartella("scrivi"), "Scrivi.xlc")
            XLC.SalvaConfig(percorso)
            tc.valore = 0
            Browser.ShowConfig(percorso)
            Vista.Button10.PerformClick()

            Assert.Equal(47, Simulatore.Leggi(tc.banco, tc.indirizzo)(0))
            ' Writing to the unit closes the viewer.
            Assert.False(Vista.Visible)
        Finally
            Simulatore.Ripristina(memoria)
        End Try
    End Sub

    ''' <summary>
    ''' The wizard's save step reads the integrators from the unit and saves
    ''' archive\brand\model\plate.xlc, then shows it.
    ''' </summary>
    <Fact>
    Public Sub WizardSaveStepStoresThePlateUnderBrandAndModel()
        Simulatore.Connetti()
        Dim prima As String = AexpPath
        AexpPath = Cartella("wizard")
        Dim w As RentaDex_Wizard = Global.RENTADEX.My.MyProject.Forms.RentaDex_Wizard
        Try
            ' Brand, model and plate fields give the folder path and file name the save step uses.
            w.ComboBox1.Text = "FIAT" : w.ComboBox2.Text = "TIPO" : w.TextBox1.Text = "GH321JK"
            WIZMODE = True
            ' Step 10 is the save step; StepShow runs it at once in wizard mode.
            WStep = 10
            w.StepShow()
            Dim atteso As String = Path.Combine(AexpPath, "FIAT", "TIPO", "GH321JK.xlc")
            Assert.True(File.Exists(atteso))
            ' Both paths go through GetFullPath so different spellings of the same file compare
            ' equal.
            Assert.Equal(Path.GetFullPath(atteso), Path.GetFullPath(Vista.TARGETFILE))
        Finally
            ' The viewer and wizard are closed and the wizard globals reset so later tests do not
            ' start in wizard mode.
            Vista.Close()
            w.Close()
            WIZMODE = False
            WStep = -1
            AexpPath = prima
        End Try
    End Sub

End Class

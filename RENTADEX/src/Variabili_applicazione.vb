' Keeps the program's shared state in one module: connection flags, installation and calibration
' values, default folders and file extensions, and lookup arrays that forms read and write
' directly. Many routines move setup values held on the IntX form to and from small text files
' that open with four header lines (generator name, file path, date, time); byte-sized values then
' follow one character each, written with Chr and restored with IntX.myasc, so a save routine and
' its open routine must list fields in the same order. The Riconosci functions list one folder for
' one extension, load each file and return the bare name of a file whose contents equal the values
' in memory, or a default string when none do. Logging routines write timestamped reports under
' the program folder, and PDFpage opens a manual at a chosen page.
Imports System.IO
Imports Microsoft.Win32

Module Variabili_applicazione
    Public ModType As String = "EASY"
    Public utente As String = ""
    Public PICPMlimit As Integer = 16383
#Region "Struttura"
    Public Structure DATO
        ''' <summary>
        ''' Codice associato al dato
        ''' </summary>
        ''' <remarks></remarks>
        Public ID As String
        ''' <summary>
        ''' Indirizzo dell'informazione nella tabella
        ''' </summary>
        ''' <remarks></remarks>
        Public TABADD As Integer
        ''' <summary>
        ''' Tipo di informazione
        ''' </summary>
        ''' <remarks></remarks>
        Public CLASSREF As String
        ''' <summary>
        ''' Unità di misura
        ''' </summary>
        ''' <remarks></remarks>
        Public UNIT As String
        ''' <summary>
        ''' Valore
        ''' </summary>
        ''' <remarks></remarks>
        Public VALUE As Integer
    End Structure
#End Region
    Friend vocabolario As Dictionary.Language.Italiano

    'Gestione dell'applicazione
    Public filetype As String, setwinload As Boolean
    Public VarApp As New VarApp.Applicazione()
    Public versioneapplicazione As String = My.Application.Info.Version.Major.ToString + "." + My.Application.Info.Version.Minor.ToString + My.Application.Info.Version.Build.ToString
    Public settarget As String, tipo_grafico As String, an_unit As Integer = 20
    Public CMRESMODE As Boolean = False 'Modalità 0.1

#Region "Variabili di sistema"
    Public porttimeout As Integer = 18
    Public setwinok As Boolean
    ''' <summary>
    ''' Localized status labels; they stay Nothing until GetStatusStrings has filled them.
    ''' </summary>
    Public Wptg As String, Wptg1d As String, Wptg2d As String, Wptg3d As String, Wptg4d As String
    Public Wgas As String, Wpetrol As String, Weoff As String

    ''' <summary>
    ''' Copies each label from Languages.GetWord once into the fields above, so they do not follow a
    ''' later language change unless this routine runs again.
    ''' </summary>
    Public Sub GetStatusStrings()
        'Stati della scheda
        Wptg = Languages.GetWord("PTG")
        Wptg1d = Languages.GetWord("PTG1D")
        Wptg2d = Languages.GetWord("PTG2D")
        Wptg3d = Languages.GetWord("PTG3D")
        Wptg4d = Languages.GetWord("PTG4D")
        Wgas = Languages.GetWord("Gas")
        Wpetrol = Languages.GetWord("Petrol")
        Weoff = Languages.GetWord("Engine off")
    End Sub
#End Region

#Region "Dati installazione"
    Public targa As String, nomepropriet As String, cognomepropriet As String, indirizzopropriet As String
    Public cfpiva As String, ntel As String, email As String
    Public IDECU As String, noteecu As String, Datacoll As String, installat As String, datinstall As String
    Public ECUVers As String, Collaudat As String, marca As String, modello As String, versione As String, interventi As String
    Public XLCMODIF As Boolean = False
    Public XLCVERSION As Boolean = False
    Public array_mappa_base_gas(270) As Byte
    Public MatrixIntFlag As Boolean
    Public TreeViewUpdateRequest As Boolean
    ''' <summary>
    ''' 24 by 24, the same shape that ApriFileMatrix fills and RiconosciMatrice compares cell by
    ''' cell.
    ''' </summary>
    Public MatrixIntBK(23, 23) As Integer
    Public tropmodified As Boolean, rmnmodified As Boolean, rmxmodified As Boolean
    ''' <summary>
    ''' Switch-over temperature and pressure limits loaded by carica_settaggi, one file character
    ''' per field, in the order that routine reads them.
    ''' </summary>
    Public Temp_comm_min As Integer, Temp_comm_max As Integer, Temp_acomm_min As Integer, Temp_acomm_max As Integer
    Public Press_comm_do_mx As Integer, Press_comm_do_mn As Integer, Press_comm_up_mx As Integer, Press_comm_up_mn As Integer
    Public tempinterval As Integer, pressinterval As Integer
    Public press_min_gas_mn As Integer, press_min_gas_mx As Integer
#End Region

#Region "Usato nella Seriale"
    Public oncomm As Boolean, target As New IntX.segnale, portmirror As New RENTADEX.Rs232.Rs232
    Public prevconn As Boolean, prevconnx As Boolean
    Public WatchTarget As String
    Public iniettore_osservato As Byte
    Public ComunicazioneImpegnata As Boolean
#End Region

#Region "Cartelle e Percoesi config"
    'MAIN OPT CFG
    Public StartupAutoConnection As Boolean
    Public LastPort As String
    Public UseLastCom As Boolean
    'TROUBLE CFG
    Public TroubleCheck As Boolean
    'FIRMWARE CFG
    Public FirmwareCheck As Boolean

    'Paths
    Public maindir As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments + "\eXPlorer Files\"
    Public path_sliv As String = maindir + "Level Sensors\"
    Public path_injtype As String = maindir + "Gas Injectors\"
    Public basemap_path As String = maindir + "Gas Maps\"
    Public petmap_path As String = maindir + "Petrol Map\"
    Public manuals_path As String = maindir + "Manuals\"
    Public xlslog_path As String = maindir + "Excel Logs\"
    Public defsetup_path As String = maindir + "Defaults Setup\"
    Public Table_path As String = maindir + "Sensors\"
    ''' <summary>
    ''' Relative folder name; OttieniLingueDisponibili joins it to the program folder with a
    ''' backslash of its own.
    ''' </summary>
    Public LangDir As String = "Languages"
    Public LangFile As String = "Italiano"

    'Standard path and extensions
    Public FexpPath As String = maindir
    ''' <summary>
    ''' Built without a trailing backslash, unlike the subfolder paths above.
    ''' </summary>
    Public AexpPath As String = maindir + "Archives"

    'EasyGasSensor Application' strings
    Public Const estensione_mappabase As String = ".dbm"
    Public Const estensione_iniettgas As String = ".dit"
    Public Const estensione_commutat As String = ".dss"
    Public Const estensione_indliv As String = ".dls"
    Public Const estensione_ridutt As String = ".drs"

    Public Const estensione_smap As String = ".sen_map"
    ''' <summary>
    ''' The only sensor extension that RiconosciSensorePressTemp compares as 16-bit values, through
    ''' TestaTabellaTab16.
    ''' </summary>
    Public Const estensione_spgas As String = ".sen_pgs"
    Public Const estensione_stemp As String = ".sen_tem"
    Public Const estensione_sbtemp As String = ".sen_btem"

    Public Const estensione_cpg As String = ".gpc"
    Public Const estensione_ctg As String = ".gtc"
    Public Const estensione_crpm As String = ".rpmc"
    Public Const estensione_cmap As String = ".mpc"

    ''' <summary>
    ''' Same text as estensione_firmware below; both resolve to identical search patterns.
    ''' </summary>
    Public Const estensione_vfw As String = ".dfw"
    Public Const estensione_ff As String = ".dff"
    Public Const estensione_acu As String = ".das"
    Public Const estensione_chn As String = ".dch"
    Public Const estensione_calib As String = ".dcs"
    Public Const estensione_firmware As String = ".dfw"
    ''' <summary>
    ''' Filter strings in the "description|pattern" form that file dialogs accept.
    ''' </summary>
    Public Const filtro_file_tipoiniett As String = "Injector Type Files (*.dit)|*.dit"
    Public Const filtro_file_livello As String = "Level Signal Files (*.dls)|*.dls"
    Public Const filtro_file_glob As String = "ECU Fitting File (*.dff)|*.dff"
    Public Const filtro_file_firmware As String = "ECU Firmware File (*.dfw)|*.dfw"

    ''' <summary>
    ''' No trailing backslash here, which is why OttieniFirmRecente starts file names at Len(path) +
    ''' 2.
    ''' </summary>
    Public path_firmware As String = maindir + "Firmware"
#End Region

    Public AexpMod As String = "ByOwner"
    Public WIZMODE As Boolean = False
    Public InitMode As Boolean = True

    '***** COSTANTI ******
    'dimensione della mappa di base
    Public Const dimensione_mappabase_x As Integer = 250
    Public Const dimensione_mappabase_y As Integer = 1
    Public Const mappabenzina_rpm As Integer = 32
    Public Const mappabenzina_map As Integer = 8
    Friend WithEvents RefreshTimer As New System.Windows.Forms.Timer
    'contatore errori e contatore dello scan
    Public mappa_benzina(mappabenzina_rpm - 1, 7) As Integer
    Public indice_scansione As Integer, rpmBackUp, contatoreErrori As Integer, errrsmsg As Boolean
    'variabile controllo secondi lat time
    Public lat_time As Integer
    'Dichiarazione variabili
    Public ir(7) As Integer, iat(7) As Integer
    ''' <summary>
    ''' Nine entries each, indices 0 to 8.
    ''' </summary>
    Public ListaErroriCorrenti1(8) As String
    Public ListaErroriCongelati1(8) As String
    Public Bootloading As Boolean, WStep As Integer = -1, EasySens As Boolean = False
    'Variabili Calibrazione 
    Public ContatoreStabilita As Integer, UltimoValore As Integer, VariazioneTempoApertura As Integer, UltimaColonna As Integer, VariazioneColonne As Integer, UltimaRiga As Integer, VariazioneRighe As Integer
    'AUTOCALIGASMIN -> Tune@Idle
    Public AcquisizBenzMinNScan As Integer = 80, AcquisizBenzMinTempoMin As Integer = 10, AcquisizBenzMinTempoMax As Integer = 63, AcquisizBenzMinMapMin As Integer = 30, AcquisizBenzMinMapMax As Integer = 60
    Public AcquisizBenzMinRpmMax As Integer = 1200, AcquisizBenzMinRpmMin As Integer = 400
    Public CalGasMinNScanCorr As Integer = 60, CalGasMinIntegratoreMax As Integer = 50, CalGasMinIntegratoreMin As Integer = -50, CalGasMinTolleranzaTempo As Integer = 3
    'AUTOCALIPETROLREG -> codcal = 2 "20"
    Public AcquisizBenzRegNScan As Integer = 80, CalGasRegMapMin As Integer = 20, CalGasRegMapMax As Integer = 80
    Public CalgasMinDerivaGrandissima As Integer = 15, CalgasMinDerivaGrande As Integer = 7, CalgasMinDerivaPiccola As Integer = 2
    Public CalgasMinDerivaGrandissimaFattoreCorrezione As Integer = 15, CalgasMinDerivaGrandeFattoreCorrezione As Integer = 7, CalgasMinDerivaPiccolaFattoreCorrezione As Integer = 2
    Public rrotminreg As Integer = 2300, rrotmaxreg As Integer = 3500, rrotnomreg As Integer = 2500, CalGasRegTolleranzaTempo As Integer = 3, CalGasRegNScanCorr As Integer = 70, CalGasRegIntegratoreMax As Integer = 50, CalGasRegIntegratoreMin As Integer = -50
    Public AcquisizBenzRegMapMin As Integer, AcquisizBenzRegTmin As Integer
    'AUTOCALIGASMAX -> codal = 4 -> "21"
    Public CalGasMaxIntegratoreMax As Integer = 150, CalGasMaxIntegratoreMin As Integer = 40, CalGasMaxTolleranzaTempo As Integer = 8, CalGasMaxNScanCorr As Integer = 200
    Public CalgasMaxDerivaGrande As Integer = 5, CalgasMaxDerivaPiccola As Integer = 3
    Public CalgasMaxDerivaPiccolaFattoreCorrezione As Integer = 4, CalgasMaxDerivaGrandeFattoreCorrezione As Integer = 10
    Public RegStab As Integer = 30
    'VARIABILI OPZIONI CONF:
    Public tunewaittime As Integer = 100
    Public wizardmode As Boolean = False
    Public wizardmode2 As Boolean = False

    Private Sub RefreshTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles RefreshTimer.Tick
    End Sub

#Region "Prove varie"
    ''' <summary>
    ''' Array sizes pick the branch TestaTabellaConArray takes: the 33-entry RPM array gives maxdim
    ''' 32, the 25-entry arrays give maxdim 24, and the 256-entry arrays fall through to a straight
    ''' index-by-index comparison.
    ''' </summary>
    Public array_IRPM(32) As Byte
    Public array_IPG(24) As Byte
    Public array_ITG(24) As Byte
    Public array_IMAP(24) As Byte
    Public array_STEMP(255) As Byte
    Public array_SBTEMP(255) As Byte
    ''' <summary>
    ''' Integer rather than Byte because pressure-gas tables are compared as 16-bit values, built
    ''' from a low and a high byte in ApriFileTab16.
    ''' </summary>
    Public array_SPG(255) As Integer
    Public array_SMAP(255) As Byte
    ''' <summary>
    ''' Entries 0 to 3 hold level thresholds; entry 4 holds the pull-up flag, which RiconosciSensore
    ''' treats as set when it equals 1.
    ''' </summary>
    Public array_levels(4) As Integer
#End Region
#Region "TuneLog"
    Public PetMinRPM As Integer
    Public PetMinMap As Single
    Public PetMinInjTime As Single
    Public PetRegMap As Single
    Public PetRegInjTime As Single
    Public GasRegRef As Single
    Public GasRegInjTime As Single
    Public GasRegInt As Single
    Public GasMinRef As Single
    Public GasMinInjTime As Single
    Public GasMinInt As Single
    Public GasPGas As Single
    ''' <summary>
    ''' Snapshots the latest acquisition results into the TuneLog fields, which SalvaSetupCalib
    ''' later writes out as labelled text lines.
    ''' </summary>
    Public Sub TuneLog()
        ' All reads share one Try; if any of them throws, that field and every field after it keep
        ' their previous values with no error reported.
        Try
            PetMinMap = I6PCS_Acquisizione.MapMinimo
            PetMinInjTime = I6PCS_Acquisizione.TInjMinimo
            PetRegMap = My.Forms.IntX.riduttore.Map_minimo.valore
            ' Taken from the module field AcquisizBenzRegTmin rather than from the acquisition
            ' object.
            PetRegInjTime = AcquisizBenzRegTmin
            GasRegRef = I6PCS_Acquisizione.TInjMinimo
            GasRegInjTime = I6PCS_Acquisizione.TInjRegGas
            GasRegInt = I6PCS_Acquisizione.IntgasMinimoReg
            GasMinInjTime = I6PCS_Acquisizione.TInjMinimoGas
            GasMinInt = I6PCS_Acquisizione.IntGasMinimo
            GasPGas = I6PCS_Acquisizione.MediaPgas
            PetMinRPM = I6PCS_Acquisizione.RPMMinimo
        Catch

        End Try
    End Sub
#End Region

#Region "Log"
    ''' <summary>
    ''' Loads the twelve switch-over limits from a text file next to the executable. There is no
    ''' error handling, so a missing or unreadable file raises to the caller.
    ''' </summary>
    Public Sub carica_settaggi()
        Dim DMBFileReader As New StreamReader(My.Application.Info.DirectoryPath + "\swapconfig.dll")
        Dim prossimaRiga As String = DMBFileReader.ReadLine
        ' The first line is discarded; everything after it, line breaks included, becomes one
        ' string indexed by character position.
        prossimaRiga = DMBFileReader.ReadToEnd
        Temp_comm_min = My.Forms.IntX.myasc(Mid(prossimaRiga, 1, 1))
        Temp_comm_max = My.Forms.IntX.myasc(Mid(prossimaRiga, 2, 1))
        Temp_acomm_min = My.Forms.IntX.myasc(Mid(prossimaRiga, 3, 1))
        Temp_acomm_max = My.Forms.IntX.myasc(Mid(prossimaRiga, 4, 1))
        tempinterval = My.Forms.IntX.myasc(Mid(prossimaRiga, 5, 1))
        ' Pressure fields come in up-max, up-min, down-max, down-min order here, unlike the do/up
        ' order in which they are declared.
        Press_comm_up_mx = My.Forms.IntX.myasc(Mid(prossimaRiga, 6, 1))
        Press_comm_up_mn = My.Forms.IntX.myasc(Mid(prossimaRiga, 7, 1))
        Press_comm_do_mx = My.Forms.IntX.myasc(Mid(prossimaRiga, 8, 1))
        Press_comm_do_mn = My.Forms.IntX.myasc(Mid(prossimaRiga, 9, 1))
        press_min_gas_mn = My.Forms.IntX.myasc(Mid(prossimaRiga, 10, 1))
        press_min_gas_mx = My.Forms.IntX.myasc(Mid(prossimaRiga, 11, 1))
        pressinterval = My.Forms.IntX.myasc(Mid(prossimaRiga, 12, 1))
        DMBFileReader.Close()
        DMBFileReader = Nothing
    End Sub

    ''' <summary>
    ''' Writes one connection report per call; any failure after the folder exists is swallowed, so
    ''' nothing reaches the caller.
    ''' </summary>
    Public Sub ConnectionLog()
        ' The folder is created outside the Try, so a failure to create it still propagates.
        If Not Directory.Exists(My.Application.Info.DirectoryPath + "\Logs\Connections\") Then MkDir(My.Application.Info.DirectoryPath + "\Logs\Connections\")
        Try
            Dim LogWriter As StreamWriter
            ' The name combines day, month, two-digit year, an underscore, and 24-hour time with
            ' the ECU identity. Two calls in the same second for the same ECU produce the same
            ' name, and StreamWriter then overwrites the earlier report.
            LogWriter = New StreamWriter(My.Application.Info.DirectoryPath + "\Logs\Connections\Connection " + Format(Now, "ddMMyy_HHmmss") + " with " + My.Forms.IntX.ECU.identita.valore + ".txt")
            ' Header order (generator line, date, time, then seven ECU fields) matches SaveConfLog
            ' and FirmUpLog, so all three report types begin identically.
            LogWriter.WriteLine(VarApp.nome_applicazione + " - Connection Logs Generator")
            LogWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
            LogWriter.WriteLine(Format(Now, "HH:mm:ss"))
            LogWriter.WriteLine(My.Forms.IntX.ECU.identita.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.versioneEE.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.installatore.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.datainstallazione.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.datacollaudo.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.sistemautilizz.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.targa.valore)
            LogWriter.Close()
            LogWriter = Nothing
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Same header as ConnectionLog plus a section marker, but with no Try: any I/O error or
    ''' missing ECU value propagates to the caller.
    ''' </summary>
    Public Sub SaveConfLog()
        Dim LogWriter As StreamWriter
        If Not Directory.Exists(My.Application.Info.DirectoryPath + "\Logs\Config\") Then MkDir(My.Application.Info.DirectoryPath + "\Logs\Config\")
        LogWriter = New StreamWriter(My.Application.Info.DirectoryPath + "\Logs\Config\Configuration " + Format(Now, "ddMMyy_HHmmss") + " with " + My.Forms.IntX.ECU.identita.valore + ".txt")
        LogWriter.WriteLine(VarApp.nome_applicazione + " - Config Logs Generator")
        LogWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
        LogWriter.WriteLine(Format(Now, "HH:mm:ss"))
        LogWriter.WriteLine(My.Forms.IntX.ECU.identita.valore)
        LogWriter.WriteLine(My.Forms.IntX.ECU.versioneEE.valore)
        LogWriter.WriteLine(My.Forms.IntX.ECU.installatore.valore)
        LogWriter.WriteLine(My.Forms.IntX.ECU.datainstallazione.valore)
        LogWriter.WriteLine(My.Forms.IntX.ECU.datacollaudo.valore)
        LogWriter.WriteLine(My.Forms.IntX.ECU.sistemautilizz.valore)
        LogWriter.WriteLine(My.Forms.IntX.ECU.targa.valore)
        LogWriter.WriteLine("-> Config Report")
        LogWriter.Close()
        LogWriter = Nothing
    End Sub

    ''' <summary>
    ''' Writes a firmware upgrade report: the shared header, the old and new firmware names from the
    ''' caller, then the free-text report as given. Errors after the folder exists are swallowed.
    ''' </summary>
    Public Sub FirmUpLog(ByVal old As String, ByVal newf As String, ByVal reptxt As String)
        If Not Directory.Exists(My.Application.Info.DirectoryPath + "\Logs\Firmware Upgrade\") Then MkDir(My.Application.Info.DirectoryPath + "\Logs\Firmware Upgrade\")
        Try
            Dim LogWriter As StreamWriter
            LogWriter = New StreamWriter(My.Application.Info.DirectoryPath + "\Logs\Firmware Upgrade\Upgrade " + Format(Now, "ddMMyy_HHmmss") + " with " + My.Forms.IntX.ECU.identita.valore + ".txt")
            LogWriter.WriteLine(VarApp.nome_applicazione + " - Firmware Upgrade Logs Generator")
            LogWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
            LogWriter.WriteLine(Format(Now, "HH:mm:ss"))
            LogWriter.WriteLine(My.Forms.IntX.ECU.identita.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.versioneEE.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.installatore.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.datainstallazione.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.datacollaudo.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.sistemautilizz.valore)
            LogWriter.WriteLine(My.Forms.IntX.ECU.targa.valore)
            LogWriter.WriteLine("-> Firmware Upgrade Report")
            LogWriter.WriteLine("   Old :" + old)
            LogWriter.WriteLine("   New :" + newf)
            LogWriter.WriteLine("")
            LogWriter.WriteLine("-> Report")
            ' reptxt is written as a single WriteLine, so any line breaks it contains pass
            ' straight into the report.
            LogWriter.WriteLine(reptxt)
            LogWriter.Close()
            LogWriter = Nothing
        Catch ex As Exception
        End Try
    End Sub
#End Region

#Region "Pagine PDF"
    ''' <summary>
    ''' Opens the PDF at pdfpath on page PAGINA. It looks up a PDF reader's install folder in
    ''' HKEY_LOCAL_MACHINE and passes a page argument; whenever a key, version or executable cannot
    ''' be found, it falls back to letting the shell open the PDF without a page.
    ''' </summary>
    Public Sub PDFpage(ByVal PAGINA As Integer, ByVal pdfpath As String)
        Dim tmp As String
        Dim manpath As String = pdfpath
        Dim RegKeyValue As RegistryKey
        Dim VerStr As String, RegistryPath As String = "Software\Adobe\Acrobat Reader\"
        ' Two registry roots are tried in turn; only when both are missing does the PDF go
        ' straight to the shell.
        RegKeyValue = Registry.LocalMachine.OpenSubKey(RegistryPath)
        If RegKeyValue Is Nothing Then
            RegistryPath = "Software\Adobe\Adobe Acrobat\"
            RegKeyValue = Registry.LocalMachine.OpenSubKey(RegistryPath)
        End If
        If RegKeyValue Is Nothing Then
            ApriFile(manpath, Nothing)
        Else
            ' Each version subkey name is parsed as a number and the largest is kept. A name
            ' longer than four characters is cut to its first three before parsing, so "11.0" is
            ' compared whole. A name that does not parse is skipped by the empty Catch.
            Dim VerSt2() As String = RegKeyValue.GetSubKeyNames()
            VerStr = "0"
            For Each tmp In VerSt2
                If tmp.Length > 4 Then tmp = Mid(tmp, 1, 3)
                Try
                    If Double.Parse(tmp) > Double.Parse(VerStr) Then VerStr = tmp
                Catch ex As Exception
                End Try
            Next
            ' VerStr still "0" means no subkey parsed to a value above zero, so the page cannot be
            ' targeted.
            If Not VerStr <> "0" Then
                ApriFile(manpath, Nothing)
            Else
                ' With "11.0" chosen, for example, the key becomes the root + "11.0\InstallPath\",
                ' whose default value is read as the install folder.
                RegistryPath = RegistryPath + VerStr + "\InstallPath\"
                RegKeyValue = Registry.LocalMachine.OpenSubKey(RegistryPath)
                If RegKeyValue Is Nothing Then ApriFile(manpath, Nothing) : Exit Sub
                ' GetValue("") reads the key's default value; two executable names are tried
                ' before giving up on the page argument.
                tmp = RegKeyValue.GetValue("") & "\acrord32.exe"
                If Not New System.IO.FileInfo(tmp).Exists Then
                    'Se non trovo il percorso passo al metodo 2
                    tmp = RegKeyValue.GetValue("") & "\acrobat.exe"
                    If Not New System.IO.FileInfo(tmp).Exists Then
                        ApriFile(manpath, Nothing)
                        Exit Sub
                    End If
                End If
                Try
                    Dim MyApp As New ProcessStartInfo(tmp)
                    MyApp.UseShellExecute = True
                    MyApp.Verb = "Open"
                    ' Builds the arguments /a"page=N" "path"; with PAGINA 12 the reader receives
                    ' /a"page=12" followed by the quoted manual path.
                    MyApp.Arguments = " /a" & Chr(34) & "page=" & PAGINA & Chr(34) & " " & Chr(34) & manpath & Chr(34)
                    System.Diagnostics.Process.Start(MyApp)
                Catch
                    ' If the start fails, the shell is asked to open the reader executable found
                    ' above, without the manual.
                    ApriFile(tmp, Nothing)
                End Try

            End If
        End If
    End Sub
    ''' <summary>
    ''' Shell-executes a path with the Open verb, so the program registered for the file type
    ''' handles it.
    ''' </summary>
    Private Sub ApriFile(ByVal pathFile As String, ByVal argomenti As String)
        Dim MyApp As New ProcessStartInfo(pathFile)
        MyApp.UseShellExecute = True
        MyApp.Verb = "Open"
        ' In VB a String compared with Nothing equals "", so both Nothing and an empty string
        ' leave Arguments unset.
        If Not argomenti = Nothing And Not argomenti = "" Then MyApp.Arguments = argomenti
        System.Diagnostics.Process.Start(MyApp)
    End Sub
#End Region

#Region "File"
#Region "Salva"
    ''' <summary>
    ''' Writes a four-line header, then rows of characters taken from obj, starting at index
    ''' SHIFTER. With index2 "0" and index 249, one line of 250 characters is written from
    ''' obj(SHIFTER) to obj(SHIFTER + 249).
    ''' </summary>
    Public Sub SalvaFile(ByVal NomeFile As String, ByVal obj As Object, ByVal index As Integer, ByVal index2 As String, ByVal SHIFTER As Integer)
        'Scrive su di un file i dati della mappa base
        Dim i As Integer, u As Integer, DMBFileWriter As StreamWriter, prossimaRiga As String = ""
        DMBFileWriter = New StreamWriter(NomeFile)
        DMBFileWriter.WriteLine(VarApp.nome_applicazione + " - File Generator")
        DMBFileWriter.WriteLine(NomeFile)
        DMBFileWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
        DMBFileWriter.WriteLine(Format(Now, "HH:mm:ss"))
        ' index2 arrives as a String and is converted with CInt, so text that is not numeric
        ' throws before any row is written.
        For i = 0 To CInt(index2)
            For u = 0 To index
                ' Val turns each element into a number and Chr stores that number as one
                ' character; values outside 0 to 255 depend on Chr's own range rules.
                prossimaRiga &= Chr(Val(obj(u + SHIFTER)))
            Next
            DMBFileWriter.WriteLine(prossimaRiga)
        Next
        DMBFileWriter.Close()
        DMBFileWriter = Nothing
    End Sub

    ''' <summary>
    ''' Public overload of ApriFile with five arguments, separate from the private two-argument
    ''' shell opener above. It skips the four header lines and fills obj(0..index) from the
    ''' character at position u + 1 + SHIFTER.
    ''' </summary>
    Public Sub ApriFile(ByVal NomeFile As String, obj As Object, ByVal index As Integer, ByVal index2 As Integer, ByVal SHIFTER As Integer)
        Dim i As Integer, u As Integer, DMBFileReader As New StreamReader(NomeFile), prossimaRiga As String
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        ' The first pass consumes the rest of the stream with ReadToEnd, so any later pass sees an
        ' empty string.
        For i = 0 To index2
            prossimaRiga = DMBFileReader.ReadToEnd
            For u = 0 To index
                ' Each element has its own Try; an element that fails to convert keeps its old
                ' value and the loop moves on.
                Try
                    obj(u) = My.Forms.IntX.myasc(Mid(prossimaRiga, u + 1 + SHIFTER, 1))
                Catch

                End Try
            Next
        Next
        DMBFileReader.Close()
        DMBFileReader = Nothing
    End Sub

    ''' <summary>
    ''' Reads a table from a text export: after each line starting with "Table_read" it skips one
    ''' line, then takes 256 lines and stores two characters from each as a number offset by 127.
    ''' </summary>
    Public Sub ApriFileM3(ByVal NomeFile As String, obj As Object, ByVal index As Integer, ByVal index2 As Integer)
        Dim u As Integer, valore As String, DMBFileReader As New StreamReader(NomeFile), prossimaRiga As String
        Do While Not DMBFileReader.EndOfStream
            prossimaRiga = DMBFileReader.ReadLine
            If Mid(prossimaRiga, 1, 10) = "Table_read" Then
                prossimaRiga = DMBFileReader.ReadLine
                For u = 0 To 255
                    prossimaRiga = DMBFileReader.ReadLine
                    ' Characters 15 and 16 of each line are read with Val, so " 5" gives 132, "-3"
                    ' gives 124, and a non-numeric pair gives 0 and therefore 127.
                    valore = Mid(prossimaRiga, 15, 2)
                    obj(u) = 127 + Val(valore)
                Next
            End If
        Loop
        DMBFileReader.Close()
        DMBFileReader = Nothing
    End Sub
#End Region

#Region "Setup"
    ''' <summary>
    ''' Loads a gas-injector file (.dit) into the iniettore_gas settings; the field order must match
    ''' Salvainiett. On any exception the reader is closed and fields already assigned keep their
    ''' new values.
    ''' </summary>
    Friend Sub apriiniett(ByVal file As String)
        Dim DMBFileReader As New StreamReader(file)
        Try
            Dim spd As Boolean
            Dim prossimaRiga As String = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            ' Everything after the four header lines is read as one string, and each setting sits
            ' at a fixed character position.
            prossimaRiga = DMBFileReader.ReadToEnd
            My.Forms.IntX.iniettore_gas.pwm_freq.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 1, 1))
            My.Forms.IntX.iniettore_gas.duty_cycle.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 2, 1))
            My.Forms.IntX.iniettore_gas.tempo_speed_up.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 3, 1))
            ' The fourth character is the speed-up flag that Salvainiett writes as 255 or 0; here
            ' it only sets the local spd.
            If My.Forms.IntX.myasc(Mid(prossimaRiga, 4, 1)) = 255 Then spd = True Else spd = False
            My.Forms.IntX.iniettore_gas.Offset.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 5, 1))
            My.Forms.IntX.iniettore_gas.Res_min.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 6, 1))
            My.Forms.IntX.iniettore_gas.Res_max.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 7, 1))
            My.Forms.IntX.iniettore_gas.RispApertura.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 8, 1))
            DMBFileReader.Close()
            DMBFileReader = Nothing
        Catch ex As Exception
            DMBFileReader.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Loads a switcher setup file into the commutatore settings, in the order SalvaSwpSetup writes
    ''' them. On Error GoTo Fine means the first failure stops the load, leaving the earlier fields
    ''' changed and the later ones untouched.
    ''' </summary>
    Friend Sub apriswp(ByVal file As String)
        On Error GoTo Fine
        Dim DMBFileReader As New StreamReader(file)
        Dim prossimaRiga As String = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadToEnd
        My.Forms.IntX.commutatore.tcomm.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 1, 1))
        My.Forms.IntX.commutatore.tacomm.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 2, 1))
        My.Forms.IntX.commutatore.pcommup.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 3, 1))
        My.Forms.IntX.commutatore.lowpcomm.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 4, 1))
        My.Forms.IntX.commutatore.F1.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 5, 1))
        My.Forms.IntX.commutatore.F2.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 6, 1))
        My.Forms.IntX.commutatore.F3.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 7, 1))
        My.Forms.IntX.commutatore.F4.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 8, 1))
        My.Forms.IntX.commutatore.OpzioniUtente.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 9, 1))
        ' rs232_connection is cleared only around AcquisisciOpzioniUtente and is set to True
        ' afterward, whatever its value was before.
        My.Forms.IntX.rs232_connection = False
        My.Forms.IntX.AcquisisciOpzioniUtente()
        My.Forms.IntX.rs232_connection = True
        DMBFileReader.Close()
        DMBFileReader = Nothing
Fine:
    End Sub

    ''' <summary>
    ''' Loads a reducer file written by Salvarid: four reducer limits, then the pressure divisor,
    ''' which goes to the pressione object rather than riduttore.
    ''' </summary>
    Friend Sub apririd(ByVal file As String)
        On Error GoTo Fine
        Dim DMBFileReader As New StreamReader(file)
        Dim prossimaRiga As String = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadToEnd
        My.Forms.IntX.riduttore.Map_minimo.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 1, 1))
        My.Forms.IntX.riduttore.Map_massimo.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 2, 1))
        My.Forms.IntX.riduttore.PGas_minimo.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 3, 1))
        My.Forms.IntX.riduttore.PGas_massimo.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 4, 1))
        My.Forms.IntX.pressione.DivisorePgas.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 5, 1))
        DMBFileReader.Close()
        DMBFileReader = Nothing
Fine:
    End Sub

    ''' <summary>
    ''' Writes the eight injector characters in the order apriiniett and RiconosciIniettore read
    ''' them.
    ''' </summary>
    Public Sub Salvainiett(ByVal file As String)
        Dim DMBFileWriter As StreamWriter, spd As Boolean, prossimaRiga As String = ""
        DMBFileWriter = New StreamWriter(file)
        DMBFileWriter.WriteLine(VarApp.nome_applicazione + " - File Generator - Reducer Setup")
        DMBFileWriter.WriteLine(file)
        DMBFileWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
        DMBFileWriter.WriteLine(Format(Now, "HH:mm:ss"))
        prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.pwm_freq.valore)
        prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.duty_cycle.valore)
        prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.tempo_speed_up.valore)
        ' The fourth character records whether tempo_speed_up is non-zero: 255 when it is, 0 when
        ' it is zero. RiconosciIniettore checks this against the live value.
        spd = True
        If My.Forms.IntX.iniettore_gas.tempo_speed_up.valore = 0 Then spd = False
        If spd Then prossimaRiga &= Chr(255) Else prossimaRiga &= Chr(0)
        prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Offset.valore)
        prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Res_min.valore)
        prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Res_max.valore)
        prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.RispApertura.valore)
        DMBFileWriter.WriteLine(prossimaRiga)
        DMBFileWriter.Close()
        DMBFileWriter = Nothing
    End Sub

    ''' <summary>
    ''' Writes five characters: Map_minimo, Map_massimo, PGas_minimo, PGas_massimo and DivisorePgas,
    ''' the order apririd reads.
    ''' </summary>
    Public Sub Salvarid(ByVal file As String)
        Dim DMBFileWriter As StreamWriter, prossimaRiga As String = ""
        DMBFileWriter = New StreamWriter(file)
        DMBFileWriter.WriteLine(VarApp.nome_applicazione + " - File Generator - Reducer Setup")
        DMBFileWriter.WriteLine(file)
        DMBFileWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
        DMBFileWriter.WriteLine(Format(Now, "HH:mm:ss"))
        prossimaRiga &= Chr(My.Forms.IntX.riduttore.Map_minimo.valore)
        prossimaRiga &= Chr(My.Forms.IntX.riduttore.Map_massimo.valore)
        prossimaRiga &= Chr(My.Forms.IntX.riduttore.PGas_minimo.valore)
        prossimaRiga &= Chr(My.Forms.IntX.riduttore.PGas_massimo.valore)
        prossimaRiga &= Chr(My.Forms.IntX.pressione.DivisorePgas.valore)
        DMBFileWriter.WriteLine(prossimaRiga)
        DMBFileWriter.Close()
        DMBFileWriter = Nothing
    End Sub

    ''' <summary>
    ''' Writes nine switcher characters, OpzioniUtente last, the order apriswp reads.
    ''' </summary>
    Public Sub SalvaSwpSetup(ByVal file As String)
        Dim DMBFileWriter As StreamWriter, prossimaRiga As String = ""
        DMBFileWriter = New StreamWriter(file)
        DMBFileWriter.WriteLine(VarApp.nome_applicazione + " - File Generator - Switcher Setup")
        DMBFileWriter.WriteLine(file)
        DMBFileWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
        DMBFileWriter.WriteLine(Format(Now, "HH:mm:ss"))
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.tcomm.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.tacomm.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.pcommup.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.lowpcomm.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.F1.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.F2.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.F3.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.F4.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.OpzioniUtente.valore)
        DMBFileWriter.WriteLine(prossimaRiga)
        DMBFileWriter.Close()
        DMBFileWriter = Nothing
    End Sub

    Friend Sub aprisacu(ByVal file As String)
        On Error GoTo Fine
        Dim DMBFileReader As New StreamReader(file)
        Dim prossimaRiga As String = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        ' The fifth ReadLine reaches the first data line; CBool accepts the "True" and "False"
        ' text that Salvasacu writes with CStr.
        prossimaRiga = DMBFileReader.ReadLine
        My.Forms.IntX.commutatore.SuppAcustico = CBool(prossimaRiga)
        prossimaRiga = DMBFileReader.ReadLine
        My.Forms.IntX.commutatore.SuppPolit = CBool(prossimaRiga)
        ' Only the first twelve characters are read; the thirteenth character that Salvasacu
        ' appends (OpzioniUtente) is not loaded here.
        prossimaRiga = DMBFileReader.ReadToEnd
        My.Forms.IntX.commutatore.AvvisoAcustico1_Lung0.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 1, 1))
        My.Forms.IntX.commutatore.AvvisoAcustico1_Lung1.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 2, 1))
        My.Forms.IntX.commutatore.AvvisoAcustico2_Lung0.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 3, 1))
        My.Forms.IntX.commutatore.AvvisoAcustico2_Lung1.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 4, 1))
        My.Forms.IntX.commutatore.AvvisoPassaggioGas.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 5, 1))
        My.Forms.IntX.commutatore.AvvisoPassaggioBenzina.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 6, 1))
        My.Forms.IntX.commutatore.AvvisoCommutazioneAvv.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 7, 1))
        My.Forms.IntX.commutatore.AvvisoSpegnimentoMotore.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 8, 1))
        My.Forms.IntX.commutatore.AvvisoAutocommutazione.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 9, 1))
        My.Forms.IntX.commutatore.AvvisoErroriRilevati.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 10, 1))
        My.Forms.IntX.commutatore.AvvisoRiserva.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 11, 1))
        My.Forms.IntX.commutatore.EventiAvvisi.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 12, 1))
        DMBFileReader.Close()
        DMBFileReader = Nothing
Fine:
    End Sub

    ''' <summary>
    ''' Loads a channel setup file: 21 characters on the single line after the header, covering the
    ''' channel count, eight petrol channels, eight gas channels and three RPM settings.
    ''' </summary>
    Friend Sub aprichn(ByVal file As String)
        On Error GoTo Fine
        Dim DMBFileReader As New StreamReader(file)
        Dim prossimaRiga As String = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        ' Unlike the other loaders, this one reads just the fifth line instead of the rest of the
        ' file.
        prossimaRiga = DMBFileReader.ReadLine
        My.Forms.IntX.ECU.canali_impostati.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 1, 1))
        My.Forms.IntX.iniettore_benzina.Canale1.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 2, 1))
        My.Forms.IntX.iniettore_benzina.Canale2.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 3, 1))
        My.Forms.IntX.iniettore_benzina.Canale3.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 4, 1))
        My.Forms.IntX.iniettore_benzina.Canale4.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 5, 1))
        My.Forms.IntX.iniettore_benzina.Canale5.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 6, 1))
        My.Forms.IntX.iniettore_benzina.Canale6.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 7, 1))
        My.Forms.IntX.iniettore_benzina.Canale7.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 8, 1))
        My.Forms.IntX.iniettore_benzina.Canale8.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 9, 1))
        My.Forms.IntX.iniettore_gas.Canale1.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 10, 1))
        My.Forms.IntX.iniettore_gas.Canale2.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 11, 1))
        My.Forms.IntX.iniettore_gas.Canale3.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 12, 1))
        My.Forms.IntX.iniettore_gas.Canale4.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 13, 1))
        My.Forms.IntX.iniettore_gas.Canale5.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 14, 1))
        My.Forms.IntX.iniettore_gas.Canale6.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 15, 1))
        My.Forms.IntX.iniettore_gas.Canale7.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 16, 1))
        My.Forms.IntX.iniettore_gas.Canale8.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 17, 1))
        My.Forms.IntX.ECU.numero_canali.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 18, 1))
        My.Forms.IntX.iniettore_benzina.XPtres.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 19, 1))
        My.Forms.IntX.iniettore_benzina.RPMSource.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 20, 1))
        ' The stored character holds RPMdiv0 in units of 10000, so a stored 3 becomes 30000;
        ' Salvachn divides by the same factor.
        My.Forms.IntX.iniettore_benzina.RPMdiv0.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 21, 1)) * 10000
        DMBFileReader.Close()
Fine:
        DMBFileReader = Nothing
    End Sub

    ''' <summary>
    ''' Writes the 21 channel characters in aprichn's order. Building the line sits in a Try, so on
    ''' an exception the part built so far is still written and the file is closed.
    ''' </summary>
    Public Sub Salvachn(ByVal file As String)
        Dim DMBFileWriter As New StreamWriter(file)
        Dim prossimaRiga As String = ""
        Try
            DMBFileWriter.WriteLine(VarApp.nome_applicazione + " - File Generator - Channels Setup")
            DMBFileWriter.WriteLine(file)
            DMBFileWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
            DMBFileWriter.WriteLine(Format(Now, "HH:mm:ss"))
            prossimaRiga = Chr(My.Forms.IntX.ECU.canali_impostati.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.Canale1.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.Canale2.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.Canale3.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.Canale4.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.Canale5.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.Canale6.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.Canale7.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.Canale8.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Canale1.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Canale2.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Canale3.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Canale4.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Canale5.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Canale6.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Canale7.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_gas.Canale8.valore)
            prossimaRiga &= Chr(My.Forms.IntX.ECU.numero_canali.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.XPtres.valore)
            prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.RPMSource.valore)
            ' CInt rounds to the nearest integer, so 34999 is stored as 3 and reloads as 30000.
            prossimaRiga &= Chr(CInt(My.Forms.IntX.iniettore_benzina.RPMdiv0.valore / 10000))
        Catch ex As Exception
        End Try
        DMBFileWriter.WriteLine(prossimaRiga)
        DMBFileWriter.Close()
        DMBFileWriter = Nothing
    End Sub

    ''' <summary>
    ''' Writes four level thresholds, a speed code and the pull-up flag, then asks RentaDex_Setwin
    ''' to re-check its signals after the file is closed.
    ''' </summary>
    Public Sub salvasl(ByVal file As String)
        Dim DMBFileWriter As StreamWriter, pullup As Integer, prossimaRiga As String = ""
        DMBFileWriter = New StreamWriter(file)
        DMBFileWriter.WriteLine(VarApp.nome_applicazione + " - File Generator")
        DMBFileWriter.WriteLine(file)
        DMBFileWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
        DMBFileWriter.WriteLine(Format(Now, "HH:mm:ss"))
        If My.Forms.IntX.commutatore.SLPu100 Then pullup = 1 Else pullup = 0
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.l1.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.l2.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.l3.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.l4.valore)
        ' Speed code = Int((101 - levelspeed) / 20): levelspeed 1 gives 5, 81 gives 1, 101 gives
        ' 0.
        prossimaRiga &= Chr(CInt(Int((101 - My.Forms.IntX.commutatore.levelspeed.valore) / 2 / 10)))
        prossimaRiga &= Chr(pullup)
        DMBFileWriter.WriteLine(prossimaRiga)
        DMBFileWriter.Close()
        DMBFileWriter = Nothing
        My.Forms.RentaDex_Setwin.check_signals()
    End Sub

    ''' <summary>
    ''' Writes the two petrol injection-time characters, then twelve text lines of the form "value
    ''' &gt; label" from the TuneLog fields; ApriSetupCalib reads them back in this exact order.
    ''' </summary>
    Public Sub SalvaSetupCalib(ByVal file As String)
        Dim DMBFileWriter As StreamWriter, prossimaRiga As String = ""
        DMBFileWriter = New StreamWriter(file)
        DMBFileWriter.WriteLine(VarApp.nome_applicazione + " - File Generator")
        DMBFileWriter.WriteLine(file)
        DMBFileWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
        DMBFileWriter.WriteLine(Format(Now, "HH:mm:ss"))
        prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.Tinj_Minimo.valore)
        prossimaRiga &= Chr(My.Forms.IntX.iniettore_benzina.Tinj_Reg.valore)
        DMBFileWriter.WriteLine(prossimaRiga)
        DMBFileWriter.WriteLine(PetMinMap & " > MapMin")
        DMBFileWriter.WriteLine(PetMinInjTime & " > Inj@Min")
        DMBFileWriter.WriteLine(PetRegMap & " > MapReg")
        DMBFileWriter.WriteLine(PetRegInjTime & " > Inj@Reg")
        DMBFileWriter.WriteLine(GasRegRef & " > GasRegRef")
        DMBFileWriter.WriteLine(GasRegInjTime & " > GasRegInj")
        DMBFileWriter.WriteLine(GasRegInt & " > GasRegInt")
        DMBFileWriter.WriteLine(GasMinRef & " > GasMinRef")
        DMBFileWriter.WriteLine(GasMinInjTime & " > GasMinInj")
        DMBFileWriter.WriteLine(GasMinInt & " > GasMinInt")
        DMBFileWriter.WriteLine(GasPGas & " > Press.Gas")
        DMBFileWriter.WriteLine(PetMinRPM & " > RPM@Min")
        DMBFileWriter.Close()
        DMBFileWriter = Nothing
    End Sub

    ''' <summary>
    ''' Reads a file written by SalvaSetupCalib. The first failure jumps to Fine, where the reader
    ''' is closed if it is still open, and the remaining fields keep their old values.
    ''' </summary>
    Public Sub ApriSetupCalib(ByVal file As String)
        On Error GoTo Fine
        Dim DMBFileReader As New StreamReader(file)
        Dim prossimaRiga As String = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        prossimaRiga = DMBFileReader.ReadLine
        My.Forms.IntX.iniettore_benzina.Tinj_Minimo.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 1, 1))
        My.Forms.IntX.iniettore_benzina.Tinj_Reg.valore = My.Forms.IntX.myasc(Mid(prossimaRiga, 2, 1))
        ' Each line is split on " > " and the text before it is converted; line order, not the
        ' label, decides which field receives the value.
        PetMinMap = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        PetMinInjTime = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        PetRegMap = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        PetRegInjTime = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        GasRegRef = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        GasRegInjTime = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        GasRegInt = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        GasMinRef = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        GasMinInjTime = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        GasMinInt = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        GasPGas = CSng(Split(DMBFileReader.ReadLine, " > ")(0))
        ' The last value goes through CInt because PetMinRPM is an Integer; a fractional text
        ' value would be rounded.
        PetMinRPM = CInt(Split(DMBFileReader.ReadLine, " > ")(0))
        DMBFileReader.Close()
        DMBFileReader = Nothing
Fine:
        If DMBFileReader IsNot Nothing Then DMBFileReader.Close()
    End Sub

    ''' <summary>
    ''' Writes two Boolean lines as "True" or "False" text, then thirteen one-character warning
    ''' settings.
    ''' </summary>
    Public Sub Salvasacu(ByVal file As String)
        Dim DMBFileWriter As StreamWriter, prossimaRiga As String = ""
        DMBFileWriter = New StreamWriter(file)
        DMBFileWriter.WriteLine(VarApp.nome_applicazione + " - File Generator - Acoustic Setup")
        DMBFileWriter.WriteLine(file)
        DMBFileWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
        DMBFileWriter.WriteLine(Format(Now, "HH:mm:ss"))
        prossimaRiga = CStr(My.Forms.IntX.commutatore.SuppAcustico)
        DMBFileWriter.WriteLine(prossimaRiga)
        prossimaRiga = CStr(My.Forms.IntX.commutatore.SuppPolit)
        DMBFileWriter.WriteLine(prossimaRiga)
        prossimaRiga = Chr(My.Forms.IntX.commutatore.AvvisoAcustico1_Lung0.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.AvvisoAcustico1_Lung1.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.AvvisoAcustico2_Lung0.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.AvvisoAcustico2_Lung1.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.AvvisoPassaggioGas.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.AvvisoPassaggioBenzina.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.AvvisoCommutazioneAvv.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.AvvisoSpegnimentoMotore.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.AvvisoAutocommutazione.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.AvvisoErroriRilevati.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.AvvisoRiserva.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.EventiAvvisi.valore)
        prossimaRiga &= Chr(My.Forms.IntX.commutatore.OpzioniUtente.valore)
        DMBFileWriter.WriteLine(prossimaRiga)
        DMBFileWriter.Close()
        DMBFileWriter = Nothing
    End Sub
#End Region
#End Region

#Region "Sensori"
    ''' <summary>
    ''' Looks for a level-sensor file (.dls) whose levels match array_levels as it stood on entry.
    ''' Each file is loaded through RentaDex_Setwin, and the first full match, including the pull-up
    ''' flag, is returned by name; otherwise a single space is returned.
    ''' </summary>
    Public Function RiconosciSensore() As String
        Dim files() As String, ris As String = " ", file As System.Collections.IEnumerator, direct As String, len2 As Integer, len1 As Integer, ok As Boolean
        Dim tmp_sl() As Integer
        direct = path_sliv
        If Not Directory.Exists(path_sliv) Then MkDir(path_sliv)
        files = Directory.GetFiles(direct, "*.dls")
        file = files.GetEnumerator
        len2 = Len(direct)
        ' Snapshot of the five level entries taken before any file is loaded, used as the
        ' reference for every comparison.
        ReDim tmp_sl(4)
        Array.Copy(array_levels, tmp_sl, 5)
        Do While file.MoveNext() : Dim dim1 As Integer
            len1 = Len(file.Current)
            ' Each file is handed to RentaDex_Setwin.aprisl by setting OpenFile.FileName first.
            RentaDex_Setwin.OpenFile.FileName = file.Current.ToString
            RentaDex_Setwin.aprisl()
            Dim tmp_sl_cp() As Integer
            ReDim tmp_sl_cp(4)
            Array.Copy(array_levels, tmp_sl_cp, 5)
            For dim1 = 0 To 3
                array_levels(dim1) = Int(array_levels(dim1) / 100) * 100
            Next
            Array.Copy(tmp_sl_cp, array_levels, 5)
            ' The four thresholds must equal the snapshot exactly; the fifth entry is then turned
            ' into a Boolean (1 means True) and must equal commutatore.SLPu100.
            If array_levels(0) = tmp_sl(0) And array_levels(1) = tmp_sl(1) And array_levels(2) = tmp_sl(2) And array_levels(3) = tmp_sl(3) Then
                ok = False
                If array_levels(4) = 1 Then ok = True
                ' Name extraction: with a 10-character folder and "…\ABC.dls" of length 17,
                ' Mid(path, 11, 17 - 14) gives "ABC". GoTo vai ends the search at the first match.
                If ok = My.Forms.IntX.commutatore.SLPu100 Then ris = Mid(file.Current, len2 + 1, len1 - (len2 + 4)) : GoTo vai
            End If
        Loop
vai:
        Return ris
    End Function

    ''' <summary>
    ''' Returns the name of a file in folder p whose table equals vettore. Pressure-gas files are
    ''' compared as 16-bit values and all other extensions as bytes. A single space means no match.
    ''' </summary>
    Public Function RiconosciSensorePressTemp(ByVal p As String, ByVal ext As String, ByVal vettore As Object) As String
        Dim files() As String, ris As String = " ", file As System.Collections.IEnumerator, len2 As Integer, len1 As Integer
        ' If listing fails (usually because the folder does not exist), the Catch creates it and
        ' the Finally lists again, so the loop always runs on a fresh listing.
        Try
            files = Directory.GetFiles(p, "*" + ext)
        Catch
            MkDir(p)
        Finally
            files = Directory.GetFiles(p, "*" + ext)
            file = files.GetEnumerator
            len2 = Len(p)
            Do While file.MoveNext
                len1 = Len(file.Current)
                If ext = estensione_spgas Then
                    ' The loop does not stop at a match, so when several files match, the one
                    ' GetFiles lists last is returned.
                    If TestaTabellaTab16(vettore, file.Current) Then ris = Mid(file.Current, len2 + 1, len1 - (len2 + Len(ext)))
                Else
                    If TestaTabellaConArray(vettore, file.Current) Then ris = Mid(file.Current, len2 + 1, len1 - (len2 + Len(ext)))
                End If

            Loop
        End Try
        Return ris
    End Function
    ''' <summary>
    ''' Same folder scan as RiconosciSensorePressTemp, but each file is checked with TestaMappa,
    ''' which compares only the first dimensione_mappabase_x bytes.
    ''' </summary>
    Public Function RiconosciMappa(ByVal p As String, ByVal ext As String, ByVal vettore As Object) As String
        Dim files() As String, ris As String = " ", file As System.Collections.IEnumerator, len2 As Integer, len1 As Integer
        Try
            files = Directory.GetFiles(p, "*" + ext)
        Catch
            MkDir(p)
        Finally
            files = Directory.GetFiles(p, "*" + ext)
            file = files.GetEnumerator
            len2 = Len(p)
            Do While file.MoveNext
                len1 = Len(file.Current)
                If TestaMappa(vettore, file.Current) Then ris = Mid(file.Current, len2 + 1, len1 - (len2 + Len(ext)))
            Loop
        End Try
        Return ris
    End Function

    ''' <summary>
    ''' Same folder scan again, with each file checked through TestaTabellaConArray, whose
    ''' comparison branch depends on the length of vettore.
    ''' </summary>
    Public Function RiconosciIntegratore(ByVal p As String, ByVal ext As String, ByVal vettore As Object) As String
        Dim files() As String, ris As String = " ", file As System.Collections.IEnumerator, len2 As Integer, len1 As Integer
        Try
            files = Directory.GetFiles(p, "*" + ext)
        Catch
            MkDir(p)
        Finally
            files = Directory.GetFiles(p, "*" + ext)
            file = files.GetEnumerator
            len2 = Len(p)
            Do While file.MoveNext
                len1 = Len(file.Current)
                If TestaTabellaConArray(vettore, file.Current) Then ris = Mid(file.Current, len2 + 1, len1 - (len2 + Len(ext)))
            Loop
        End Try
        Return ris
    End Function
#End Region

#Region "Matrici"

    ''' <summary>
    ''' Returns the name of the first file in p whose 24-by-24 matrix equals matrix in every cell,
    ''' or a single space when none does.
    ''' </summary>
    Public Function RiconosciMatrice(ByVal p As String, ByVal ext As String, ByVal matrix As Object) As String
        Dim files() As String, ris As String = " ", file As System.Collections.IEnumerator, len2 As Integer, len1 As Integer, i As Integer, u As Integer
        Dim ArrayBase(23, 23) As Integer, Identica As Boolean = False
        Try
            files = Directory.GetFiles(p, "*" + ext)
        Catch
            MkDir(p)
        Finally
            files = Directory.GetFiles(p, "*" + ext)
            file = files.GetEnumerator
            len2 = Len(p)
            Do While file.MoveNext
                len1 = Len(file.Current)
                ApriFileMatrix(file.Current, ArrayBase)
                For i = 0 To 23
                    For u = 0 To 23
                        ' Identica becomes False at the first differing cell, and the jump to
                        ' Salta skips the rest of that file; it stays True only when all 576 cells
                        ' agree.
                        If matrix(i, u) = ArrayBase(i, u) Then Identica = True Else Identica = False : GoTo Salta
                    Next
                Next
' A match jumps to done and leaves the loop, so the first matching file in listing order wins.
Salta:          If Identica Then ris = Mid(file.Current, len2 + 1, len1 - (len2 + Len(ext))) : GoTo done
            Loop
done:
        End Try
        Return ris
    End Function

    ''' <summary>
    ''' Skips the four header lines and reads 24 lines of 24 characters, each stored minus 128, so a
    ''' character code of 128 gives 0 and 100 gives -28. Any exception ends the read silently.
    ''' </summary>
    Public Sub ApriFileMatrix(ByVal NomeFile As String, obj As Object)
        Dim u As Integer, y As Integer, DMBFileReader As StreamReader, prossimaRiga As String
        Try
            DMBFileReader = New StreamReader(NomeFile)
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            For y = 0 To 23
                prossimaRiga = DMBFileReader.ReadLine
                For u = 0 To 23
                    obj(y, u) = My.Forms.IntX.myasc(Mid(prossimaRiga, u + 1, 1)) - 128
                Next
            Next
            DMBFileReader.Close()
            DMBFileReader = Nothing
        Catch

        End Try
    End Sub
#End Region

#Region "Riconoscimento file"
#Region "Injector"
    ''' <summary>
    ''' Finds a .dit file whose injector values match the current iniettore_gas settings. It returns
    ''' the localized "unknow" word when none match, and sets tropmodified when a file matches on
    ''' every value except RispApertura.
    ''' </summary>
    Public Function RiconosciIniettore() As String
        Dim files() As String, ris As String = Languages.GetWord("unknow"), file As System.Collections.IEnumerator, direct As String, len2 As Integer, len1 As Integer, ok As Boolean = False
        direct = path_injtype
        Try
            files = Directory.GetFiles(direct, "*.dit")
        Catch
            MkDir(path_injtype)
        Finally
            files = Directory.GetFiles(direct, "*.dit")
            file = files.GetEnumerator
            len2 = Len(direct)
            Do While file.MoveNext
                len1 = Len(file.Current)
                Dim Objfil As New StreamReader(file.Current.ToString)
                ' p0 to p3 consume the four header lines; p4 holds the rest, where the eight
                ' values sit at fixed positions as Salvainiett writes them.
                Dim p0 As String = Objfil.ReadLine, p1 As String = Objfil.ReadLine, p2 As String = Objfil.ReadLine, p3 As String = Objfil.ReadLine, p4 As String = Objfil.ReadToEnd
                Dim valore_frequenza As Integer, valore_dutycyle As Integer, valore_tempospeedup As Integer, valore_stato_spupdis As Integer, valore_offset As Integer, valore_resminp As Integer
                Dim valore_resmaxp As Integer, valore_risposta_apertura As Integer, apert As Integer
                valore_frequenza = My.Forms.IntX.myasc(Mid(p4, 1, 1))
                valore_dutycyle = My.Forms.IntX.myasc(Mid(p4, 2, 1))
                valore_tempospeedup = My.Forms.IntX.myasc(Mid(p4, 3, 1))
                valore_stato_spupdis = My.Forms.IntX.myasc(Mid(p4, 4, 1))
                valore_offset = My.Forms.IntX.myasc(Mid(p4, 5, 1))
                valore_resminp = My.Forms.IntX.myasc(Mid(p4, 6, 1))
                valore_resmaxp = My.Forms.IntX.myasc(Mid(p4, 7, 1))
                valore_risposta_apertura = My.Forms.IntX.myasc(Mid(p4, 8, 1))
                Dim frequenza As Integer = My.Forms.IntX.iniettore_gas.pwm_freq.valore
                Dim dutycyle As Integer = My.Forms.IntX.iniettore_gas.duty_cycle.valore
                Dim tempospeedup As Integer = My.Forms.IntX.iniettore_gas.tempo_speed_up.valore
                Dim offset As Integer = My.Forms.IntX.iniettore_gas.Offset.valore
                Dim resminp As Integer = My.Forms.IntX.iniettore_gas.Res_min.valore
                Dim resmaxp As Integer = My.Forms.IntX.iniettore_gas.Res_max.valore
                Dim risposta_apertura As Integer = My.Forms.IntX.iniettore_gas.RispApertura.valore
                ' Full match on all seven values; the stored speed-up flag (255 for on) must also
                ' agree with whether the current tempo_speed_up is non-zero.
                If valore_frequenza = frequenza And valore_dutycyle = dutycyle And valore_tempospeedup = tempospeedup And valore_offset = offset And valore_resminp = resminp And valore_resmaxp = resmaxp And valore_risposta_apertura = risposta_apertura Then
                    If valore_stato_spupdis = 255 Then apert = 1 Else apert = 0
                    If (apert = 1) = (tempospeedup <> 0) Then ris = Mid(file.Current, len2 + 1, len1 - (len2 + 4))
                Else
                    ' A file that differs only in RispApertura still supplies a name, subject to
                    ' the same flag check.
                    If valore_frequenza = frequenza And valore_dutycyle = dutycyle And valore_tempospeedup = tempospeedup And valore_offset = offset And valore_resminp = resminp And valore_resmaxp = resmaxp Then
                        If valore_stato_spupdis = 255 Then apert = 1 Else apert = 0
                        If (apert = 1) = (tempospeedup <> 0) Then ris = Mid(file.Current, len2 + 1, len1 - (len2 + 4))
                        ' ok is set for every near-match, whether or not the flag check above
                        ' passed.
                        ok = True
                    End If
                End If
                Objfil.Close()
                Objfil = Nothing
            Loop
        End Try
        ' tropmodified is reset on every call: True only if at least one file differed from the
        ' settings in RispApertura alone.
        tropmodified = ok
        Return ris
    End Function
#End Region

    ''' <summary>
    ''' Lists the names of the language dictionaries in the program's Languages folder, without path
    ''' or ".dec_dict". A missing folder throws DirectoryNotFoundException; an empty folder gives a
    ''' zero-length array.
    ''' </summary>
    Public Function OttieniLingueDisponibili()
        Dim files() As String, direct As String, len2 As Integer, len1 As Integer, counter As Integer = 0
        '"Languages\*.dec_dict"
        direct = My.Application.Info.DirectoryPath + "\" + LangDir
        files = Directory.GetFiles(direct, "*.dec_dict")
        files = Directory.GetFiles(direct, "*.dec_dict")
        ' Dim with upper bound files.Length - 1 yields exactly one slot per file, and no slots
        ' when there are none.
        Dim languaggi(files.Length - 1) As String, file As System.Collections.IEnumerator = files.GetEnumerator
        len2 = Len(direct)
        Do While file.MoveNext
            len1 = Len(file.Current)
            ' The folder path has no trailing backslash, so the name starts at len2 + 2 and the
            ' length drops the backslash plus 9 extension characters. A 20-character folder with
            ' "Italiano.dec_dict" gives a length of 38, and Mid(path, 22, 8) gives "Italiano".
            languaggi(counter) = Mid(file.Current, len2 + 2, (len1 - (len2 + 10)))
            counter += 1
        Loop
        Return languaggi
    End Function
    ''' <summary>
    ''' Returns the bare names of the files in p that have extension est. p must end with a
    ''' backslash, because names start at Len(p) + 1; no matching file gives a zero-length array.
    ''' </summary>
    Public Function OttieniFilesDisponibili(ByVal p As String, ByVal est As String)
        Dim files() As String, len2 As Integer, len1 As Integer, counter As Integer = 0
        files = Directory.GetFiles(p, "*" + est)
        files = Directory.GetFiles(p, "*" + est)
        Dim languaggi(files.Length - 1) As String, file As System.Collections.IEnumerator = files.GetEnumerator
        len2 = Len(p)
        Do While file.MoveNext
            len1 = Len(file.Current)
            languaggi(counter) = Mid(file.Current, len2 + 1, (len1 - (len2 + Len(est))) + 0)
            counter += 1
        Loop
        Return languaggi
    End Function

    ''' <summary>
    ''' Scans the firmware folder for .dfw files whose name begins with Rad, takes the four
    ''' characters after Rad as a number, and keeps the largest.
    ''' </summary>
    Public Function OttieniFirmRecente(ByVal Rad As String) As String
        Dim dai As Integer, tutto As String, files() As String, a As Integer, direct As String
        direct = path_firmware
        files = Directory.GetFiles(direct, "*.dfw")
        files = Directory.GetFiles(direct, "*.dfw")
        Dim file As System.Collections.IEnumerator = files.GetEnumerator
        Dim counter As Integer = 0
        Dim len2 As Integer = Len(direct)
        Dim len1 As Integer
        Dim vert As String
        Do While file.MoveNext
            len1 = Len(file.Current)
            Try
                ' tutto is the file name without the folder, backslash or ".dfw", which is why the
                ' offsets here are 2 and 5.
                tutto = Mid(file.Current, len2 + 2, len1 - (len2 + 5))
                ' Only the first six characters are compared with Rad, so a Rad of any other
                ' length never matches.
                If Mid(tutto, 1, 6) = Rad Then
                    vert = Mid(tutto, Len(Rad) + 1, 4)
                    ' Val reads leading digits, so "0123" gives 123 and a non-numeric run gives 0.
                    ' Since dai starts at 0, only positive values change it.
                    a = Val(vert)
                    If a > dai Then dai = a
                End If
                counter += 1
            Catch
            End Try
        Loop
        ' The highest version is split into a major part and a two-digit minor part: 123 gives 1
        ' and 23, so the result is Rad + "1.23.dfw". Below 100 the major part is 0, so 45 gives
        ' Rad + "0.45.dfw". With no matching file the result is Rad + "0.00.dfw".
        Dim resto As Integer = Int(dai / 100)
        Dim decimo As Integer
        decimo = dai - (resto * 100)
        Return Rad + resto.ToString + "." + Format(decimo, "00") + ".dfw"
    End Function
#End Region

#Region "Funzioni"
    ''' <summary>
    ''' Returns False for 0 and for 1 and True for every other value, for example 2 or -1.
    ''' </summary>
    Public Function ConvToBool(ByVal inval As Integer) As Boolean
        Dim ritorno As Boolean = False
        If inval = 1 Or inval = 0 Then ritorno = False Else ritorno = True
        Return ritorno
    End Function

    ''' <summary>
    ''' Compares a table file against IntX.array_tabella rather than against tab; every one of the
    ''' 256 bytes must match.
    ''' </summary>
    Public Function TestaTabella(ByVal tab As Object, ByVal file As String) As Boolean
        Dim retval As Boolean, a As Integer
        Dim vettore(255) As Byte
        ApriFileTab(file, vettore)
        retval = True
        For a = 0 To 255
            If vettore(a) <> My.Forms.IntX.array_tabella(a) Then retval = False
        Next
        Return retval
    End Function
    ''' <summary>
    ''' Like TestaTabella, but checks the 256 bytes against the caller's tab.
    ''' </summary>
    Public Function TestaTabellaTab(ByVal tab As Object, ByVal file As String) As Boolean
        Dim retval As Boolean, a As Integer
        Dim vettore(255) As Byte
        ApriFileTab(file, vettore)
        retval = True
        For a = 0 To 255
            If vettore(a) <> tab(a) Then retval = False
        Next
        Return retval
    End Function

    ''' <summary>
    ''' 16-bit version: the file is decoded by ApriFileTab16, then all 256 values must equal tab.
    ''' </summary>
    Public Function TestaTabellaTab16(ByVal tab As Object, ByVal file As String) As Boolean
        Dim retval As Boolean, a As Integer
        Dim vettore(255) As Integer
        ApriFileTab16(file, vettore)
        retval = True
        For a = 0 To 255
            If vettore(a) <> tab(a) Then retval = False
        Next
        Return retval
    End Function

    ''' <summary>
    ''' Compares a table file with tab, choosing the layout from tab's size. Tables of 25 or 32 to
    ''' 33 entries are stored reversed in the file, and larger tables are compared only up to 256
    ''' entries.
    ''' </summary>
    Public Function TestaTabellaConArray(ByVal tab As Object, ByVal file As String) As Boolean
        Dim retval As Boolean, a As Integer, maxdim As Integer
        Dim vettore(255) As Byte
        ApriFileTab(file, vettore)
        retval = True
        maxdim = tab.Length - 1
        If maxdim > 255 Then maxdim = 255
        ' For a 25-entry array, file bytes 0 to 23 must equal tab(23) down to tab(0); tab(24) is
        ' not compared.
        If maxdim = 24 Then
            For a = 0 To (maxdim - 1)
                If vettore(a) <> tab((maxdim - 1) - a) Then retval = False
            Next
        ElseIf maxdim = 31 Or maxdim = 32 Then
            For a = 0 To 23
                If vettore(a) <> tab(23 - a) Then retval = False
            Next
            ' Byte 25 must also equal 11 minus the current PSIRPM setting, so with PSIRPM 3 the
            ' file must hold 8 there.
            If (retval And vettore(25) <> (11 - My.Forms.IntX.iniettore_gas.PSIRPM.valore)) Then retval = False
        Else
            For a = 0 To maxdim
                If vettore(a) <> tab(a) Then retval = False
            Next
        End If
        Return retval
    End Function

    ''' <summary>
    ''' Checks only the first dimensione_mappabase_x (250) bytes of the file against tab; bytes 250
    ''' to 255 are ignored.
    ''' </summary>
    Public Function TestaMappa(ByVal tab As Object, ByVal file As String) As Boolean
        Dim retval As Boolean, a As Integer
        Dim vettore(255) As Byte
        ApriFileTab(file, vettore)
        retval = True
        For a = 0 To dimensione_mappabase_x - 1
            If vettore(a) <> tab(a) Then retval = False
        Next
        Return retval
    End Function

    ''' <summary>
    ''' Fills obj(0..255) from the characters after the four header lines. An exception stops the
    ''' fill, leaving the remaining entries as they were, which is zero in the fresh arrays the
    ''' Testa functions pass.
    ''' </summary>
    Public Sub ApriFileTab(ByVal NomeFile As String, obj As Object)
        Dim u As Integer, DMBFileReader As StreamReader, prossimaRiga As String
        Try
            DMBFileReader = New StreamReader(NomeFile)
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadToEnd
            For u = 0 To 255
                obj(u) = My.Forms.IntX.myasc(Mid(prossimaRiga, u + 1, 1))
            Next
            DMBFileReader.Close()
            DMBFileReader = Nothing
        Catch

        End Try
    End Sub
    ''' <summary>
    ''' Reads 256 low bytes, then, when the data is long enough, adds 256 times the matching byte
    ''' from the second block of 256 characters.
    ''' </summary>
    Public Sub ApriFileTab16(ByVal NomeFile As String, obj As Object)
        Dim u As Integer, DMBFileReader As StreamReader, prossimaRiga As String, size As Integer
        Try
            DMBFileReader = New StreamReader(NomeFile)
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadLine
            prossimaRiga = DMBFileReader.ReadToEnd
            For u = 0 To 255
                obj(u) = My.Forms.IntX.myasc(Mid(prossimaRiga, u + 1, 1))
            Next
            size = Len(prossimaRiga)
            ' A single 256-character line written with WriteLine reads back as 258 characters with
            ' its line break, so any length over 258 signals a second block.
            If size > 258 Then
                For u = 256 To 511
                    ' Entry u - 256 gains the high byte from position u + 1: a low byte of 52 and
                    ' a high byte of 18 give 18 × 256 + 52 = 4660.
                    obj(u - 256) = obj(u - 256) + (My.Forms.IntX.myasc(Mid(prossimaRiga, u + 1, 1)) * 256)
                Next
            End If
            DMBFileReader.Close()
            DMBFileReader = Nothing
        Catch

        End Try
    End Sub
#End Region


End Module

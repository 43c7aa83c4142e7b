Imports System.IO
Imports System.Text

''' <summary>
''' Language switch, manuals and diagram links. The shell's requests reach the stand-ins of
''' stubs/shell (libshell32.so and acrord32.exe in the folder on LD_LIBRARY_PATH; build-and-test.sh
''' puts it there), which write one tab-separated line each to SHELL_STUB_LOG.
''' </summary>
Public Class LanguageTests

    Private ReadOnly registro As String = Path.Combine(Ambiente.Cartella, "shell-" & Guid.NewGuid().ToString("N") & ".log")

    Public Sub New()
        Environment.SetEnvironmentVariable("SHELL_STUB_LOG", registro)
    End Sub

    ''' <summary>The fields of the n-th request the shell stand-ins recorded (1 is the first).</summary>
    Private Function Richiesta(ByVal n As Integer) As String()
        Assert.True(Attendi(Function() File.Exists(registro) AndAlso File.ReadAllText(registro).Split(ControlChars.Lf).Length > n, 30))
        Return File.ReadAllLines(registro)(n - 1).Split(ControlChars.Tab)
    End Function

    ''' <summary>
    ''' Choosing a dictionary in the main window's list re-texts the main window, the other windows
    ''' (here the real-time monitor and its settings window) and the status words; the unit is polled
    ''' again (Idle), whatever mode the re-texted settings window left.
    ''' </summary>
    <Fact>
    Public Sub ChoosingALanguageReTextsTheWindowsAndStatusWords()
        Dim dizionario As String = Path.Combine(Path.GetDirectoryName(GetType(RentaDex_Browser).Assembly.Location), "Languages", "Prova.dec_dict")
        File.WriteAllText(dizionario, String.Join(vbCrLf, "#DEC2001 Dictionary Module", "Prova", "Manuals#Manuali di prova",
                                                  "onoff#Acceso/spento", "Minimum#Al minimo", "Gas#Metano", "#END"), Encoding.GetEncoding(1252))
        Dim archivio As String = Variabili_applicazione.AexpPath
        Variabili_applicazione.AexpPath = Directory.CreateDirectory(Path.Combine(Ambiente.Cartella, "Archives")).FullName
        Dim finestra As RentaDex_Browser = Global.RENTADEX.My.MyProject.Forms.RentaDex_Browser
        Try
            finestra.Show()
            Assert.True(Attendi(Function() finestra.ComboBox1.Items.Contains("Prova"), 30))

            Unita.modalita = "RealTimeX"
            finestra.ComboBox1.SelectedItem = "Prova"

            Assert.Equal("Manuali di prova", finestra.Label15.Text)
            Assert.Equal("Acceso/spento", Global.RENTADEX.My.MyProject.Forms.RentaDex_RTMonitor.CheckBox10.Text)
            Assert.Equal("Al minimo", finestra.settaggio.TabPage4.Text)
            Assert.Equal("Metano", Variabili_applicazione.Wgas)
            Assert.Equal("Idle", Unita.modalita)
        Finally
            finestra.ComboBox1.SelectedItem = "Italiano"
            finestra.Close()
            Application.DoEvents() ' the quit message of Application.Exit (see StartTests)
            File.Delete(dizionario)
            Variabili_applicazione.AexpPath = archivio
        End Try
    End Sub

    ''' <summary>
    ''' A diagram on the Diagrams page (a file of maindir\Diagrams) goes to ShellExecute with its
    ''' full name and the default verb; so does the maker's web address of the logo.
    ''' </summary>
    <Fact>
    Public Sub DiagramLinkHandsItsFileToTheShell()
        Dim cartella As String = Variabili_applicazione.maindir
        Directory.CreateDirectory(Path.Combine(Ambiente.Cartella, "Diagrams"))
        File.WriteAllText(Path.Combine(Ambiente.Cartella, "Diagrams", "Cablaggio 4 cilindri.pdf"), "")
        Variabili_applicazione.maindir = Ambiente.Cartella & "\"
        Using finestra As New RentaDex_Browser
            Try
                finestra.menu_drive("Diagrams")
                Assert.Equal("Cablaggio 4 cilindri.pdf", finestra.LinkLabel1.Text)
                ' What a click on the link (LinkLabel_LinkClicked) does.
                finestra.menu_drive(finestra.LinkLabel1.Tag)
                ' What a click on the maker's logo (LogoBox_Click) does; the shell's answer comes back.
                Assert.True(finestra.GoURL(Variabili_applicazione.VarApp.web_produttore) > 32)
            Finally
                Variabili_applicazione.maindir = cartella
            End Try
        End Using

        Assert.Equal({"ShellExecuteA", "", Ambiente.Cartella & "\Diagrams\Cablaggio 4 cilindri.pdf"}, Richiesta(1).Take(3))
        Assert.Equal(Variabili_applicazione.VarApp.web_produttore, Richiesta(2)(2))
    End Sub

    ''' <summary>
    ''' Manuals go to the PDF reader the registry names (acrord32.exe in its InstallPath) with the
    ''' page: the manual of the current language, the English one when that is missing.
    ''' </summary>
    <Fact>
    Public Sub ManualOfTheLanguageGoesToTheReaderOrTheEnglishOne()
        Dim lettore As String = Environment.GetEnvironmentVariable("LD_LIBRARY_PATH").Split(":"c).First(Function(d) File.Exists(Path.Combine(d, "acrord32.exe")))
        Dim manuali As String = Variabili_applicazione.manuals_path
        Using chiave As Microsoft.Win32.RegistryKey = My.Computer.Registry.LocalMachine.CreateSubKey("Software\Adobe\Acrobat Reader\11.0\InstallPath")
            chiave.SetValue("", lettore)
        End Using
        Directory.CreateDirectory(Path.Combine(Ambiente.Cartella, "Manuals"))
        File.WriteAllText(Path.Combine(Ambiente.Cartella, "Manuals", "Manual_IMP6_IT.pdf"), "")
        Variabili_applicazione.manuals_path = Ambiente.Cartella & "\Manuals\"
        Try
            Using finestra As New RentaDex_Browser
                finestra.OpenPDFfile(4)
                Assert.Equal({"acrord32.exe", "open", Ambiente.Cartella & "\Manuals\Manual_IMP6_IT.pdf", "/apage=4"}, Richiesta(1).Take(4))

                Variabili_applicazione.LangFile = "Deutsch"
                finestra.OpenPDFfile(1)
                Assert.Equal(Ambiente.Cartella & "\Manuals\Manual_IMP6_EN.pdf", Richiesta(2)(2))
            End Using
        Finally
            Variabili_applicazione.LangFile = "Italiano"
            Variabili_applicazione.manuals_path = manuali
            My.Computer.Registry.LocalMachine.DeleteSubKeyTree("Software\Adobe")
        End Try
    End Sub

End Class

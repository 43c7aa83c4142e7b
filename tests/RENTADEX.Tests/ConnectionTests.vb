Imports System.IO

''' <summary>
''' Connecting to the ECU (the simulator) through the main window and IntX/Rs232, the reply frames
''' and the rule that drops a link which stops answering.
''' </summary>
Public Class ConnectionTests

    ''' <summary>
    ''' The connect button's work with the port list on AUTO: the unit is found, its identity,
    ''' fitting data and channels are read, the flag write reaches it, the settings file and the
    ''' connection log are written, the status line shows it on line; a second press disconnects.
    ''' </summary>
    <Fact>
    Public Sub ConnectOnAutoReadsTheUnitAndWritesIniAndLog()
        Simulatore.Connetti()
        Unita.Rs232_close()
        Dim testo = Function(indirizzo As Integer, n As Integer) Text.Encoding.GetEncoding(1252).GetString(Leggi(51, indirizzo, n))
        Dim memoria As Byte()() = Simulatore.Memoria()
        Scrivi(48, 23, 0) : Scrivi(3, 6, 8)
        Dim archivio As String = Variabili_applicazione.AexpPath
        Variabili_applicazione.AexpPath = Directory.CreateDirectory(Path.Combine(Ambiente.Cartella, "Archives")).FullName
        Dim cartella As String = Path.GetDirectoryName(GetType(IntX).Assembly.Location)
        Dim inizio As Date = Now.AddSeconds(-1)
        Dim f As RentaDex_Browser = Global.RENTADEX.My.MyProject.Forms.RentaDex_Browser
        Try
            f.Show()
            f.PortBox.Text = "AUTO"
            f.ConnettiDisconnetti()

            Dim id As String = testo(32, 16)
            Assert.True(Unita.rs232_connection)
            Assert.StartsWith(id, f.ECULABEL.Text)
            Assert.Equal(CInt(Leggi(51, 15)(0)), Unita.ECU.numero_canali.valore)
            Assert.Equal(1, Leggi(48, 23)(0))
            Assert.Equal("7", Crypto.DecryptString(File.ReadAllLines(Path.Combine(cartella, "RENTADEX.ini"))(28)))
            Dim log As String = Directory.GetFiles(Path.Combine(cartella, "Logs", "Connections"), "Connection * with " & id & ".txt").Single(Function(x) File.GetLastWriteTime(x) >= inizio)
            Assert.Equal({id, testo(224, 8), testo(64, 32), testo(8, 6), testo(0, 6), testo(144, 32), testo(128, 8)}, File.ReadAllLines(log).Skip(3))
            Assert.True(Attendi(Function() f.stbar.Text.EndsWith("On Line - " & id & " on COM7 @19200bps") AndAlso f.Button1.BackColor = Drawing.Color.GreenYellow, 30))

            f.ConnettiDisconnetti()
            Assert.False(Unita.rs232_connection)
            Assert.False(Unita.mors232.IsOpen)
        Finally
            f.Dispose()
            Variabili_applicazione.AexpPath = archivio
            Ripristina(memoria)
        End Try
    End Sub

    ''' <summary>
    ''' A reply is one data byte per request, high byte first, closed by STF; a reply that comes short
    ''' changes no value and clears the count of bytes sent.
    ''' </summary>
    <Fact>
    Public Sub ReplyFramesAreReadHighByteFirstAndAShortOneIsDropped()
        Simulatore.Connetti()
        Dim rpm As IntX.segnale = Unita.iniettore_benzina.rpm
        Unita.AzzeraListaSegnali()
        Unita.get_data(rpm, True, 2, 0, 1)
        Unita.get_data(Unita.ECU.numero_canali, True, 1, 0, 1)
        Unita.TrasmettiRichiesteSegnali()
        Unita.RecuperoDatiDaBufferRX()
        Assert.Equal(850, rpm.valore)
        Assert.Equal(4, Unita.ECU.numero_canali.valore)

        ' a reply cut short: one data byte and STF, where three and STF are due
        rpm.valore = 0
        Unita.mors232.Write(Chr(&HA6) & Chr(0) & Chr(128) & Chr(&H59))
        Unita.RecuperoDatiDaBufferRX()
        Assert.Equal(0, rpm.valore)
        Assert.Equal(0, Unita.ByteInviati)
        Unita.AzzeraListaSegnali()
    End Sub

    ''' <summary>
    ''' Each second closes a window of pings; a window with a ping lost counts, one with no ping does
    ''' not, and the sixth counted window drops the link (after the program's message).
    ''' </summary>
    <Fact>
    Public Sub TheSixthWindowWithLostPingsDropsTheLink()
        Simulatore.Connetti()
        Dim finestra = Sub(pings As Integer, risposte As Integer)
                           Unita.PINGCOUNTER = pings
                           Unita.PINGSUCCESS = risposte
                           Gestore(Unita, "Connectionsampler_Tick", EventArgs.Empty)
                       End Sub
        Unita.COMFAILCOUNTER = 0
        Using chiudi As New Timer With {.Interval = 200, .Enabled = True}
            AddHandler chiudi.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(m) m.Modal).ToList().ForEach(Sub(m) m.Close())
            For i As Integer = 1 To 5
                finestra(2, 1)
                finestra(0, 0)
            Next
            Assert.True(Unita.rs232_connection)
            Assert.Equal(0, Unita.PINGCOUNTER)
            finestra(5, 4)
        End Using
        Assert.False(Unita.rs232_connection)
        Assert.False(Unita.mors232.IsOpen)
        Simulatore.Connetti()
        Assert.True(Unita.QuickPingPong(19200))
    End Sub

End Class

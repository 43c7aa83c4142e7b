Imports System.Net
Imports System.Reflection
Imports Impxupdater

'The updater's jobs through Form1's own code. Its folder (My.Application.Info.DirectoryPath) is the one
'Impxupdater.exe is loaded from; the web server is reached, as through http_proxy, at a listener here.
Public Class UpdaterTests

    ''' <summary>
    ''' Folder the updater's own assembly is loaded from; the tests put RENTADEX.exe here and clear
    ''' languages, Updates and Temp out of it afterwards.
    ''' </summary>
    Shared ReadOnly cartella_app As String = Path.GetDirectoryName(GetType(Form1).Assembly.Location)
    ''' <summary>
    ''' Path under the server host that files are fetched from; Server.Files keys are this prefix
    ''' plus the file's relative name, unescaped.
    ''' </summary>
    Const sito As String = "/NewUpdates/UPDATE/EXPLORER/Belrilin/"

    <Fact>
    Public Sub Start_finds_the_program_and_shows_the_connection_status()
        Dim f As Form1
        ' The program file has to be in place before Form1 is created; FileDiProva deletes it when
        ' the Using ends.
        Using server As New Server(), programma As New FileDiProva(Path.Combine(cartella_app, "RENTADEX.exe"), "old")
            ' DefaultWebProxy is process-wide, so it is set before the form sends its first
            ' request, and it still points at this listener after the test.
            WebRequest.DefaultWebProxy = server.Proxy
            f = New Form1()
            f.Show()
            Assert.Equal("Connected", Membro(f, "ToolStripStatusLabel2").Text)
            ' Through a proxy the request line carries the absolute URI, and the trailing space
            ' before the HTTP version pins the path to exactly "/".
            Assert.StartsWith("GET http://www.vendor.example/ ", server.Richieste(0))
            Assert.EndsWith("/EXPLORER/", Membro(f, "web_address"))
        End Using
        ' The Using has already disposed the server, so the listener is stopped when this tick
        ' runs and the status is expected to show the link as down.
        Chiama(f, "Timer1_Tick", Nothing, EventArgs.Empty)
        Assert.Equal("Disconnected", Membro(f, "ToolStripStatusLabel2").Text)
        f.Dispose()
    End Sub

    <Fact>
    Public Sub Check_reads_the_listing_and_tells_a_newer_server_file()
        Using f As New Form1(), installato As New FileDiProva(Path.GetTempFileName(), "installed")
            ' Rows are separated by "<br>", so the trailing separator leaves a third, empty item
            ' after the two listing rows.
            Dim righe As ArrayList = Chiama(f, "Elimina_tag", "01/02/2030 10.15|11|RENTADEX.exe<br>01/02/2000 10.15|9|languages/Italiano.lng<br>")
            Assert.Equal({"01/02/2030 10.15|11|RENTADEX.exe", "01/02/2000 10.15|9|languages/Italiano.lng", ""}, righe.ToArray())
            ' A relative name is accepted only while it stays under the given folder:
            ' "languages/Italiano.lng" stays, and "../RENTADEX.exe" climbs out and is refused.
            Assert.True(Chiama(f, "Resta_in_cartella", cartella_app & "\Temp\", "languages/Italiano.lng"))
            Assert.False(Chiama(f, "Resta_in_cartella", cartella_app & "\Temp\", "../RENTADEX.exe"))
            ' Date of the temporary file written just now, in the form MyDateCompare takes as its
            ' second argument.
            Dim data_ora_installed As String = CStr(Chiama(f, "LastUpdate", installato.Percorso))
            'as Btn_check_Click turns the server's date into the format MyDateCompare reads
            Assert.Equal(1, Chiama(f, "MyDateCompare", "01/02/2030 10.15".Replace(".", ":") & ".00", data_ora_installed))
            ' "01/02/2030 10.15" becomes "01/02/2030 10:15.00" and gives 1 (the server's file is
            ' newer) against a file written now, while the 2000 date gives -1.
            Assert.Equal(-1, Chiama(f, "MyDateCompare", "01/02/2000 10.15".Replace(".", ":") & ".00", data_ora_installed))
        End Using
    End Sub

    <Fact>
    Public Sub Download_installs_the_files_and_writes_the_log()
        Dim documenti As String = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "/explorer files/"
        ' A GUID file name keeps the downloaded diagram from overwriting an existing one.
        Dim schema As String = "Diagrams/" & Guid.NewGuid().ToString() & ".pdf"
        ' Records the outermost folder this test creates: the whole "explorer files" folder if it
        ' is missing, otherwise Diagrams if that is missing, otherwise Nothing. Cleanup then
        ' removes only what did not exist before.
        Dim nuova As String = If(Not Directory.Exists(documenti), documenti, If(Not Directory.Exists(documenti & "Diagrams"), documenti & "Diagrams", Nothing))
        Using server As New Server(), programma As New FileDiProva(Path.Combine(cartella_app, "RENTADEX.exe"), "old"),
              f As New Form1()
            server.Files(sito & "RENTADEX.exe") = "new program"
            server.Files(sito & "languages/Italiano.lng") = "parole"
            ' Stored under the unescaped path; the request arrives with the space written as %20,
            ' and Servi unescapes it before the lookup.
            server.Files(sito & "explorer files/" & schema) = "schema"
            WebRequest.DefaultWebProxy = server.Proxy
            f.Show()
            'what the check leaves when it finds one file of each kind newer on the server
            For Each tipo As String In {"program", "languages", "explorer"}
                ' Field names are built from the kind, e.g. "data_ora_languages_files_svr", and
                ' each gets one server date.
                Membro(f, "data_ora_" & tipo & "_files_svr").Add("01/02/2030 10.15")
                Membro(f, "CheckedListBox1").Items.Add(tipo, False)
            Next
            Membro(f, "program_files_to_update").Add("RENTADEX.exe")
            Membro(f, "languages_files_to_update").Add("languages/Italiano.lng")
            Membro(f, "explorer_files_to_update").Add("explorer files/" & schema)
            ' PerformClick raises Click only on an enabled, visible button, so the button is
            ' switched on by hand.
            Membro(f, "Btn_download").Enabled = True
            'with every kind unchecked nothing is fetched and the form is left as it was
            Membro(f, "Btn_download").PerformClick()
            Assert.False(Membro(f, "downloading"))
            Assert.True(Membro(f, "Btn_download").Enabled)
            For i As Integer = 0 To 2
                Membro(f, "CheckedListBox1").SetItemChecked(i, True)
            Next

            ' A WinForms Timer ticks only while messages are pumped, which the DoEvents loop below
            ' does; each tick closes the message boxes the download raises so that it can carry
            ' on.
            Using chiudi_messaggi As New Timer With {.Interval = 200, .Enabled = True}
                AddHandler chiudi_messaggi.Tick, Sub() ChiudiAltreForm(f)
                Membro(f, "Btn_download").PerformClick()
                ' The 20-second limit keeps a stuck download from hanging the test; the assertions
                ' fail instead.
                Dim fine As Date = Now.AddSeconds(20)
                Do While Membro(f, "downloading") AndAlso Now < fine
                    Application.DoEvents()
                Loop
            End Using
            Try
                ' The request lines are joined so that Contains searches all of them; the space in
                ' "explorer files" must go out escaped as %20.
                Assert.Contains("GET http://www.vendor.example" & sito & "explorer%20files/" & schema & " ", String.Join(vbLf, server.Richieste))
                Assert.Equal("new program", File.ReadAllText(Path.Combine(cartella_app, "RENTADEX.exe")))
                Assert.Equal("parole", File.ReadAllText(Path.Combine(cartella_app, "languages/Italiano.lng")))
                Assert.Equal("schema", File.ReadAllText(documenti & schema))
                Assert.False(Directory.Exists(Path.Combine(cartella_app, "Temp")))
                ' Single requires exactly one .htm log; none or several fail the test.
                Dim log As String = File.ReadAllText(Directory.GetFiles(Path.Combine(cartella_app, "Updates"), "*.htm").Single())
                Assert.Contains("\RENTADEX.exe<br>", log)
                Assert.Contains("\languages\Italiano.lng<br>", log)
                Assert.Contains("\explorer files\" & schema & "<br>", log)
                Assert.True(Membro(f, "Link_lbl").Visible)
            Finally
                ' Deletes, recursively and whether or not the asserts passed, what the run may
                ' have created; nuova is skipped when it is Nothing.
                For Each lasciata As String In {Path.Combine(cartella_app, "languages"), Path.Combine(cartella_app, "Updates"), Path.Combine(cartella_app, "Temp"), nuova}
                    If lasciata IsNot Nothing AndAlso Directory.Exists(lasciata) Then Directory.Delete(lasciata, True)
                Next
                ' Deleted on its own because its folder may have existed before the test and is
                ' then kept.
                If File.Exists(documenti & schema) Then File.Delete(documenti & schema)
            End Try
        End Using
    End Sub

    'Closes the message boxes the form shows while the test waits.
    Private Shared Sub ChiudiAltreForm(ByVal f As Form)
        ' ToArray takes a snapshot, since closing a form changes OpenForms while it is being
        ' walked.
        For Each altra As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            ' Spares the form under test and the form held in its VarApp member.
            If altra IsNot f AndAlso altra IsNot Membro(f, "VarApp") Then altra.Close()
        Next
    End Sub

    ''' <summary>
    ''' Returns a field's value or, failing that, a property's value. The result is Object, so
    ''' callers reach its members late-bound. A name that matches neither makes GetProperty return
    ''' Nothing, and the call then throws.
    ''' </summary>
    Private Shared Function Membro(ByVal f As Form1, ByVal nome As String) As Object
        Const tutti As BindingFlags = BindingFlags.Instance Or BindingFlags.Public Or BindingFlags.NonPublic
        Dim campo As FieldInfo = GetType(Form1).GetField(nome, tutti)
        If campo IsNot Nothing Then Return campo.GetValue(f)
        Return GetType(Form1).GetProperty(nome, tutti).GetValue(f)
    End Function

    Private Shared Function Chiama(ByVal f As Form1, ByVal nome As String, ByVal ParamArray argomenti() As Object) As Object
        ' Finds a non-public instance method by name alone, so an overloaded name throws
        ' AmbiguousMatchException; exceptions thrown by the method arrive wrapped in
        ' TargetInvocationException.
        Return GetType(Form1).GetMethod(nome, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, argomenti)
    End Function

    'A file the test writes and removes.
    Private Class FileDiProva
        Implements IDisposable
        Public ReadOnly Percorso As String
        Sub New(ByVal percorso As String, ByVal testo As String)
            Me.Percorso = percorso
            ' WriteAllText replaces any file already at that path, and Dispose deletes it.
            File.WriteAllText(percorso, testo)
        End Sub
        Public Sub Dispose() Implements IDisposable.Dispose
            File.Delete(Percorso)
        End Sub
    End Class

    'Answers, on 127.0.0.1, the requests the updater sends through its proxy: "/" and the files given.
    Private Class Server
        Implements IDisposable
        ''' <summary>
        ''' Port 0 lets the system pick a free port; Proxy reads the chosen port back after Start.
        ''' </summary>
        ReadOnly ascolto As New Sockets.TcpListener(IPAddress.Loopback, 0)
        ''' <summary>
        ''' First line of each request, in arrival order; the server thread adds to it under
        ''' SyncLock.
        ''' </summary>
        Public ReadOnly Richieste As New List(Of String)
        Public ReadOnly Files As New Dictionary(Of String, String)

        Sub New()
            ascolto.Start()
            Dim t As New Threading.Thread(AddressOf Servi) With {.IsBackground = True}
            t.Start()
        End Sub

        Public ReadOnly Property Proxy As WebProxy
            Get
                Return New WebProxy("127.0.0.1", CType(ascolto.LocalEndpoint, IPEndPoint).Port)
            End Get
        End Property

        Private Sub Servi()
            Try
                Do
                    ' One request per connection, served one at a time; the reply says Connection:
                    ' close.
                    Using client = ascolto.AcceptTcpClient(), flusso = client.GetStream()
                        Dim lettore As New StreamReader(flusso)
                        Dim riga As String = lettore.ReadLine()
                        ' Skips the headers up to the blank line; in VB a Nothing at end of stream
                        ' also compares equal to "", so the loop ends there too.
                        Do While lettore.ReadLine() <> ""
                        Loop
                        SyncLock Richieste
                            Richieste.Add(riga)
                        End SyncLock
                        ' The second word of the request line is the absolute URI. Its escaped
                        ' path is unescaped to match the Files keys, e.g.
                        ' ".../explorer%20files/..." becomes ".../explorer files/...".
                        Dim percorso As String = Uri.UnescapeDataString(New Uri(riga.Split(" "c)(1)).AbsolutePath)
                        Dim corpo As String = ""
                        ' "/" always answers 200 with an empty body; OrElse skips the lookup in
                        ' that case, so corpo stays "".
                        Dim stato As String = If(percorso = "/" OrElse Files.TryGetValue(percorso, corpo), "200 OK", "404 Not Found")
                        ' Content-Length counts UTF-8 bytes, not characters.
                        Dim risposta As Byte() = Text.Encoding.UTF8.GetBytes("HTTP/1.0 " & stato & vbCrLf & "Content-Length: " & Text.Encoding.UTF8.GetByteCount(corpo) & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & corpo)
                        flusso.Write(risposta, 0, risposta.Length)
                    End Using
                Loop
            Catch ex As Exception
                'stopped
            End Try
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            ' Stopping the listener makes the blocked AcceptTcpClient throw, which Servi catches
            ' to end its loop.
            ascolto.Stop()
        End Sub
    End Class

End Class

Imports System.IO
Imports System.Net.Sockets

''' <summary>
''' The ECU simulator (stubs/ecu) for the tests: started once per run as COM7 in the test's working
''' folder and in the tests' own registry, stopped when the run ends. Its memory is read and written
''' over the simulator's control port. The runner must have been started with the shim in LD_PRELOAD
''' (build-and-test.sh does it).
''' </summary>
Module Simulatore

    Public Const Porta As Byte = 7

    ''' <summary>The program's IntX form, the default instance its own code reaches as IntX.</summary>
    Public ReadOnly Property Unita As IntX
        Get
            Return Global.RENTADEX.My.MyProject.Forms.IntX
        End Get
    End Property
    Private controllo As Integer

    ''' <summary>stubs/ecu/ecu.sh of the checkout these tests were built from.</summary>
    Private Function Script(<Runtime.CompilerServices.CallerFilePath> Optional ByVal questoFile As String = "") As String
        Return Path.GetFullPath(Path.Combine(Path.GetDirectoryName(questoFile), "..", "..", "stubs", "ecu", "ecu.sh"))
    End Function

    Private Function Esegui(ByVal argomenti As String) As String
        ' Ambiente first: it sets MONO_REGISTRY_PATH, which the simulator needs to register the port
        ' where the program looks, before the child's environment is copied.
        Dim stato As String = Path.Combine(Ambiente.Cartella, "ecu")
        Dim info As New ProcessStartInfo("bash", """" & Script() & """ " & argomenti)
        info.UseShellExecute = False
        info.RedirectStandardOutput = True
        info.EnvironmentVariables("ECU_STATE") = stato
        Using p As Process = Process.Start(info)
            Dim uscita As String = p.StandardOutput.ReadToEnd()
            p.WaitForExit()
            Return uscita
        End Using
    End Function

    ''' <summary>
    ''' Starts the simulator (IMP8 memory) unless it already runs, and connects the program to it
    ''' the way the main window's manual connection does (ConnettiDisconnetti): the source is the
    ''' ECU (else IntX sends nothing), the port is opened, and the identity read loads the unit's
    ''' address table (load_addressesIMP8).
    ''' </summary>
    Public Sub Connetti()
        If controllo = 0 Then
            Dim uscita As String = Esegui("start --com " & Porta & " --dir """ & Environment.CurrentDirectory & """")
            controllo = CInt(uscita.Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).First(Function(r) r.StartsWith("control=")).Substring(8))
            AddHandler AppDomain.CurrentDomain.ProcessExit, Sub() Esegui("stop")
            ' the runner loads the tests in a domain of their own: only its unloading is raised there
            AddHandler AppDomain.CurrentDomain.DomainUnload, Sub() Esegui("stop")
        End If
        Unita.SOURCE = "ECU"
        If Not Unita.mors232.IsOpen Then
            Unita.StabiliscoComunicazioneMANU(Porta)
            Unita.get_ecu_identity()
        End If
    End Sub

    Private Function Richiesta(ByVal riga As String) As String
        Using c As New TcpClient("127.0.0.1", controllo)
            Dim flusso As NetworkStream = c.GetStream()
            Dim w As New StreamWriter(flusso) With {.AutoFlush = True}
            w.Write(riga & vbLf)
            Dim risposta As String = New StreamReader(flusso).ReadLine()
            If Not risposta.StartsWith("ok") Then Throw New InvalidOperationException(riga & ": " & risposta)
            Return risposta.Substring(2).Trim()
        End Using
    End Function

    ''' <summary>The n bytes the unit holds from bank/address on.</summary>
    Public Function Leggi(ByVal banco As Integer, ByVal indirizzo As Integer, Optional ByVal n As Integer = 1) As Byte()
        Return Richiesta("get " & banco & " " & indirizzo & " " & n).Split(" "c).Select(Function(x) Convert.ToByte(x, 16)).ToArray()
    End Function

    ''' <summary>Puts bytes into the unit's memory from bank/address on.</summary>
    Public Sub Scrivi(ByVal banco As Integer, ByVal indirizzo As Integer, ByVal ParamArray valori() As Byte)
        Richiesta("set " & banco & " " & indirizzo & " " & String.Join(" ", valori.Select(Function(v) v.ToString("X2"))))
    End Sub

    ''' <summary>The unit's whole memory (128 banks), for Ripristina.</summary>
    Public Function Memoria() As Byte()()
        Return Enumerable.Range(0, 128).Select(Function(b) Leggi(b, 0, 256)).ToArray()
    End Function

    ''' <summary>
    ''' Puts back the banks changed since Memoria: what a test writes and what the program writes on
    ''' its path (a write to the unit can leave it switched to petrol, the flag written on connecting).
    ''' </summary>
    Public Sub Ripristina(ByVal memoria As Byte()())
        For b As Integer = 0 To 127
            If Not Leggi(b, 0, 256).SequenceEqual(memoria(b)) Then Scrivi(b, 0, memoria(b))
        Next
    End Sub

End Module

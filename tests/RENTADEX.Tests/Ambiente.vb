Imports System.IO

''' <summary>
''' What the tests set up once per run: a registry folder of their own (Mono's managed registry
''' reads MONO_REGISTRY_PATH when it is first used) and a temporary folder.
''' </summary>
Module Ambiente

    Public ReadOnly Cartella As String = Path.Combine(Path.GetTempPath(), "rentadex-tests-" & Guid.NewGuid().ToString("N"))

    Sub New()
        Directory.CreateDirectory(Path.Combine(Cartella, "registry"))
        Environment.SetEnvironmentVariable("MONO_REGISTRY_PATH", Path.Combine(Cartella, "registry"))
    End Sub

    ''' <summary>
    ''' The key the login and the batch command INIT write under HKEY_LOCAL_MACHINE.
    ''' </summary>
    Public Function ChiaveUtente() As Microsoft.Win32.RegistryKey
        Return My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\RENDARA\IMP6SOFT")
    End Function

    ''' <summary>
    ''' Handles the window events until the condition holds or the seconds pass.
    ''' </summary>
    Public Function Attendi(ByVal condizione As Func(Of Boolean), ByVal secondi As Integer) As Boolean
        Dim tempo As Stopwatch = Stopwatch.StartNew()
        Do Until condizione()
            If tempo.Elapsed.TotalSeconds > secondi Then Return False
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
        Return True
    End Function

    ''' <summary>Runs a private event handler of the form or control, as its event does.</summary>
    Public Sub Gestore(ByVal oggetto As Object, ByVal nome As String, ByVal e As EventArgs, Optional ByVal mittente As Object = Nothing)
        oggetto.GetType().GetMethod(nome, Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(oggetto, {mittente, e})
    End Sub

    ''' <summary>Raises an event as the control itself does (its protected On... method).</summary>
    Public Sub Solleva(ByVal oggetto As Object, ByVal evento As String, ByVal argomenti As EventArgs)
        oggetto.GetType().GetMethod("On" & evento, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(oggetto, {argomenti})
    End Sub

    ''' <summary>Runs an action while a timer closes the message boxes it shows; returns how many.</summary>
    Public Function Messaggi(ByVal azione As Action) As Integer
        Dim n As Integer
        Using t As New Timer With {.Interval = 100, .Enabled = True}
            AddHandler t.Tick, Sub()
                                   For Each m As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.GetType().Name.Contains("MessageBox")).ToArray()
                                       n += 1
                                       m.Close()
                                   Next
                               End Sub
            azione()
        End Using
        Return n
    End Function

End Module

Imports System.IO

Public Class StartTests

    ''' <summary>
    ''' Job 1: with a registered user (the value the login writes) the boot form goes to the splash,
    ''' and the splash opens the main window.
    ''' </summary>
    <Fact>
    Public Sub RegisteredUserStartsThroughSplashToMainWindow()
        ChiaveUtente().SetValue("Username", "Collaudo")
        Variabili_applicazione.AexpPath = Path.Combine(Ambiente.Cartella, "Archives")
        Directory.CreateDirectory(Variabili_applicazione.AexpPath)

        Dim avvio As New RentaDex_BootForm
        avvio.Show()

        Assert.True(Attendi(Function() Application.OpenForms.OfType(Of RentaDex_Splash)().Any(), 30))
        Assert.True(Attendi(Function() Application.OpenForms.OfType(Of RentaDex_Browser)().Any(Function(f) f.Visible), 30))
        Assert.True(Attendi(Function() Not Application.OpenForms.OfType(Of RentaDex_Splash)().Any(), 30))
        Assert.False(Application.OpenForms.OfType(Of RentaDex_LoginForm)().Any())
        Assert.Contains("(Collaudo)", Application.OpenForms.OfType(Of RentaDex_Browser)().First().Text)

        Application.OpenForms.OfType(Of RentaDex_Browser)().First().Close()
        ' Closing it ends the program (Application.Exit): the quit message it posts, left pending,
        ' would end the next modal loop of the run at once.
        Application.DoEvents()
    End Sub

    ''' <summary>
    ''' What the login (Username) and the batch command INIT OFF (InitMode2, a Boolean) write is what
    ''' aggiorna_utente reads back at the next start.
    ''' </summary>
    <Fact>
    Public Sub LoginAndInitValuesAreReadBackAtStart()
        ChiaveUtente().SetValue("Username", "Officina Rossi")
        ChiaveUtente().SetValue("InitMode2", False)

        ConfigReg.aggiorna_utente()

        Assert.Equal("Officina Rossi", Variabili_applicazione.utente)
        Assert.False(Variabili_applicazione.InitMode)
        Assert.EndsWith("-NOINIT", Variabili_applicazione.versioneapplicazione)

        ChiaveUtente().SetValue("InitMode2", True)
        ConfigReg.aggiorna_utente()
        Assert.True(Variabili_applicazione.InitMode)
    End Sub

End Class

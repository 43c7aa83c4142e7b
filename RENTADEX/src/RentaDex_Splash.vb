''' <summary>
''' Shown at start once a user is registered (ConfigReg.LoadApp, RentaDex_LoginForm). It shows the
''' splash picture for a moment, then opens the main window RentaDex_Browser and closes.
''' </summary>
Public Class RentaDex_Splash

    Private Sub RentaDex_Splash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackgroundImage = MyResources.A4_splash
        Me.Animazione.Image = My.Resources.Resources.SplashAnim
        Me.Versione.Text = Variabili_applicazione.VarApp.nome_applicazione & " " & Variabili_applicazione.versioneapplicazione
        TimerSplash.Start()
    End Sub

    Private Sub TimerSplash_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerSplash.Tick
        TimerSplash.Stop()
        RentaDex_Browser.Show()
        Me.Close()
    End Sub

End Class

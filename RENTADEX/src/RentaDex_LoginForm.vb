' Login window that accepts a fixed password together with a non-empty user name, records the user
' and InitMode both in the LocalMachine registry and in Variabili_applicazione, then shows the
' splash screen. Cancel closes the form and exits the application, and Load titles the form from
' VarApp.
Partial Public Class RentaDex_LoginForm

    Private Sub OK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles OK.Click
        If Me.PasswordTextBox.Text = "XXXXX-XXXX-XXXXX" Then
            If Not (Me.UsernameTextBox.Text = "") Then

                My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\RENDARA\IMP6SOFT").SetValue("Username", Me.UsernameTextBox.Text)
                My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\RENDARA\IMP6SOFT").SetValue("InitMode", "true")
                Variabili_applicazione.InitMode = True
                Variabili_applicazione.utente = Me.UsernameTextBox.Text

                RentaDex_Splash.Show()
                Me.Close()
            End If
        Else
            ' A wrong password only clears the box; a correct password with an empty user name
            ' does nothing.
            Me.PasswordTextBox.Text = ""
        End If

    End Sub

    Private Sub Cancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Cancel.Click
        Me.Close()
        Application.Exit()
    End Sub

    Private Sub LoginForm1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.Icon = Variabili_applicazione.VarApp.Icon
        Me.Text = Variabili_applicazione.VarApp.nome_produttore & " " & Variabili_applicazione.VarApp.nome_applicazione & " - Login Form"
    End Sub

End Class

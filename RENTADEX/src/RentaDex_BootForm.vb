''' <summary>
''' When loaded, the form sets the application's culture and UI culture to Italian, then calls
''' ConfigReg.LoadApp.
''' </summary>
Public Class RentaDex_BootForm

    Private Sub Form2_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim tmp As String = System.Globalization.CultureInfo.CurrentUICulture.ToString

        ' Both changes come before LoadApp, so it runs with Italian settings already in effect.
        My.Application.ChangeCulture("it-IT")
        My.Application.ChangeUICulture("it-IT")

        Dim tmptmp As Integer = My.Application.UICulture.LCID

        ConfigReg.LoadApp()

    End Sub
End Class

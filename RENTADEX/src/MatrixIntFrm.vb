' Prepares the trimmer matrix form with the shared icon and title, XLC-specific buttons, then grid
' initialisation followed by the Button3 handler.
Imports Variabili_applicazione
Public Class MatrixIntFrm

    Private Sub MatrixIntFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Icon = VarApp.Icon
        Me.Text = VarApp.nome_applicazione & " - Trimmer Matrix Map"

        If IntX.SOURCE = "XLC" Then
            Me.MatrixTrim1.Button1.Image = My.Resources.grafica_bottoni.OK
            Me.MatrixTrim1.Button3.Visible = False
        End If

        Me.MatrixTrim1.GridInit()
        ' Called directly with Nothing arguments, so it runs even when Button3 was hidden above.
        Me.MatrixTrim1.Button3_Click(Nothing, Nothing)
    End Sub

End Class

' Windows form holding public state: EVENTALLOW starts False, two display colors, and a
' six-element Boolean array (indexes 0 to 5). Construction builds its controls, and disposal
' releases the components container before the base form.
Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    Public EVENTALLOW As Boolean = False
    Public DispColorOff As Color = Color.YellowGreen
    Public DispColorOn As Color = Color.GreenYellow
    Public M_MemAccess(5) As Boolean

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If components IsNot Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

End Class

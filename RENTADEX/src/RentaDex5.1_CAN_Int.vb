<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RentaDex_CANInt
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects such
            ' as the container must not be touched then. The Nothing check keeps the call from
            ' failing when no container was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Placed in Finally so the base form is disposed even when disposing the container
            ' throws. Without it the window handle and the base form's resources would stay alive.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Public and unset here, so it holds Nothing until some caller assigns it. Code that reads it
    ''' must allow for Nothing.
    ''' </summary>
    Public CAN_MOD As String

    ''' <summary>
    ''' The debugger steps over this constructor. Every control field above stays Nothing until
    ''' InitializeComponent returns, so nothing may touch a control before that call.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

End Class

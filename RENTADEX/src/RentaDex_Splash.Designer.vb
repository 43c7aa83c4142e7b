<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RentaDex_Splash
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Animazione = New System.Windows.Forms.PictureBox
        Me.Versione = New System.Windows.Forms.Label
        Me.TimerSplash = New System.Windows.Forms.Timer(Me.components)
        CType(Me.Animazione, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Animazione
        '
        Me.Animazione.BackColor = System.Drawing.Color.Transparent
        Me.Animazione.Location = New System.Drawing.Point(12, 236)
        Me.Animazione.Name = "Animazione"
        Me.Animazione.Size = New System.Drawing.Size(32, 32)
        Me.Animazione.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Animazione.TabIndex = 0
        Me.Animazione.TabStop = False
        '
        'Versione
        '
        Me.Versione.BackColor = System.Drawing.Color.Transparent
        Me.Versione.Location = New System.Drawing.Point(50, 244)
        Me.Versione.Name = "Versione"
        Me.Versione.Size = New System.Drawing.Size(418, 16)
        Me.Versione.TabIndex = 1
        Me.Versione.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TimerSplash
        '
        Me.TimerSplash.Interval = 2500
        '
        'RentaDex_Splash
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(480, 280)
        Me.ControlBox = False
        Me.Controls.Add(Me.Versione)
        Me.Controls.Add(Me.Animazione)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "RentaDex_Splash"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RentaDex_Splash"
        CType(Me.Animazione, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Animazione As System.Windows.Forms.PictureBox
    Friend WithEvents Versione As System.Windows.Forms.Label
    Friend WithEvents TimerSplash As System.Windows.Forms.Timer
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XLCParCont
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XLCParCont))
        Me.led = New System.Windows.Forms.PictureBox
        Me.Label = New System.Windows.Forms.Label
        Me.Link = New System.Windows.Forms.LinkLabel
        CType(Me.led, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'led
        '
        Me.led.InitialImage = CType(resources.GetObject("led.InitialImage"), System.Drawing.Image)
        Me.led.Location = New System.Drawing.Point(3, 3)
        Me.led.Name = "led"
        Me.led.Size = New System.Drawing.Size(10, 16)
        Me.led.TabIndex = 22
        Me.led.TabStop = False
        '
        'Label
        '
        Me.Label.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label.Location = New System.Drawing.Point(238, 0)
        Me.Label.Name = "Label"
        Me.Label.Size = New System.Drawing.Size(299, 19)
        Me.Label.TabIndex = 23
        Me.Label.Text = "Label1"
        '
        'Link
        '
        Me.Link.ActiveLinkColor = System.Drawing.Color.Black
        Me.Link.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Link.ForeColor = System.Drawing.Color.Black
        Me.Link.LinkColor = System.Drawing.Color.Black
        Me.Link.Location = New System.Drawing.Point(25, 0)
        Me.Link.Name = "Link"
        Me.Link.Size = New System.Drawing.Size(195, 19)
        Me.Link.TabIndex = 24
        Me.Link.TabStop = True
        Me.Link.Text = "LinkLabel1"
        '
        'XLCParCont
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Controls.Add(Me.Link)
        Me.Controls.Add(Me.Label)
        Me.Controls.Add(Me.led)
        Me.Name = "XLCParCont"
        Me.Size = New System.Drawing.Size(552, 22)
        CType(Me.led, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents led As System.Windows.Forms.PictureBox
    Friend WithEvents Label As System.Windows.Forms.Label
    Friend WithEvents Link As System.Windows.Forms.LinkLabel

End Class

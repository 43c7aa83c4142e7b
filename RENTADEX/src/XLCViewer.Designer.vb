<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class XLCViewer
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(XLCViewer))
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.P1 = New RENTADEX.XLCParCont
        Me.P15 = New RENTADEX.XLCParCont
        Me.P14 = New RENTADEX.XLCParCont
        Me.P13 = New RENTADEX.XLCParCont
        Me.P12 = New RENTADEX.XLCParCont
        Me.P11 = New RENTADEX.XLCParCont
        Me.P10 = New RENTADEX.XLCParCont
        Me.P9 = New RENTADEX.XLCParCont
        Me.P8 = New RENTADEX.XLCParCont
        Me.P7 = New RENTADEX.XLCParCont
        Me.P6 = New RENTADEX.XLCParCont
        Me.P5 = New RENTADEX.XLCParCont
        Me.P4 = New RENTADEX.XLCParCont
        Me.P3 = New RENTADEX.XLCParCont
        Me.P2 = New RENTADEX.XLCParCont
        Me.Button10 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.Button3 = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(1, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(650, 460)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.White
        Me.TabPage1.Controls.Add(Me.P1)
        Me.TabPage1.Controls.Add(Me.P15)
        Me.TabPage1.Controls.Add(Me.P14)
        Me.TabPage1.Controls.Add(Me.P13)
        Me.TabPage1.Controls.Add(Me.P12)
        Me.TabPage1.Controls.Add(Me.P11)
        Me.TabPage1.Controls.Add(Me.P10)
        Me.TabPage1.Controls.Add(Me.P9)
        Me.TabPage1.Controls.Add(Me.P8)
        Me.TabPage1.Controls.Add(Me.P7)
        Me.TabPage1.Controls.Add(Me.P6)
        Me.TabPage1.Controls.Add(Me.P5)
        Me.TabPage1.Controls.Add(Me.P4)
        Me.TabPage1.Controls.Add(Me.P3)
        Me.TabPage1.Controls.Add(Me.P2)
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.Location = New System.Drawing.Point(4, 27)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(642, 429)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Configuration"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'P1
        '
        Me.P1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P1.Location = New System.Drawing.Point(6, 7)
        Me.P1.Margin = New System.Windows.Forms.Padding(4)
        Me.P1.Name = "P1"
        Me.P1.Size = New System.Drawing.Size(632, 22)
        Me.P1.TabIndex = 15
        '
        'P15
        '
        Me.P15.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P15.Location = New System.Drawing.Point(6, 399)
        Me.P15.Margin = New System.Windows.Forms.Padding(4)
        Me.P15.Name = "P15"
        Me.P15.Size = New System.Drawing.Size(632, 22)
        Me.P15.TabIndex = 14
        Me.P15.Visible = False
        '
        'P14
        '
        Me.P14.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P14.Location = New System.Drawing.Point(6, 370)
        Me.P14.Name = "P14"
        Me.P14.Size = New System.Drawing.Size(632, 22)
        Me.P14.TabIndex = 13
        Me.P14.Visible = False
        '
        'P13
        '
        Me.P13.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P13.Location = New System.Drawing.Point(6, 342)
        Me.P13.Name = "P13"
        Me.P13.Size = New System.Drawing.Size(632, 22)
        Me.P13.TabIndex = 12
        Me.P13.Visible = False
        '
        'P12
        '
        Me.P12.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P12.Location = New System.Drawing.Point(6, 314)
        Me.P12.Name = "P12"
        Me.P12.Size = New System.Drawing.Size(632, 22)
        Me.P12.TabIndex = 11
        Me.P12.Visible = False
        '
        'P11
        '
        Me.P11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P11.Location = New System.Drawing.Point(6, 286)
        Me.P11.Name = "P11"
        Me.P11.Size = New System.Drawing.Size(632, 22)
        Me.P11.TabIndex = 10
        Me.P11.Visible = False
        '
        'P10
        '
        Me.P10.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P10.Location = New System.Drawing.Point(6, 258)
        Me.P10.Name = "P10"
        Me.P10.Size = New System.Drawing.Size(632, 22)
        Me.P10.TabIndex = 9
        Me.P10.Visible = False
        '
        'P9
        '
        Me.P9.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P9.Location = New System.Drawing.Point(6, 230)
        Me.P9.Name = "P9"
        Me.P9.Size = New System.Drawing.Size(632, 22)
        Me.P9.TabIndex = 8
        Me.P9.Visible = False
        '
        'P8
        '
        Me.P8.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P8.Location = New System.Drawing.Point(6, 202)
        Me.P8.Name = "P8"
        Me.P8.Size = New System.Drawing.Size(632, 22)
        Me.P8.TabIndex = 7
        Me.P8.Visible = False
        '
        'P7
        '
        Me.P7.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P7.Location = New System.Drawing.Point(6, 174)
        Me.P7.Name = "P7"
        Me.P7.Size = New System.Drawing.Size(632, 22)
        Me.P7.TabIndex = 6
        Me.P7.Visible = False
        '
        'P6
        '
        Me.P6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P6.Location = New System.Drawing.Point(6, 146)
        Me.P6.Name = "P6"
        Me.P6.Size = New System.Drawing.Size(632, 22)
        Me.P6.TabIndex = 5
        Me.P6.Visible = False
        '
        'P5
        '
        Me.P5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P5.Location = New System.Drawing.Point(6, 118)
        Me.P5.Name = "P5"
        Me.P5.Size = New System.Drawing.Size(632, 22)
        Me.P5.TabIndex = 4
        Me.P5.Visible = False
        '
        'P4
        '
        Me.P4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P4.Location = New System.Drawing.Point(6, 90)
        Me.P4.Name = "P4"
        Me.P4.Size = New System.Drawing.Size(632, 22)
        Me.P4.TabIndex = 3
        Me.P4.Visible = False
        '
        'P3
        '
        Me.P3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P3.Location = New System.Drawing.Point(6, 62)
        Me.P3.Name = "P3"
        Me.P3.Size = New System.Drawing.Size(632, 22)
        Me.P3.TabIndex = 2
        Me.P3.Visible = False
        '
        'P2
        '
        Me.P2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.P2.Location = New System.Drawing.Point(6, 34)
        Me.P2.Name = "P2"
        Me.P2.Size = New System.Drawing.Size(632, 22)
        Me.P2.TabIndex = 1
        Me.P2.Visible = False
        '
        'Button10
        '
        Me.Button10.BackgroundImage = My.Resources.Resources.Writeecu
        Me.Button10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button10.Location = New System.Drawing.Point(585, 466)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(64, 49)
        Me.Button10.TabIndex = 43
        Me.Button10.Tag = "wrconfigbutt"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 460)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(464, 57)
        Me.GroupBox1.TabIndex = 44
        Me.GroupBox1.TabStop = False
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(6, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(453, 38)
        Me.Label1.TabIndex = 0
        '
        'Button2
        '
        Me.Button2.BackgroundImage = My.Resources.Resources.PrintHS
        Me.Button2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button2.Location = New System.Drawing.Point(470, 466)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(49, 49)
        Me.Button2.TabIndex = 46
        Me.Button2.Tag = ""
        '
        'Button1
        '
        Me.Button1.BackgroundImage = My.Resources.Resources.filesave
        Me.Button1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button1.Location = New System.Drawing.Point(520, 466)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(64, 49)
        Me.Button1.TabIndex = 45
        Me.Button1.Tag = "saveconfigbutt"
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.ShowIcon = False
        Me.PrintPreviewDialog1.Visible = False
        '
        'Button3
        '
        Me.Button3.BackgroundImage = My.Resources.Resources.SETCONF
        Me.Button3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button3.Location = New System.Drawing.Point(520, 466)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(64, 49)
        Me.Button3.TabIndex = 47
        Me.Button3.Tag = ""
        '
        'XLCViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(653, 520)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Button3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "XLCViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "XLCViewer"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents P14 As RENTADEX.XLCParCont
    Friend WithEvents P13 As RENTADEX.XLCParCont
    Friend WithEvents P12 As RENTADEX.XLCParCont
    Friend WithEvents P11 As RENTADEX.XLCParCont
    Friend WithEvents P10 As RENTADEX.XLCParCont
    Friend WithEvents P9 As RENTADEX.XLCParCont
    Friend WithEvents P8 As RENTADEX.XLCParCont
    Friend WithEvents P7 As RENTADEX.XLCParCont
    Friend WithEvents P6 As RENTADEX.XLCParCont
    Friend WithEvents P5 As RENTADEX.XLCParCont
    Friend WithEvents P4 As RENTADEX.XLCParCont
    Friend WithEvents P3 As RENTADEX.XLCParCont
    Friend WithEvents P2 As RENTADEX.XLCParCont
    Friend WithEvents P15 As RENTADEX.XLCParCont
    Friend WithEvents P1 As RENTADEX.XLCParCont
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Button3 As System.Windows.Forms.Button
End Class

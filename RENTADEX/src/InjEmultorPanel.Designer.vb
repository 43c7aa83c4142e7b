<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InjEmultorPanel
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(InjEmultorPanel))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RPM = New System.Windows.Forms.Label()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TJOPEN = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TrackBar2 = New System.Windows.Forms.TrackBar()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.LCHG8 = New System.Windows.Forms.Label()
        Me.LCHG7 = New System.Windows.Forms.Label()
        Me.LCHG6 = New System.Windows.Forms.Label()
        Me.LCHG5 = New System.Windows.Forms.Label()
        Me.LCHG4 = New System.Windows.Forms.Label()
        Me.LCHG3 = New System.Windows.Forms.Label()
        Me.LCHG2 = New System.Windows.Forms.Label()
        Me.LCHG1 = New System.Windows.Forms.Label()
        Me.BCHG8 = New System.Windows.Forms.ComboBox()
        Me.BCHG7 = New System.Windows.Forms.ComboBox()
        Me.BCHG6 = New System.Windows.Forms.ComboBox()
        Me.BCHG5 = New System.Windows.Forms.ComboBox()
        Me.BCHG4 = New System.Windows.Forms.ComboBox()
        Me.BCHG3 = New System.Windows.Forms.ComboBox()
        Me.BCHG2 = New System.Windows.Forms.ComboBox()
        Me.BCHG1 = New System.Windows.Forms.ComboBox()
        Me.Configurazione = New System.Windows.Forms.GroupBox()
        Me.BCHEN = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.TrackBar4 = New System.Windows.Forms.TrackBar()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.progressval = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TrackBar3 = New System.Windows.Forms.TrackBar()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.l8 = New System.Windows.Forms.Label()
        Me.l7 = New System.Windows.Forms.Label()
        Me.l6 = New System.Windows.Forms.Label()
        Me.l5 = New System.Windows.Forms.Label()
        Me.l4 = New System.Windows.Forms.Label()
        Me.l3 = New System.Windows.Forms.Label()
        Me.l2 = New System.Windows.Forms.Label()
        Me.l1 = New System.Windows.Forms.Label()
        Me.p8 = New System.Windows.Forms.PictureBox()
        Me.p7 = New System.Windows.Forms.PictureBox()
        Me.p6 = New System.Windows.Forms.PictureBox()
        Me.p5 = New System.Windows.Forms.PictureBox()
        Me.p4 = New System.Windows.Forms.PictureBox()
        Me.p3 = New System.Windows.Forms.PictureBox()
        Me.p2 = New System.Windows.Forms.PictureBox()
        Me.p1 = New System.Windows.Forms.PictureBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.Button5 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.Configurazione.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        CType(Me.p8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RPM)
        Me.GroupBox1.Controls.Add(Me.TrackBar1)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(15, 14)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(596, 82)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "RPM"
        '
        'RPM
        '
        Me.RPM.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPM.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.RPM.Location = New System.Drawing.Point(498, 19)
        Me.RPM.Name = "RPM"
        Me.RPM.Size = New System.Drawing.Size(84, 22)
        Me.RPM.TabIndex = 115
        Me.RPM.Text = "RPM"
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 10
        Me.TrackBar1.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar1.Maximum = 60
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(483, 45)
        Me.TrackBar1.TabIndex = 0
        Me.TrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label3.Location = New System.Drawing.Point(495, 16)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 60)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = "0"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TJOPEN)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.TrackBar2)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 96)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(596, 84)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Apertura"
        '
        'TJOPEN
        '
        Me.TJOPEN.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TJOPEN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TJOPEN.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.TJOPEN.Location = New System.Drawing.Point(498, 19)
        Me.TJOPEN.Name = "TJOPEN"
        Me.TJOPEN.Size = New System.Drawing.Size(84, 22)
        Me.TJOPEN.TabIndex = 117
        Me.TJOPEN.Text = "TJOPEN"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label4.Location = New System.Drawing.Point(495, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 60)
        Me.Label4.TabIndex = 116
        Me.Label4.Text = "0.00"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TrackBar2
        '
        Me.TrackBar2.AutoSize = False
        Me.TrackBar2.LargeChange = 10
        Me.TrackBar2.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar2.Maximum = 250
        Me.TrackBar2.Minimum = 1
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(483, 45)
        Me.TrackBar2.SmallChange = 10
        Me.TrackBar2.TabIndex = 0
        Me.TrackBar2.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar2.Value = 1
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.GroupBox9)
        Me.GroupBox3.Controls.Add(Me.Configurazione)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 264)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(597, 95)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Fasatura"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.LCHG8)
        Me.GroupBox9.Controls.Add(Me.LCHG7)
        Me.GroupBox9.Controls.Add(Me.LCHG6)
        Me.GroupBox9.Controls.Add(Me.LCHG5)
        Me.GroupBox9.Controls.Add(Me.LCHG4)
        Me.GroupBox9.Controls.Add(Me.LCHG3)
        Me.GroupBox9.Controls.Add(Me.LCHG2)
        Me.GroupBox9.Controls.Add(Me.LCHG1)
        Me.GroupBox9.Controls.Add(Me.BCHG8)
        Me.GroupBox9.Controls.Add(Me.BCHG7)
        Me.GroupBox9.Controls.Add(Me.BCHG6)
        Me.GroupBox9.Controls.Add(Me.BCHG5)
        Me.GroupBox9.Controls.Add(Me.BCHG4)
        Me.GroupBox9.Controls.Add(Me.BCHG3)
        Me.GroupBox9.Controls.Add(Me.BCHG2)
        Me.GroupBox9.Controls.Add(Me.BCHG1)
        Me.GroupBox9.Location = New System.Drawing.Point(146, 19)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(344, 60)
        Me.GroupBox9.TabIndex = 42
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Tag = "Gas"
        Me.GroupBox9.Text = "Sequenza ->"
        '
        'LCHG8
        '
        Me.LCHG8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG8.ForeColor = System.Drawing.Color.Black
        Me.LCHG8.Location = New System.Drawing.Point(302, 13)
        Me.LCHG8.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG8.Name = "LCHG8"
        Me.LCHG8.Size = New System.Drawing.Size(36, 13)
        Me.LCHG8.TabIndex = 46
        Me.LCHG8.Text = "8"
        Me.LCHG8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LCHG8.Visible = False
        '
        'LCHG7
        '
        Me.LCHG7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG7.ForeColor = System.Drawing.Color.Black
        Me.LCHG7.Location = New System.Drawing.Point(260, 13)
        Me.LCHG7.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG7.Name = "LCHG7"
        Me.LCHG7.Size = New System.Drawing.Size(36, 13)
        Me.LCHG7.TabIndex = 45
        Me.LCHG7.Text = "7"
        Me.LCHG7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LCHG7.Visible = False
        '
        'LCHG6
        '
        Me.LCHG6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG6.ForeColor = System.Drawing.Color.Black
        Me.LCHG6.Location = New System.Drawing.Point(218, 13)
        Me.LCHG6.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG6.Name = "LCHG6"
        Me.LCHG6.Size = New System.Drawing.Size(36, 13)
        Me.LCHG6.TabIndex = 44
        Me.LCHG6.Text = "6"
        Me.LCHG6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LCHG6.Visible = False
        '
        'LCHG5
        '
        Me.LCHG5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG5.ForeColor = System.Drawing.Color.Black
        Me.LCHG5.Location = New System.Drawing.Point(176, 13)
        Me.LCHG5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG5.Name = "LCHG5"
        Me.LCHG5.Size = New System.Drawing.Size(36, 13)
        Me.LCHG5.TabIndex = 43
        Me.LCHG5.Text = "5"
        Me.LCHG5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LCHG5.Visible = False
        '
        'LCHG4
        '
        Me.LCHG4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG4.ForeColor = System.Drawing.Color.Black
        Me.LCHG4.Location = New System.Drawing.Point(135, 13)
        Me.LCHG4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG4.Name = "LCHG4"
        Me.LCHG4.Size = New System.Drawing.Size(36, 13)
        Me.LCHG4.TabIndex = 42
        Me.LCHG4.Text = "4"
        Me.LCHG4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LCHG4.Visible = False
        '
        'LCHG3
        '
        Me.LCHG3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG3.ForeColor = System.Drawing.Color.Black
        Me.LCHG3.Location = New System.Drawing.Point(92, 13)
        Me.LCHG3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.LCHG3.Name = "LCHG3"
        Me.LCHG3.Size = New System.Drawing.Size(36, 13)
        Me.LCHG3.TabIndex = 41
        Me.LCHG3.Text = "3"
        Me.LCHG3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LCHG3.Visible = False
        '
        'LCHG2
        '
        Me.LCHG2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG2.ForeColor = System.Drawing.Color.Black
        Me.LCHG2.Location = New System.Drawing.Point(49, 13)
        Me.LCHG2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG2.Name = "LCHG2"
        Me.LCHG2.Size = New System.Drawing.Size(36, 13)
        Me.LCHG2.TabIndex = 40
        Me.LCHG2.Text = "2"
        Me.LCHG2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LCHG2.Visible = False
        '
        'LCHG1
        '
        Me.LCHG1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG1.ForeColor = System.Drawing.Color.Black
        Me.LCHG1.Location = New System.Drawing.Point(7, 13)
        Me.LCHG1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG1.Name = "LCHG1"
        Me.LCHG1.Size = New System.Drawing.Size(36, 13)
        Me.LCHG1.TabIndex = 39
        Me.LCHG1.Text = "1"
        Me.LCHG1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LCHG1.Visible = False
        '
        'BCHG8
        '
        Me.BCHG8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BCHG8.FormattingEnabled = True
        Me.BCHG8.Location = New System.Drawing.Point(300, 28)
        Me.BCHG8.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.BCHG8.MaxLength = 3
        Me.BCHG8.Name = "BCHG8"
        Me.BCHG8.Size = New System.Drawing.Size(37, 21)
        Me.BCHG8.TabIndex = 38
        Me.BCHG8.Visible = False
        '
        'BCHG7
        '
        Me.BCHG7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BCHG7.FormattingEnabled = True
        Me.BCHG7.Location = New System.Drawing.Point(258, 28)
        Me.BCHG7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.BCHG7.MaxLength = 3
        Me.BCHG7.Name = "BCHG7"
        Me.BCHG7.Size = New System.Drawing.Size(37, 21)
        Me.BCHG7.TabIndex = 37
        Me.BCHG7.Visible = False
        '
        'BCHG6
        '
        Me.BCHG6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BCHG6.FormattingEnabled = True
        Me.BCHG6.Location = New System.Drawing.Point(216, 28)
        Me.BCHG6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.BCHG6.MaxLength = 3
        Me.BCHG6.Name = "BCHG6"
        Me.BCHG6.Size = New System.Drawing.Size(37, 21)
        Me.BCHG6.TabIndex = 36
        Me.BCHG6.Visible = False
        '
        'BCHG5
        '
        Me.BCHG5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BCHG5.FormattingEnabled = True
        Me.BCHG5.Location = New System.Drawing.Point(174, 28)
        Me.BCHG5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.BCHG5.MaxLength = 3
        Me.BCHG5.Name = "BCHG5"
        Me.BCHG5.Size = New System.Drawing.Size(37, 21)
        Me.BCHG5.TabIndex = 35
        Me.BCHG5.Visible = False
        '
        'BCHG4
        '
        Me.BCHG4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BCHG4.FormattingEnabled = True
        Me.BCHG4.Location = New System.Drawing.Point(133, 28)
        Me.BCHG4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.BCHG4.MaxLength = 3
        Me.BCHG4.Name = "BCHG4"
        Me.BCHG4.Size = New System.Drawing.Size(37, 21)
        Me.BCHG4.TabIndex = 34
        Me.BCHG4.Visible = False
        '
        'BCHG3
        '
        Me.BCHG3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BCHG3.FormattingEnabled = True
        Me.BCHG3.Location = New System.Drawing.Point(90, 28)
        Me.BCHG3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.BCHG3.MaxLength = 3
        Me.BCHG3.Name = "BCHG3"
        Me.BCHG3.Size = New System.Drawing.Size(37, 21)
        Me.BCHG3.TabIndex = 33
        Me.BCHG3.Visible = False
        '
        'BCHG2
        '
        Me.BCHG2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BCHG2.FormattingEnabled = True
        Me.BCHG2.Location = New System.Drawing.Point(47, 28)
        Me.BCHG2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.BCHG2.MaxLength = 3
        Me.BCHG2.Name = "BCHG2"
        Me.BCHG2.Size = New System.Drawing.Size(37, 21)
        Me.BCHG2.TabIndex = 32
        Me.BCHG2.Visible = False
        '
        'BCHG1
        '
        Me.BCHG1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BCHG1.FormattingEnabled = True
        Me.BCHG1.Location = New System.Drawing.Point(5, 28)
        Me.BCHG1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.BCHG1.MaxLength = 3
        Me.BCHG1.Name = "BCHG1"
        Me.BCHG1.Size = New System.Drawing.Size(37, 21)
        Me.BCHG1.TabIndex = 31
        Me.BCHG1.Visible = False
        '
        'Configurazione
        '
        Me.Configurazione.Controls.Add(Me.BCHEN)
        Me.Configurazione.Controls.Add(Me.Label35)
        Me.Configurazione.Location = New System.Drawing.Point(6, 19)
        Me.Configurazione.Name = "Configurazione"
        Me.Configurazione.Size = New System.Drawing.Size(135, 60)
        Me.Configurazione.TabIndex = 43
        Me.Configurazione.TabStop = False
        Me.Configurazione.Tag = "Setup"
        Me.Configurazione.Text = "Configurazione"
        '
        'BCHEN
        '
        Me.BCHEN.FormattingEnabled = True
        Me.BCHEN.Location = New System.Drawing.Point(85, 23)
        Me.BCHEN.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHEN.MaxLength = 1
        Me.BCHEN.Name = "BCHEN"
        Me.BCHEN.Size = New System.Drawing.Size(37, 21)
        Me.BCHEN.TabIndex = 47
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Location = New System.Drawing.Point(9, 27)
        Me.Label35.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(71, 13)
        Me.Label35.TabIndex = 41
        Me.Label35.Tag = "enchan"
        Me.Label35.Text = "Canali abilitati"
        '
        'Button1
        '
        Me.Button1.AccessibleName = "OpenFileButton"
        Me.Button1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.Image = My.Resources.Resources.Writeecu
        Me.Button1.Location = New System.Drawing.Point(545, 394)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 48)
        Me.Button1.TabIndex = 50
        Me.Button1.Tag = "WriteButton"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.AccessibleName = "OpenFileButton"
        Me.Button2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.Image = My.Resources.Resources.Readecu2
        Me.Button2.Location = New System.Drawing.Point(476, 394)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 48)
        Me.Button2.TabIndex = 51
        Me.Button2.Tag = "ReadButton"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.UseVisualStyleBackColor = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Controls.Add(Me.ComboBox1)
        Me.GroupBox4.Controls.Add(Me.TrackBar4)
        Me.GroupBox4.Controls.Add(Me.Label2)
        Me.GroupBox4.Controls.Add(Me.progressval)
        Me.GroupBox4.Controls.Add(Me.Button4)
        Me.GroupBox4.Controls.Add(Me.Button3)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Location = New System.Drawing.Point(15, 363)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(457, 103)
        Me.GroupBox4.TabIndex = 52
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "LogPlayer"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(271, 40)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 59
        Me.Label7.Tag = "enchan"
        Me.Label7.Text = "Velocità"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"0.0625x", "0.125x", "0.25x", "0.5x", "1x", "2x"})
        Me.ComboBox1.Location = New System.Drawing.Point(320, 35)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.ComboBox1.MaxLength = 3
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox1.TabIndex = 58
        Me.ComboBox1.Text = "1x"
        '
        'TrackBar4
        '
        Me.TrackBar4.AutoSize = False
        Me.TrackBar4.LargeChange = 10
        Me.TrackBar4.Location = New System.Drawing.Point(3, 59)
        Me.TrackBar4.Maximum = 255
        Me.TrackBar4.Minimum = 1
        Me.TrackBar4.Name = "TrackBar4"
        Me.TrackBar4.Size = New System.Drawing.Size(377, 38)
        Me.TrackBar4.SmallChange = 10
        Me.TrackBar4.TabIndex = 57
        Me.TrackBar4.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar4.Value = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(42, 13)
        Me.Label2.TabIndex = 56
        Me.Label2.Text = "0.0 sec"
        '
        'progressval
        '
        Me.progressval.AutoSize = True
        Me.progressval.BackColor = System.Drawing.Color.Transparent
        Me.progressval.Location = New System.Drawing.Point(155, 72)
        Me.progressval.Name = "progressval"
        Me.progressval.Size = New System.Drawing.Size(0, 13)
        Me.progressval.TabIndex = 55
        '
        'Button4
        '
        Me.Button4.AccessibleName = "OpenFileButton"
        Me.Button4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.Image = My.Resources.Resources.Fileopen
        Me.Button4.Location = New System.Drawing.Point(386, 16)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(66, 40)
        Me.Button4.TabIndex = 54
        Me.Button4.Tag = "ReadButton"
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Button3
        '
        Me.Button3.AccessibleName = "OpenFileButton"
        Me.Button3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.Enabled = False
        Me.Button3.Image = My.Resources.Resources.triangolo_grande_verde
        Me.Button3.Location = New System.Drawing.Point(386, 58)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(66, 40)
        Me.Button3.TabIndex = 52
        Me.Button3.Tag = "ReadButton"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(11, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(63, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "No such file"
        '
        'OpenFile
        '
        '
        'Timer1
        '
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.Label5)
        Me.GroupBox5.Controls.Add(Me.Label6)
        Me.GroupBox5.Controls.Add(Me.TrackBar3)
        Me.GroupBox5.Location = New System.Drawing.Point(14, 182)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(596, 84)
        Me.GroupBox5.TabIndex = 53
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "MAP"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label5.Location = New System.Drawing.Point(498, 19)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(84, 22)
        Me.Label5.TabIndex = 117
        Me.Label5.Text = "MAP"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label6.Location = New System.Drawing.Point(495, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 60)
        Me.Label6.TabIndex = 116
        Me.Label6.Text = "0.00"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'TrackBar3
        '
        Me.TrackBar3.AutoSize = False
        Me.TrackBar3.LargeChange = 10
        Me.TrackBar3.Location = New System.Drawing.Point(6, 19)
        Me.TrackBar3.Maximum = 255
        Me.TrackBar3.Minimum = 1
        Me.TrackBar3.Name = "TrackBar3"
        Me.TrackBar3.Size = New System.Drawing.Size(483, 45)
        Me.TrackBar3.SmallChange = 10
        Me.TrackBar3.TabIndex = 0
        Me.TrackBar3.TickStyle = System.Windows.Forms.TickStyle.Both
        Me.TrackBar3.Value = 1
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox6.Controls.Add(Me.GroupBox5)
        Me.GroupBox6.Controls.Add(Me.Button1)
        Me.GroupBox6.Controls.Add(Me.GroupBox4)
        Me.GroupBox6.Controls.Add(Me.Button2)
        Me.GroupBox6.Controls.Add(Me.GroupBox3)
        Me.GroupBox6.Controls.Add(Me.GroupBox2)
        Me.GroupBox6.Controls.Add(Me.GroupBox1)
        Me.GroupBox6.Location = New System.Drawing.Point(6, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(626, 472)
        Me.GroupBox6.TabIndex = 54
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Output Module"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.GroupBox8)
        Me.GroupBox7.Location = New System.Drawing.Point(6, 481)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(626, 106)
        Me.GroupBox7.TabIndex = 55
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Input Module"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.l8)
        Me.GroupBox8.Controls.Add(Me.l7)
        Me.GroupBox8.Controls.Add(Me.l6)
        Me.GroupBox8.Controls.Add(Me.l5)
        Me.GroupBox8.Controls.Add(Me.l4)
        Me.GroupBox8.Controls.Add(Me.l3)
        Me.GroupBox8.Controls.Add(Me.l2)
        Me.GroupBox8.Controls.Add(Me.l1)
        Me.GroupBox8.Controls.Add(Me.p8)
        Me.GroupBox8.Controls.Add(Me.p7)
        Me.GroupBox8.Controls.Add(Me.p6)
        Me.GroupBox8.Controls.Add(Me.p5)
        Me.GroupBox8.Controls.Add(Me.p4)
        Me.GroupBox8.Controls.Add(Me.p3)
        Me.GroupBox8.Controls.Add(Me.p2)
        Me.GroupBox8.Controls.Add(Me.p1)
        Me.GroupBox8.Location = New System.Drawing.Point(14, 19)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(458, 68)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Injection"
        '
        'l8
        '
        Me.l8.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l8.Location = New System.Drawing.Point(374, 16)
        Me.l8.Name = "l8"
        Me.l8.Size = New System.Drawing.Size(42, 19)
        Me.l8.TabIndex = 69
        Me.l8.Text = "8"
        Me.l8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.l8.Visible = False
        '
        'l7
        '
        Me.l7.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l7.Location = New System.Drawing.Point(328, 16)
        Me.l7.Name = "l7"
        Me.l7.Size = New System.Drawing.Size(42, 19)
        Me.l7.TabIndex = 68
        Me.l7.Text = "7"
        Me.l7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.l7.Visible = False
        '
        'l6
        '
        Me.l6.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l6.Location = New System.Drawing.Point(280, 16)
        Me.l6.Name = "l6"
        Me.l6.Size = New System.Drawing.Size(42, 19)
        Me.l6.TabIndex = 67
        Me.l6.Text = "6"
        Me.l6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l5
        '
        Me.l5.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l5.Location = New System.Drawing.Point(234, 16)
        Me.l5.Name = "l5"
        Me.l5.Size = New System.Drawing.Size(42, 19)
        Me.l5.TabIndex = 66
        Me.l5.Text = "5"
        Me.l5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l4
        '
        Me.l4.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l4.Location = New System.Drawing.Point(187, 16)
        Me.l4.Name = "l4"
        Me.l4.Size = New System.Drawing.Size(42, 19)
        Me.l4.TabIndex = 65
        Me.l4.Text = "4"
        Me.l4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l3
        '
        Me.l3.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l3.Location = New System.Drawing.Point(140, 16)
        Me.l3.Name = "l3"
        Me.l3.Size = New System.Drawing.Size(42, 19)
        Me.l3.TabIndex = 64
        Me.l3.Text = "3"
        Me.l3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l2
        '
        Me.l2.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l2.Location = New System.Drawing.Point(92, 16)
        Me.l2.Name = "l2"
        Me.l2.Size = New System.Drawing.Size(42, 19)
        Me.l2.TabIndex = 63
        Me.l2.Text = "2"
        Me.l2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'l1
        '
        Me.l1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l1.Location = New System.Drawing.Point(45, 16)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(41, 17)
        Me.l1.TabIndex = 62
        Me.l1.Text = "1"
        Me.l1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'p8
        '
        Me.p8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.p8.BackgroundImage = CType(resources.GetObject("p8.BackgroundImage"), System.Drawing.Image)
        Me.p8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.p8.Location = New System.Drawing.Point(383, 36)
        Me.p8.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.p8.Name = "p8"
        Me.p8.Size = New System.Drawing.Size(23, 24)
        Me.p8.TabIndex = 61
        Me.p8.TabStop = False
        Me.p8.Visible = False
        '
        'p7
        '
        Me.p7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.p7.BackgroundImage = My.Resources.Resources.OK1
        Me.p7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.p7.Location = New System.Drawing.Point(336, 36)
        Me.p7.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.p7.Name = "p7"
        Me.p7.Size = New System.Drawing.Size(23, 24)
        Me.p7.TabIndex = 60
        Me.p7.TabStop = False
        Me.p7.Visible = False
        '
        'p6
        '
        Me.p6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.p6.BackgroundImage = My.Resources.Resources.OK1
        Me.p6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.p6.Location = New System.Drawing.Point(290, 36)
        Me.p6.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.p6.Name = "p6"
        Me.p6.Size = New System.Drawing.Size(23, 24)
        Me.p6.TabIndex = 59
        Me.p6.TabStop = False
        '
        'p5
        '
        Me.p5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.p5.BackgroundImage = My.Resources.Resources.OK1
        Me.p5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.p5.Location = New System.Drawing.Point(243, 36)
        Me.p5.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.p5.Name = "p5"
        Me.p5.Size = New System.Drawing.Size(23, 24)
        Me.p5.TabIndex = 58
        Me.p5.TabStop = False
        '
        'p4
        '
        Me.p4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.p4.BackgroundImage = My.Resources.Resources.OK1
        Me.p4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.p4.Location = New System.Drawing.Point(196, 36)
        Me.p4.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.p4.Name = "p4"
        Me.p4.Size = New System.Drawing.Size(23, 24)
        Me.p4.TabIndex = 57
        Me.p4.TabStop = False
        '
        'p3
        '
        Me.p3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.p3.BackgroundImage = My.Resources.Resources.OK1
        Me.p3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.p3.Location = New System.Drawing.Point(149, 36)
        Me.p3.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.p3.Name = "p3"
        Me.p3.Size = New System.Drawing.Size(23, 24)
        Me.p3.TabIndex = 56
        Me.p3.TabStop = False
        '
        'p2
        '
        Me.p2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.p2.BackgroundImage = My.Resources.Resources.OK1
        Me.p2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.p2.Location = New System.Drawing.Point(101, 36)
        Me.p2.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.p2.Name = "p2"
        Me.p2.Size = New System.Drawing.Size(23, 24)
        Me.p2.TabIndex = 55
        Me.p2.TabStop = False
        '
        'p1
        '
        Me.p1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.p1.BackgroundImage = My.Resources.Resources.OK1
        Me.p1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.p1.Location = New System.Drawing.Point(54, 36)
        Me.p1.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.p1.Name = "p1"
        Me.p1.Size = New System.Drawing.Size(23, 24)
        Me.p1.TabIndex = 54
        Me.p1.TabStop = False
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 500
        '
        'Button5
        '
        Me.Button5.AccessibleName = "OpenFileButton"
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Image = My.Resources.grafica_bottoni.DisConnect
        Me.Button5.Location = New System.Drawing.Point(502, 28)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(80, 48)
        Me.Button5.TabIndex = 52
        Me.Button5.Tag = "ReadButton"
        Me.Button5.Text = "Cut-off"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.BottomRight
        Me.Button5.UseVisualStyleBackColor = False
        '
        'InjEmultorPanel
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(646, 599)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.GroupBox6)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InjEmultorPanel"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "InjEmultorPanel"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.Configurazione.ResumeLayout(False)
        Me.Configurazione.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.TrackBar4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.TrackBar3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        CType(Me.p8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents RPM As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TJOPEN As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents LCHG8 As System.Windows.Forms.Label
    Friend WithEvents LCHG7 As System.Windows.Forms.Label
    Friend WithEvents LCHG6 As System.Windows.Forms.Label
    Friend WithEvents LCHG5 As System.Windows.Forms.Label
    Friend WithEvents LCHG4 As System.Windows.Forms.Label
    Friend WithEvents LCHG3 As System.Windows.Forms.Label
    Friend WithEvents LCHG2 As System.Windows.Forms.Label
    Friend WithEvents LCHG1 As System.Windows.Forms.Label
    Friend WithEvents BCHG8 As System.Windows.Forms.ComboBox
    Friend WithEvents BCHG7 As System.Windows.Forms.ComboBox
    Friend WithEvents BCHG6 As System.Windows.Forms.ComboBox
    Friend WithEvents BCHG5 As System.Windows.Forms.ComboBox
    Friend WithEvents BCHG4 As System.Windows.Forms.ComboBox
    Friend WithEvents BCHG3 As System.Windows.Forms.ComboBox
    Friend WithEvents BCHG2 As System.Windows.Forms.ComboBox
    Friend WithEvents BCHG1 As System.Windows.Forms.ComboBox
    Friend WithEvents Configurazione As System.Windows.Forms.GroupBox
    Friend WithEvents BCHEN As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents progressval As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TrackBar3 As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBar4 As System.Windows.Forms.TrackBar
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents p1 As System.Windows.Forms.PictureBox
    Friend WithEvents l8 As System.Windows.Forms.Label
    Friend WithEvents l7 As System.Windows.Forms.Label
    Friend WithEvents l6 As System.Windows.Forms.Label
    Friend WithEvents l5 As System.Windows.Forms.Label
    Friend WithEvents l4 As System.Windows.Forms.Label
    Friend WithEvents l3 As System.Windows.Forms.Label
    Friend WithEvents l2 As System.Windows.Forms.Label
    Friend WithEvents l1 As System.Windows.Forms.Label
    Friend WithEvents p8 As System.Windows.Forms.PictureBox
    Friend WithEvents p7 As System.Windows.Forms.PictureBox
    Friend WithEvents p6 As System.Windows.Forms.PictureBox
    Friend WithEvents p5 As System.Windows.Forms.PictureBox
    Friend WithEvents p4 As System.Windows.Forms.PictureBox
    Friend WithEvents p3 As System.Windows.Forms.PictureBox
    Friend WithEvents p2 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Button5 As System.Windows.Forms.Button
End Class

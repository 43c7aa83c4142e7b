Partial Class I6PCS_Acquisizione
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DialNeedle1 As KineticaRT.Controls.DialNeedle = New KineticaRT.Controls.DialNeedle()
        Dim DialNeedle2 As KineticaRT.Controls.DialNeedle
        Dim DialNeedle3 As KineticaRT.Controls.DialNeedle
        Dim ImageBorder1 As SysaVo.ChartFX.Borders.ImageBorder
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(I6PCS_Acquisizione))
        DialNeedle2 = New KineticaRT.Controls.DialNeedle()
        DialNeedle3 = New KineticaRT.Controls.DialNeedle()
        ImageBorder1 = New SysaVo.ChartFX.Borders.ImageBorder(SysaVo.ChartFX.Borders.ImageBorderType.Rectangular)
        Dim SeriesAttributes1 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim SeriesAttributes2 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Me.ls1 = New System.Windows.Forms.Label()
        Me.ls8 = New System.Windows.Forms.Label()
        Me.ls7 = New System.Windows.Forms.Label()
        Me.ls3 = New System.Windows.Forms.Label()
        Me.ls2 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Lsnow = New System.Windows.Forms.Label()
        Me.eseguito = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.messaggio = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.groupbox5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.rpmmet = New KineticaRT.Controls.Dial()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LC6 = New System.Windows.Forms.Label()
        Me.LC5 = New System.Windows.Forms.Label()
        Me.LC4 = New System.Windows.Forms.Label()
        Me.LC3 = New System.Windows.Forms.Label()
        Me.LC2 = New System.Windows.Forms.Label()
        Me.LC1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.L17 = New System.Windows.Forms.Label()
        Me.fp3 = New System.Windows.Forms.PictureBox()
        Me.fp1 = New System.Windows.Forms.PictureBox()
        Me.l01 = New System.Windows.Forms.Label()
        Me.fp5 = New System.Windows.Forms.PictureBox()
        Me.fp4 = New System.Windows.Forms.PictureBox()
        Me.fp2 = New System.Windows.Forms.PictureBox()
        Me.L47 = New System.Windows.Forms.Label()
        Me.L46 = New System.Windows.Forms.Label()
        Me.L45 = New System.Windows.Forms.Label()
        Me.L44 = New System.Windows.Forms.Label()
        Me.L43 = New System.Windows.Forms.Label()
        Me.L42 = New System.Windows.Forms.Label()
        Me.L41 = New System.Windows.Forms.Label()
        Me.L37 = New System.Windows.Forms.Label()
        Me.L36 = New System.Windows.Forms.Label()
        Me.L35 = New System.Windows.Forms.Label()
        Me.L34 = New System.Windows.Forms.Label()
        Me.L33 = New System.Windows.Forms.Label()
        Me.L32 = New System.Windows.Forms.Label()
        Me.L31 = New System.Windows.Forms.Label()
        Me.L27 = New System.Windows.Forms.Label()
        Me.L26 = New System.Windows.Forms.Label()
        Me.L25 = New System.Windows.Forms.Label()
        Me.L24 = New System.Windows.Forms.Label()
        Me.L23 = New System.Windows.Forms.Label()
        Me.L22 = New System.Windows.Forms.Label()
        Me.L21 = New System.Windows.Forms.Label()
        Me.L16 = New System.Windows.Forms.Label()
        Me.L15 = New System.Windows.Forms.Label()
        Me.L14 = New System.Windows.Forms.Label()
        Me.L13 = New System.Windows.Forms.Label()
        Me.L12 = New System.Windows.Forms.Label()
        Me.L11 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.LPGopt = New System.Windows.Forms.RadioButton()
        Me.CNGopt = New System.Windows.Forms.RadioButton()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.m2 = New KineticaRT.Controls.Dial()
        Me.m1 = New KineticaRT.Controls.Dial()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.monitortempi = New SysaVo.ChartFX.Chart()
        Me.GroupBox2.SuspendLayout()
        Me.groupbox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.fp3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fp2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ls1
        '
        Me.ls1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ls1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ls1.ForeColor = System.Drawing.Color.Gray
        Me.ls1.Location = New System.Drawing.Point(38, 16)
        Me.ls1.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.ls1.Name = "ls1"
        Me.ls1.Size = New System.Drawing.Size(133, 20)
        Me.ls1.TabIndex = 28
        Me.ls1.Tag = "1Prepare"
        Me.ls1.Text = "1) Preparazione "
        '
        'ls8
        '
        Me.ls8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ls8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ls8.ForeColor = System.Drawing.Color.Gray
        Me.ls8.Location = New System.Drawing.Point(39, 119)
        Me.ls8.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.ls8.Name = "ls8"
        Me.ls8.Size = New System.Drawing.Size(118, 19)
        Me.ls8.TabIndex = 24
        Me.ls8.Tag = "5GasMin"
        Me.ls8.Text = "5) Minimo Gas"
        '
        'ls7
        '
        Me.ls7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ls7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ls7.ForeColor = System.Drawing.Color.Gray
        Me.ls7.Location = New System.Drawing.Point(38, 94)
        Me.ls7.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.ls7.Name = "ls7"
        Me.ls7.Size = New System.Drawing.Size(150, 18)
        Me.ls7.TabIndex = 23
        Me.ls7.Tag = "4GasReg"
        Me.ls7.Text = "4) Regimato Gas"
        '
        'ls3
        '
        Me.ls3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ls3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ls3.ForeColor = System.Drawing.Color.Gray
        Me.ls3.Location = New System.Drawing.Point(38, 68)
        Me.ls3.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.ls3.Name = "ls3"
        Me.ls3.Size = New System.Drawing.Size(173, 19)
        Me.ls3.TabIndex = 19
        Me.ls3.Tag = "3PetReg"
        Me.ls3.Text = "3) Regimato Benzina"
        '
        'ls2
        '
        Me.ls2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ls2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ls2.ForeColor = System.Drawing.Color.Gray
        Me.ls2.Location = New System.Drawing.Point(38, 42)
        Me.ls2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.ls2.Name = "ls2"
        Me.ls2.Size = New System.Drawing.Size(150, 18)
        Me.ls2.TabIndex = 18
        Me.ls2.Tag = "2PetMin"
        Me.ls2.Text = "2) Minimo Benzina"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Lsnow)
        Me.GroupBox2.Controls.Add(Me.eseguito)
        Me.GroupBox2.Controls.Add(Me.ProgressBar1)
        Me.GroupBox2.Location = New System.Drawing.Point(3, -3)
        Me.GroupBox2.Margin = New System.Windows.Forms.Padding(3, 3, 0, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(835, 60)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'Lsnow
        '
        Me.Lsnow.AutoSize = True
        Me.Lsnow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lsnow.ForeColor = System.Drawing.Color.Gray
        Me.Lsnow.Location = New System.Drawing.Point(7, 12)
        Me.Lsnow.Margin = New System.Windows.Forms.Padding(0, 3, 3, 1)
        Me.Lsnow.Name = "Lsnow"
        Me.Lsnow.Size = New System.Drawing.Size(217, 16)
        Me.Lsnow.TabIndex = 20
        Me.Lsnow.Text = "Acquisizione Benzina - Minimo"
        '
        'eseguito
        '
        Me.eseguito.BackColor = System.Drawing.Color.Transparent
        Me.eseguito.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eseguito.ForeColor = System.Drawing.Color.Gray
        Me.eseguito.Location = New System.Drawing.Point(730, 12)
        Me.eseguito.Name = "eseguito"
        Me.eseguito.Size = New System.Drawing.Size(98, 16)
        Me.eseguito.TabIndex = 19
        Me.eseguito.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(6, 34)
        Me.ProgressBar1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(823, 20)
        Me.ProgressBar1.TabIndex = 21
        '
        'messaggio
        '
        Me.messaggio.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.messaggio.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.messaggio.ForeColor = System.Drawing.Color.Red
        Me.messaggio.Location = New System.Drawing.Point(5, 10)
        Me.messaggio.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.messaggio.Name = "messaggio"
        Me.messaggio.Size = New System.Drawing.Size(822, 94)
        Me.messaggio.TabIndex = 18
        Me.messaggio.Tag = "Welcome"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.Red
        Me.Button2.Enabled = False
        Me.Button2.Font = New System.Drawing.Font("BankGothic Lt BT", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Location = New System.Drawing.Point(709, 250)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 3, 1, 1)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(123, 44)
        Me.Button2.TabIndex = 1
        Me.Button2.Tag = "stop"
        Me.Button2.Text = "Interrompi"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button1.Font = New System.Drawing.Font("BankGothic Lt BT", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Location = New System.Drawing.Point(3, 250)
        Me.Button1.Margin = New System.Windows.Forms.Padding(1, 2, 3, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(122, 44)
        Me.Button1.TabIndex = 0
        Me.Button1.Tag = "start"
        Me.Button1.Text = "Avvia"
        Me.Button1.UseVisualStyleBackColor = False
        '
        'groupbox5
        '
        Me.groupbox5.Controls.Add(Me.Label2)
        Me.groupbox5.Controls.Add(Me.rpmmet)
        Me.groupbox5.Controls.Add(Me.Label1)
        Me.groupbox5.Controls.Add(Me.LC6)
        Me.groupbox5.Controls.Add(Me.LC5)
        Me.groupbox5.Controls.Add(Me.LC4)
        Me.groupbox5.Controls.Add(Me.LC3)
        Me.groupbox5.Controls.Add(Me.LC2)
        Me.groupbox5.Controls.Add(Me.LC1)
        Me.groupbox5.Location = New System.Drawing.Point(3, 442)
        Me.groupbox5.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.groupbox5.Name = "groupbox5"
        Me.groupbox5.Size = New System.Drawing.Size(406, 215)
        Me.groupbox5.TabIndex = 5
        Me.groupbox5.TabStop = False
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 99.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(6, 8)
        Me.Label2.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(396, 199)
        Me.Label2.TabIndex = 51
        Me.Label2.Tag = "OK"
        Me.Label2.Text = "OK"
        Me.Label2.Visible = False
        '
        'rpmmet
        '
        Me.rpmmet.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rpmmet.BackColor = System.Drawing.Color.Black
        Me.rpmmet.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.rpmmet.BorderColor = System.Drawing.Color.DimGray
        Me.rpmmet.BorderStyle = CType(8, KineticaRT.Controls.BorderStyles)
        Me.rpmmet.BorderWidth = 9.0R
        Me.rpmmet.CornerRadius = 10
        Me.rpmmet.Enabled = True
        Me.rpmmet.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rpmmet.ForeColor = System.Drawing.Color.White
        Me.rpmmet.Location = New System.Drawing.Point(240, 8)
        Me.rpmmet.Margin = New System.Windows.Forms.Padding(3, 3, 1, 1)
        Me.rpmmet.Name = "rpmmet"
        DialNeedle1.Color = System.Drawing.Color.Red
        DialNeedle1.Destination = "1"
        DialNeedle1.FillColor = System.Drawing.Color.Red
        DialNeedle1.FillEnabled = True
        DialNeedle1.FillFinish = 0.95R
        DialNeedle1.FillStart = 0.8R
        DialNeedle1.FillStyle = KineticaRT.Controls.FillStyles.SweepOut
        DialNeedle1.Length = 0.9R
        DialNeedle1.Maximum = 80.0R
        DialNeedle1.RangeSource = KineticaRT.Controls.NeedleRangeSources.Scale
        DialNeedle1.UpdateOnDrag = False
        DialNeedle1.Width = 0.098R
        Me.rpmmet.Needle = DialNeedle1
        Me.rpmmet.Scale.AutoAdjust = False
        Me.rpmmet.Scale.Color = System.Drawing.Color.White
        Me.rpmmet.Scale.LabelEvery = 10
        Me.rpmmet.Scale.LineWidth = 2.0R
        Me.rpmmet.Scale.MajorMarksRepeat = 1.0R
        Me.rpmmet.Scale.MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Inside
        Me.rpmmet.Scale.Maximum = 80.0R
        Me.rpmmet.Scale.MinorMarksDivisions = 1
        Me.rpmmet.Scale.Position = 0.97R
        Me.rpmmet.Scale.SweepAngle = 270.0R
        Me.rpmmet.Scale.ZeroAngle = 225.0R
        Me.rpmmet.Shape = KineticaRT.Controls.Shapes.Round
        Me.rpmmet.Size = New System.Drawing.Size(162, 153)
        Me.rpmmet.TabIndex = 50
        Me.rpmmet.TextPosition = 0.25R
        Me.rpmmet.UseSourceFormat = False
        Me.rpmmet.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(7, 151)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 25)
        Me.Label1.TabIndex = 49
        '
        'LC6
        '
        Me.LC6.AutoSize = True
        Me.LC6.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LC6.ForeColor = System.Drawing.Color.Gray
        Me.LC6.Location = New System.Drawing.Point(7, 128)
        Me.LC6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.LC6.Name = "LC6"
        Me.LC6.Size = New System.Drawing.Size(0, 25)
        Me.LC6.TabIndex = 48
        '
        'LC5
        '
        Me.LC5.AutoSize = True
        Me.LC5.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LC5.ForeColor = System.Drawing.Color.Gray
        Me.LC5.Location = New System.Drawing.Point(7, 105)
        Me.LC5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.LC5.Name = "LC5"
        Me.LC5.Size = New System.Drawing.Size(0, 25)
        Me.LC5.TabIndex = 47
        '
        'LC4
        '
        Me.LC4.AutoSize = True
        Me.LC4.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LC4.ForeColor = System.Drawing.Color.Gray
        Me.LC4.Location = New System.Drawing.Point(7, 83)
        Me.LC4.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.LC4.Name = "LC4"
        Me.LC4.Size = New System.Drawing.Size(0, 25)
        Me.LC4.TabIndex = 46
        '
        'LC3
        '
        Me.LC3.AutoSize = True
        Me.LC3.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LC3.ForeColor = System.Drawing.Color.Gray
        Me.LC3.Location = New System.Drawing.Point(7, 61)
        Me.LC3.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.LC3.Name = "LC3"
        Me.LC3.Size = New System.Drawing.Size(0, 25)
        Me.LC3.TabIndex = 45
        '
        'LC2
        '
        Me.LC2.AutoSize = True
        Me.LC2.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LC2.ForeColor = System.Drawing.Color.Gray
        Me.LC2.Location = New System.Drawing.Point(7, 39)
        Me.LC2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.LC2.Name = "LC2"
        Me.LC2.Size = New System.Drawing.Size(0, 25)
        Me.LC2.TabIndex = 44
        '
        'LC1
        '
        Me.LC1.AutoSize = True
        Me.LC1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LC1.ForeColor = System.Drawing.Color.Gray
        Me.LC1.Location = New System.Drawing.Point(7, 15)
        Me.LC1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.LC1.Name = "LC1"
        Me.LC1.Size = New System.Drawing.Size(0, 25)
        Me.LC1.TabIndex = 43
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.GroupBox1)
        Me.GroupBox3.Controls.Add(Me.L17)
        Me.GroupBox3.Controls.Add(Me.fp3)
        Me.GroupBox3.Controls.Add(Me.ls3)
        Me.GroupBox3.Controls.Add(Me.fp1)
        Me.GroupBox3.Controls.Add(Me.l01)
        Me.GroupBox3.Controls.Add(Me.fp5)
        Me.GroupBox3.Controls.Add(Me.fp4)
        Me.GroupBox3.Controls.Add(Me.fp2)
        Me.GroupBox3.Controls.Add(Me.L47)
        Me.GroupBox3.Controls.Add(Me.ls2)
        Me.GroupBox3.Controls.Add(Me.L46)
        Me.GroupBox3.Controls.Add(Me.ls8)
        Me.GroupBox3.Controls.Add(Me.ls7)
        Me.GroupBox3.Controls.Add(Me.ls1)
        Me.GroupBox3.Controls.Add(Me.L45)
        Me.GroupBox3.Controls.Add(Me.L44)
        Me.GroupBox3.Controls.Add(Me.L43)
        Me.GroupBox3.Controls.Add(Me.L42)
        Me.GroupBox3.Controls.Add(Me.L41)
        Me.GroupBox3.Controls.Add(Me.L37)
        Me.GroupBox3.Controls.Add(Me.L36)
        Me.GroupBox3.Controls.Add(Me.L35)
        Me.GroupBox3.Controls.Add(Me.L34)
        Me.GroupBox3.Controls.Add(Me.L33)
        Me.GroupBox3.Controls.Add(Me.L32)
        Me.GroupBox3.Controls.Add(Me.L31)
        Me.GroupBox3.Controls.Add(Me.L27)
        Me.GroupBox3.Controls.Add(Me.L26)
        Me.GroupBox3.Controls.Add(Me.L25)
        Me.GroupBox3.Controls.Add(Me.L24)
        Me.GroupBox3.Controls.Add(Me.L23)
        Me.GroupBox3.Controls.Add(Me.L22)
        Me.GroupBox3.Controls.Add(Me.L21)
        Me.GroupBox3.Controls.Add(Me.L16)
        Me.GroupBox3.Controls.Add(Me.L15)
        Me.GroupBox3.Controls.Add(Me.L14)
        Me.GroupBox3.Controls.Add(Me.L13)
        Me.GroupBox3.Controls.Add(Me.L12)
        Me.GroupBox3.Controls.Add(Me.L11)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Button3)
        Me.GroupBox3.Controls.Add(Me.LPGopt)
        Me.GroupBox3.Controls.Add(Me.CNGopt)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 54)
        Me.GroupBox3.Margin = New System.Windows.Forms.Padding(1, 0, 2, 1)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(835, 301)
        Me.GroupBox3.TabIndex = 39
        Me.GroupBox3.TabStop = False
        '
        'Label3
        '
        Me.Label3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(6, 15)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(822, 123)
        Me.Label3.TabIndex = 59
        Me.Label3.Tag = "TuneWelcMess"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.messaggio)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 138)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(830, 107)
        Me.GroupBox1.TabIndex = 57
        Me.GroupBox1.TabStop = False
        '
        'L17
        '
        Me.L17.AutoSize = True
        Me.L17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L17.ForeColor = System.Drawing.Color.Gray
        Me.L17.Image = CType(resources.GetObject("L17.Image"), System.Drawing.Image)
        Me.L17.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L17.Location = New System.Drawing.Point(601, 15)
        Me.L17.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.L17.Name = "L17"
        Me.L17.Size = New System.Drawing.Size(0, 16)
        Me.L17.TabIndex = 27
        '
        'fp3
        '
        Me.fp3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.fp3.BackgroundImage = My.Resources.Resources.NoAction
        Me.fp3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fp3.Location = New System.Drawing.Point(9, 66)
        Me.fp3.Name = "fp3"
        Me.fp3.Size = New System.Drawing.Size(27, 21)
        Me.fp3.TabIndex = 51
        Me.fp3.TabStop = False
        '
        'fp1
        '
        Me.fp1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.fp1.BackgroundImage = My.Resources.Resources.NoAction
        Me.fp1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fp1.Location = New System.Drawing.Point(9, 15)
        Me.fp1.Name = "fp1"
        Me.fp1.Size = New System.Drawing.Size(29, 21)
        Me.fp1.TabIndex = 55
        Me.fp1.TabStop = False
        '
        'l01
        '
        Me.l01.AutoSize = True
        Me.l01.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.l01.ForeColor = System.Drawing.Color.Gray
        Me.l01.Image = My.Resources.Resources.led_piccolo_blu
        Me.l01.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.l01.Location = New System.Drawing.Point(293, 15)
        Me.l01.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.l01.Name = "l01"
        Me.l01.Size = New System.Drawing.Size(0, 16)
        Me.l01.TabIndex = 54
        '
        'fp5
        '
        Me.fp5.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.fp5.BackgroundImage = My.Resources.Resources.NoAction
        Me.fp5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fp5.Location = New System.Drawing.Point(9, 117)
        Me.fp5.Name = "fp5"
        Me.fp5.Size = New System.Drawing.Size(27, 21)
        Me.fp5.TabIndex = 53
        Me.fp5.TabStop = False
        '
        'fp4
        '
        Me.fp4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.fp4.BackgroundImage = My.Resources.Resources.NoAction
        Me.fp4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fp4.Location = New System.Drawing.Point(9, 92)
        Me.fp4.Name = "fp4"
        Me.fp4.Size = New System.Drawing.Size(27, 21)
        Me.fp4.TabIndex = 52
        Me.fp4.TabStop = False
        '
        'fp2
        '
        Me.fp2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.fp2.BackgroundImage = My.Resources.Resources.NoAction
        Me.fp2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.fp2.Location = New System.Drawing.Point(9, 40)
        Me.fp2.Name = "fp2"
        Me.fp2.Size = New System.Drawing.Size(27, 21)
        Me.fp2.TabIndex = 50
        Me.fp2.TabStop = False
        '
        'L47
        '
        Me.L47.AutoSize = True
        Me.L47.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L47.ForeColor = System.Drawing.Color.Gray
        Me.L47.Image = CType(resources.GetObject("L47.Image"), System.Drawing.Image)
        Me.L47.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L47.Location = New System.Drawing.Point(601, 94)
        Me.L47.Name = "L47"
        Me.L47.Size = New System.Drawing.Size(0, 16)
        Me.L47.TabIndex = 49
        Me.L47.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L46
        '
        Me.L46.AutoSize = True
        Me.L46.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L46.ForeColor = System.Drawing.Color.Gray
        Me.L46.Image = CType(resources.GetObject("L46.Image"), System.Drawing.Image)
        Me.L46.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L46.Location = New System.Drawing.Point(546, 94)
        Me.L46.Name = "L46"
        Me.L46.Size = New System.Drawing.Size(0, 16)
        Me.L46.TabIndex = 48
        Me.L46.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L45
        '
        Me.L45.AutoSize = True
        Me.L45.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L45.ForeColor = System.Drawing.Color.Gray
        Me.L45.Image = CType(resources.GetObject("L45.Image"), System.Drawing.Image)
        Me.L45.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L45.Location = New System.Drawing.Point(487, 94)
        Me.L45.Name = "L45"
        Me.L45.Size = New System.Drawing.Size(0, 16)
        Me.L45.TabIndex = 47
        Me.L45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L44
        '
        Me.L44.AutoSize = True
        Me.L44.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L44.ForeColor = System.Drawing.Color.Gray
        Me.L44.Image = CType(resources.GetObject("L44.Image"), System.Drawing.Image)
        Me.L44.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L44.Location = New System.Drawing.Point(444, 96)
        Me.L44.Margin = New System.Windows.Forms.Padding(0, 0, 3, 3)
        Me.L44.Name = "L44"
        Me.L44.Size = New System.Drawing.Size(0, 16)
        Me.L44.TabIndex = 46
        Me.L44.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L43
        '
        Me.L43.AutoSize = True
        Me.L43.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L43.ForeColor = System.Drawing.Color.Gray
        Me.L43.Image = CType(resources.GetObject("L43.Image"), System.Drawing.Image)
        Me.L43.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L43.Location = New System.Drawing.Point(397, 94)
        Me.L43.Margin = New System.Windows.Forms.Padding(1, 3, 2, 3)
        Me.L43.Name = "L43"
        Me.L43.Size = New System.Drawing.Size(0, 16)
        Me.L43.TabIndex = 44
        Me.L43.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L42
        '
        Me.L42.AutoSize = True
        Me.L42.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L42.ForeColor = System.Drawing.Color.Gray
        Me.L42.Image = CType(resources.GetObject("L42.Image"), System.Drawing.Image)
        Me.L42.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L42.Location = New System.Drawing.Point(340, 96)
        Me.L42.Name = "L42"
        Me.L42.Size = New System.Drawing.Size(0, 16)
        Me.L42.TabIndex = 43
        Me.L42.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L41
        '
        Me.L41.AutoSize = True
        Me.L41.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L41.ForeColor = System.Drawing.Color.Gray
        Me.L41.Image = CType(resources.GetObject("L41.Image"), System.Drawing.Image)
        Me.L41.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L41.Location = New System.Drawing.Point(270, 94)
        Me.L41.Name = "L41"
        Me.L41.Size = New System.Drawing.Size(0, 16)
        Me.L41.TabIndex = 42
        Me.L41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L37
        '
        Me.L37.AutoSize = True
        Me.L37.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L37.ForeColor = System.Drawing.Color.Gray
        Me.L37.Image = CType(resources.GetObject("L37.Image"), System.Drawing.Image)
        Me.L37.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L37.Location = New System.Drawing.Point(601, 72)
        Me.L37.Name = "L37"
        Me.L37.Size = New System.Drawing.Size(0, 16)
        Me.L37.TabIndex = 41
        Me.L37.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L36
        '
        Me.L36.AutoSize = True
        Me.L36.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L36.ForeColor = System.Drawing.Color.Gray
        Me.L36.Image = CType(resources.GetObject("L36.Image"), System.Drawing.Image)
        Me.L36.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L36.Location = New System.Drawing.Point(546, 72)
        Me.L36.Name = "L36"
        Me.L36.Size = New System.Drawing.Size(0, 16)
        Me.L36.TabIndex = 40
        Me.L36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L35
        '
        Me.L35.AutoSize = True
        Me.L35.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L35.ForeColor = System.Drawing.Color.Gray
        Me.L35.Image = CType(resources.GetObject("L35.Image"), System.Drawing.Image)
        Me.L35.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L35.Location = New System.Drawing.Point(487, 68)
        Me.L35.Name = "L35"
        Me.L35.Size = New System.Drawing.Size(0, 16)
        Me.L35.TabIndex = 39
        Me.L35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L34
        '
        Me.L34.AutoSize = True
        Me.L34.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L34.ForeColor = System.Drawing.Color.Gray
        Me.L34.Image = CType(resources.GetObject("L34.Image"), System.Drawing.Image)
        Me.L34.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L34.Location = New System.Drawing.Point(444, 68)
        Me.L34.Name = "L34"
        Me.L34.Size = New System.Drawing.Size(0, 16)
        Me.L34.TabIndex = 38
        Me.L34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L33
        '
        Me.L33.AutoSize = True
        Me.L33.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L33.ForeColor = System.Drawing.Color.Gray
        Me.L33.Image = CType(resources.GetObject("L33.Image"), System.Drawing.Image)
        Me.L33.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L33.Location = New System.Drawing.Point(397, 68)
        Me.L33.Name = "L33"
        Me.L33.Size = New System.Drawing.Size(0, 16)
        Me.L33.TabIndex = 37
        Me.L33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L32
        '
        Me.L32.AutoSize = True
        Me.L32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L32.ForeColor = System.Drawing.Color.Gray
        Me.L32.Image = CType(resources.GetObject("L32.Image"), System.Drawing.Image)
        Me.L32.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L32.Location = New System.Drawing.Point(340, 68)
        Me.L32.Name = "L32"
        Me.L32.Size = New System.Drawing.Size(0, 16)
        Me.L32.TabIndex = 36
        Me.L32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L31
        '
        Me.L31.AutoSize = True
        Me.L31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L31.ForeColor = System.Drawing.Color.Gray
        Me.L31.Image = CType(resources.GetObject("L31.Image"), System.Drawing.Image)
        Me.L31.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L31.Location = New System.Drawing.Point(270, 68)
        Me.L31.Name = "L31"
        Me.L31.Size = New System.Drawing.Size(0, 16)
        Me.L31.TabIndex = 35
        Me.L31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L27
        '
        Me.L27.AutoSize = True
        Me.L27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L27.ForeColor = System.Drawing.Color.Gray
        Me.L27.Image = CType(resources.GetObject("L27.Image"), System.Drawing.Image)
        Me.L27.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L27.Location = New System.Drawing.Point(601, 46)
        Me.L27.Name = "L27"
        Me.L27.Size = New System.Drawing.Size(0, 16)
        Me.L27.TabIndex = 34
        Me.L27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L26
        '
        Me.L26.AutoSize = True
        Me.L26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L26.ForeColor = System.Drawing.Color.Gray
        Me.L26.Image = CType(resources.GetObject("L26.Image"), System.Drawing.Image)
        Me.L26.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L26.Location = New System.Drawing.Point(546, 46)
        Me.L26.Name = "L26"
        Me.L26.Size = New System.Drawing.Size(0, 16)
        Me.L26.TabIndex = 33
        Me.L26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L25
        '
        Me.L25.AutoSize = True
        Me.L25.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L25.ForeColor = System.Drawing.Color.Gray
        Me.L25.Image = CType(resources.GetObject("L25.Image"), System.Drawing.Image)
        Me.L25.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L25.Location = New System.Drawing.Point(487, 46)
        Me.L25.Name = "L25"
        Me.L25.Size = New System.Drawing.Size(0, 16)
        Me.L25.TabIndex = 32
        Me.L25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L24
        '
        Me.L24.AutoSize = True
        Me.L24.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L24.ForeColor = System.Drawing.Color.Gray
        Me.L24.Image = CType(resources.GetObject("L24.Image"), System.Drawing.Image)
        Me.L24.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L24.Location = New System.Drawing.Point(444, 46)
        Me.L24.Name = "L24"
        Me.L24.Size = New System.Drawing.Size(0, 16)
        Me.L24.TabIndex = 31
        Me.L24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L23
        '
        Me.L23.AutoSize = True
        Me.L23.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L23.ForeColor = System.Drawing.Color.Gray
        Me.L23.Image = CType(resources.GetObject("L23.Image"), System.Drawing.Image)
        Me.L23.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L23.Location = New System.Drawing.Point(397, 45)
        Me.L23.Name = "L23"
        Me.L23.Size = New System.Drawing.Size(0, 16)
        Me.L23.TabIndex = 30
        Me.L23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L22
        '
        Me.L22.AutoSize = True
        Me.L22.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L22.ForeColor = System.Drawing.Color.Gray
        Me.L22.Image = CType(resources.GetObject("L22.Image"), System.Drawing.Image)
        Me.L22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L22.Location = New System.Drawing.Point(340, 45)
        Me.L22.Name = "L22"
        Me.L22.Size = New System.Drawing.Size(0, 16)
        Me.L22.TabIndex = 29
        Me.L22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L21
        '
        Me.L21.AutoSize = True
        Me.L21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L21.ForeColor = System.Drawing.Color.Gray
        Me.L21.Image = CType(resources.GetObject("L21.Image"), System.Drawing.Image)
        Me.L21.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L21.Location = New System.Drawing.Point(270, 44)
        Me.L21.Name = "L21"
        Me.L21.Size = New System.Drawing.Size(0, 16)
        Me.L21.TabIndex = 28
        Me.L21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'L16
        '
        Me.L16.AutoSize = True
        Me.L16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L16.ForeColor = System.Drawing.Color.Gray
        Me.L16.Image = CType(resources.GetObject("L16.Image"), System.Drawing.Image)
        Me.L16.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L16.Location = New System.Drawing.Point(546, 20)
        Me.L16.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.L16.Name = "L16"
        Me.L16.Size = New System.Drawing.Size(0, 16)
        Me.L16.TabIndex = 26
        '
        'L15
        '
        Me.L15.AutoSize = True
        Me.L15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L15.ForeColor = System.Drawing.Color.Gray
        Me.L15.Image = CType(resources.GetObject("L15.Image"), System.Drawing.Image)
        Me.L15.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L15.Location = New System.Drawing.Point(487, 20)
        Me.L15.Name = "L15"
        Me.L15.Size = New System.Drawing.Size(0, 16)
        Me.L15.TabIndex = 25
        '
        'L14
        '
        Me.L14.AutoSize = True
        Me.L14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L14.ForeColor = System.Drawing.Color.Gray
        Me.L14.Image = CType(resources.GetObject("L14.Image"), System.Drawing.Image)
        Me.L14.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L14.Location = New System.Drawing.Point(444, 20)
        Me.L14.Name = "L14"
        Me.L14.Size = New System.Drawing.Size(0, 16)
        Me.L14.TabIndex = 24
        '
        'L13
        '
        Me.L13.AutoSize = True
        Me.L13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L13.ForeColor = System.Drawing.Color.Gray
        Me.L13.Image = CType(resources.GetObject("L13.Image"), System.Drawing.Image)
        Me.L13.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L13.Location = New System.Drawing.Point(402, 16)
        Me.L13.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.L13.Name = "L13"
        Me.L13.Size = New System.Drawing.Size(0, 16)
        Me.L13.TabIndex = 23
        '
        'L12
        '
        Me.L12.AutoSize = True
        Me.L12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L12.ForeColor = System.Drawing.Color.Gray
        Me.L12.Image = CType(resources.GetObject("L12.Image"), System.Drawing.Image)
        Me.L12.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L12.Location = New System.Drawing.Point(340, 15)
        Me.L12.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.L12.Name = "L12"
        Me.L12.Size = New System.Drawing.Size(0, 16)
        Me.L12.TabIndex = 22
        '
        'L11
        '
        Me.L11.AutoSize = True
        Me.L11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.L11.ForeColor = System.Drawing.Color.Gray
        Me.L11.Image = CType(resources.GetObject("L11.Image"), System.Drawing.Image)
        Me.L11.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.L11.Location = New System.Drawing.Point(273, 16)
        Me.L11.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.L11.Name = "L11"
        Me.L11.Size = New System.Drawing.Size(0, 16)
        Me.L11.TabIndex = 21
        '
        'Button4
        '
        Me.Button4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Button4.Font = New System.Drawing.Font("BankGothic Lt BT", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Location = New System.Drawing.Point(127, 249)
        Me.Button4.Margin = New System.Windows.Forms.Padding(1, 2, 3, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(579, 45)
        Me.Button4.TabIndex = 58
        Me.Button4.Tag = "calibcompleted"
        Me.Button4.Text = "Termina Procedura"
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button3
        '
        Me.Button3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Button3.BackColor = System.Drawing.Color.Red
        Me.Button3.Font = New System.Drawing.Font("BankGothic Lt BT", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Location = New System.Drawing.Point(127, 250)
        Me.Button3.Margin = New System.Windows.Forms.Padding(1, 2, 3, 3)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(581, 45)
        Me.Button3.TabIndex = 56
        Me.Button3.Tag = "calibaccept"
        Me.Button3.Text = "Accetta Calibratura"
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'LPGopt
        '
        Me.LPGopt.AutoSize = True
        Me.LPGopt.Checked = True
        Me.LPGopt.Font = New System.Drawing.Font("BankGothic Lt BT", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPGopt.Location = New System.Drawing.Point(131, 247)
        Me.LPGopt.Name = "LPGopt"
        Me.LPGopt.Size = New System.Drawing.Size(64, 21)
        Me.LPGopt.TabIndex = 60
        Me.LPGopt.TabStop = True
        Me.LPGopt.Text = "LPG"
        Me.LPGopt.UseVisualStyleBackColor = True
        '
        'CNGopt
        '
        Me.CNGopt.AutoSize = True
        Me.CNGopt.Font = New System.Drawing.Font("BankGothic Lt BT", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CNGopt.Location = New System.Drawing.Point(131, 270)
        Me.CNGopt.Name = "CNGopt"
        Me.CNGopt.Size = New System.Drawing.Size(240, 21)
        Me.CNGopt.TabIndex = 61
        Me.CNGopt.Text = "CNG-NGV-Natural Gas"
        Me.CNGopt.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Label4)
        Me.GroupBox6.Controls.Add(Me.m2)
        Me.GroupBox6.Controls.Add(Me.m1)
        Me.GroupBox6.Controls.Add(Me.PictureBox1)
        Me.GroupBox6.Location = New System.Drawing.Point(413, 442)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(3, 3, 0, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(425, 215)
        Me.GroupBox6.TabIndex = 40
        Me.GroupBox6.TabStop = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Black
        Me.Label4.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Red
        Me.Label4.Location = New System.Drawing.Point(263, 132)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(91, 29)
        Me.Label4.TabIndex = 51
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Label4.Visible = False
        '
        'm2
        '
        Me.m2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.m2.BackColor = System.Drawing.Color.Black
        Me.m2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.m2.BorderColor = System.Drawing.Color.Lime
        Me.m2.BorderStyle = CType(8, KineticaRT.Controls.BorderStyles)
        Me.m2.BorderWidth = 9.0R
        Me.m2.BottomText = "Int. Gas"
        Me.m2.CornerRadius = 10
        Me.m2.Enabled = True
        Me.m2.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m2.ForeColor = System.Drawing.Color.White
        Me.m2.Location = New System.Drawing.Point(211, 6)
        Me.m2.Margin = New System.Windows.Forms.Padding(3, 3, 1, 1)
        Me.m2.Name = "m2"
        DialNeedle2.Color = System.Drawing.Color.Red
        DialNeedle2.Destination = "1"
        DialNeedle2.FillColor = System.Drawing.Color.Red
        DialNeedle2.FillEnabled = True
        DialNeedle2.FillFinish = 0.95R
        DialNeedle2.FillStart = 0.8R
        DialNeedle2.FillStyle = KineticaRT.Controls.FillStyles.SweepIn
        DialNeedle2.Length = 0.9R
        DialNeedle2.Maximum = 50.0R
        DialNeedle2.Minimum = -50.0R
        DialNeedle2.UpdateOnDrag = False
        DialNeedle2.Width = 0.098R
        Me.m2.Needle = DialNeedle2
        Me.m2.Scale.AutoAdjust = False
        Me.m2.Scale.Color = System.Drawing.Color.White
        Me.m2.Scale.LineWidth = 2.0R
        Me.m2.Scale.MajorMarksRepeat = 1.0R
        Me.m2.Scale.MajorMarksStart = -50.0R
        Me.m2.Scale.MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Inside
        Me.m2.Scale.Maximum = 5.0R
        Me.m2.Scale.Minimum = -5.0R
        Me.m2.Scale.MinorMarksDivisions = 1
        Me.m2.Scale.Position = 0.97R
        Me.m2.Scale.SweepAngle = 260.0R
        Me.m2.Scale.ZeroAngle = 230.0R
        Me.m2.Shape = KineticaRT.Controls.Shapes.Round
        Me.m2.Size = New System.Drawing.Size(193, 178)
        Me.m2.TabIndex = 22
        Me.m2.TextPosition = 0.25R
        Me.m2.UseSourceFormat = False
        Me.m2.Visible = False
        '
        'm1
        '
        Me.m1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.m1.BackColor = System.Drawing.Color.Black
        Me.m1.BorderColor = System.Drawing.Color.Red
        Me.m1.BorderStyle = CType(8, KineticaRT.Controls.BorderStyles)
        Me.m1.BorderWidth = 9.0R
        Me.m1.BottomText = "Deriva"
        Me.m1.Enabled = True
        Me.m1.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.m1.ForeColor = System.Drawing.Color.White
        Me.m1.Location = New System.Drawing.Point(9, 6)
        Me.m1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.m1.Name = "m1"
        DialNeedle3.Color = System.Drawing.Color.Red
        DialNeedle3.Destination = "1"
        DialNeedle3.FillColor = System.Drawing.Color.Red
        DialNeedle3.FillEnabled = True
        DialNeedle3.FillFinish = 0.95R
        DialNeedle3.FillStart = 0.8R
        DialNeedle3.FillStyle = KineticaRT.Controls.FillStyles.SweepIn
        DialNeedle3.Length = 0.9R
        DialNeedle3.Maximum = 50.0R
        DialNeedle3.Minimum = -50.0R
        DialNeedle3.UpdateOnDrag = False
        DialNeedle3.Width = 0.098R
        Me.m1.Needle = DialNeedle3
        Me.m1.Scale.AutoAdjust = False
        Me.m1.Scale.Color = System.Drawing.Color.White
        Me.m1.Scale.LineWidth = 2.0R
        Me.m1.Scale.MajorMarksRepeat = 1.0R
        Me.m1.Scale.MajorMarksStart = -50.0R
        Me.m1.Scale.MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Inside
        Me.m1.Scale.Maximum = 5.0R
        Me.m1.Scale.Minimum = -5.0R
        Me.m1.Scale.MinorMarksDivisions = 1
        Me.m1.Scale.Position = 0.97R
        Me.m1.Scale.SweepAngle = 260.0R
        Me.m1.Scale.ZeroAngle = 230.0R
        Me.m1.Shape = KineticaRT.Controls.Shapes.Round
        Me.m1.Size = New System.Drawing.Size(193, 178)
        Me.m1.TabIndex = 50
        Me.m1.TextPosition = 0.25R
        Me.m1.UseSourceFormat = False
        Me.m1.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.PictureBox1.Image = My.Resources.Resources.calibratura
        Me.PictureBox1.Location = New System.Drawing.Point(4, 29)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(416, 180)
        Me.PictureBox1.TabIndex = 39
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.WaitOnLoad = True
        '
        'Timer2
        '
        Me.Timer2.Interval = 3000
        '
        'monitortempi
        '
        Me.monitortempi.AllowEdit = False
        Me.monitortempi.AngleX = 0
        Me.monitortempi.AngleY = 0
        Me.monitortempi.AutoScroll = True
        Me.monitortempi.AxesStyle = SysaVo.ChartFX.AxesStyle.None
        Me.monitortempi.AxisX.Gridlines = True
        Me.monitortempi.AxisX.Max = 300.0R
        Me.monitortempi.AxisX.Min = 0.0R
        Me.monitortempi.AxisX.MinorGridlines = True
        Me.monitortempi.AxisX.Position = SysaVo.ChartFX.AxisPosition.Bottom
        Me.monitortempi.AxisX.Step = 1.0R
        Me.monitortempi.AxisX.Visible = False
        Me.monitortempi.AxisY.Gridlines = True
        Me.monitortempi.AxisY.LabelsFormat.Decimals = 0
        Me.monitortempi.AxisY.Max = 300.0R
        Me.monitortempi.AxisY.Min = 0.0R
        Me.monitortempi.AxisY.MinorGridlines = True
        Me.monitortempi.AxisY.MinorTickMark = SysaVo.ChartFX.TickMark.None
        Me.monitortempi.AxisY.Position = SysaVo.ChartFX.AxisPosition.Bottom
        Me.monitortempi.AxisY.ScaleUnit = 10.0R
        Me.monitortempi.AxisY.TextColor = System.Drawing.Color.Black
        Me.monitortempi.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.monitortempi.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.monitortempi.Border = False
        Me.monitortempi.BorderColor = System.Drawing.Color.Red
        Me.monitortempi.BorderEffect = SysaVo.ChartFX.BorderEffect.Emboss
        ImageBorder1.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ImageBorder1.Type = SysaVo.ChartFX.Borders.ImageBorderType.Rectangular
        Me.monitortempi.BorderObject = ImageBorder1
        Me.monitortempi.BottomGap = 2
        Me.monitortempi.ContextMenus = False
        Me.monitortempi.DataEditorObj.BackColor = System.Drawing.Color.White
        Me.monitortempi.DataEditorObj.BackColorData = System.Drawing.Color.White
        Me.monitortempi.DataEditorObj.BackColorDataAlternate = System.Drawing.Color.White
        Me.monitortempi.DataEditorObj.BackColorHeader = System.Drawing.Color.White
        Me.monitortempi.DataEditorObj.HorizontalGridColor = System.Drawing.Color.White
        Me.monitortempi.Gallery = SysaVo.ChartFX.Gallery.Gantt
        Me.monitortempi.InsideColor = System.Drawing.Color.White
        Me.monitortempi.LeftGap = 2
        Me.monitortempi.LegendBoxObj.Alignment = SysaVo.ChartFX.ToolAlignment.Near
        Me.monitortempi.LegendBoxObj.BackColor = System.Drawing.Color.White
        Me.monitortempi.LegendBoxObj.Docked = CType(256, SysaVo.ChartFX.Docked)
        Me.monitortempi.LegendBoxObj.TextColor = System.Drawing.Color.White
        Me.monitortempi.Location = New System.Drawing.Point(3, 356)
        Me.monitortempi.Margin = New System.Windows.Forms.Padding(0)
        Me.monitortempi.MarkerShape = SysaVo.ChartFX.MarkerShape.None
        Me.monitortempi.Name = "monitortempi"
        Me.monitortempi.NValues = 1
        Me.monitortempi.PersonalizedName = ""
        Me.monitortempi.PointLabelAlign = SysaVo.ChartFX.LabelAlign.CenterBaseLine
        Me.monitortempi.RightGap = 2
        SeriesAttributes1.Color = System.Drawing.Color.Red
        SeriesAttributes1.LineWidth = CType(2, Short)
        SeriesAttributes1.Visible = False
        SeriesAttributes2.Color = System.Drawing.Color.Lime
        SeriesAttributes2.LineWidth = CType(2, Short)
        SeriesAttributes2.Visible = False
        Me.monitortempi.Series.AddRange(New SysaVo.ChartFX.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2})
        Me.monitortempi.SerLegBoxObj.AutoSize = False
        Me.monitortempi.SerLegBoxObj.Docked = CType(256, SysaVo.ChartFX.Docked)
        Me.monitortempi.SerLegBoxObj.Height = 0
        Me.monitortempi.SerLegBoxObj.TextColor = System.Drawing.Color.White
        Me.monitortempi.SerLegBoxObj.Width = 0
        Me.monitortempi.ShowTips = False
        Me.monitortempi.Size = New System.Drawing.Size(833, 88)
        Me.monitortempi.TabIndex = 64
        Me.monitortempi.Tag = "injmonitor"
        Me.monitortempi.TopGap = 2
        Me.monitortempi.View3DLight = SysaVo.ChartFX.Shadow.Soft
        Me.monitortempi.Volume = CType(100, Short)
        Me.monitortempi.WallWidth = 1
        '
        'I6PCS_Acquisizione
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(6, 12)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(841, 662)
        Me.Controls.Add(Me.monitortempi)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.groupbox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Font = New System.Drawing.Font("BankGothic Lt BT", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Location = New System.Drawing.Point(13, 12)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "I6PCS_Acquisizione"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Calibratura"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.Magenta
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.groupbox5.ResumeLayout(False)
        Me.groupbox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.fp3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fp2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

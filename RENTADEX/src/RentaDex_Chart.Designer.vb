Partial Class RentaDex_Chart
    Inherits System.Windows.Forms.Form

    'NOTA: La procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim SeriesAttributes1 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes2 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes3 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes
        Me.load_frame = New System.Windows.Forms.GroupBox
        Me.LogoBox = New System.Windows.Forms.PictureBox
        Me.Mappa = New System.Windows.Forms.DataGridView
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dg = New System.Windows.Forms.DataGridView
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Chart1 = New SysaVo.ChartFX.Chart
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Button2 = New System.Windows.Forms.Button
        Me.Button1 = New System.Windows.Forms.Button
        Me.OpenFileButton = New System.Windows.Forms.Button
        Me.SaveFileButton = New System.Windows.Forms.Button
        Me.Button6 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.RadioButton1 = New System.Windows.Forms.RadioButton
        Me.RadioButton2 = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.Button9 = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.TrackBar1 = New System.Windows.Forms.TrackBar
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.TrackBar2 = New System.Windows.Forms.TrackBar
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Button5 = New System.Windows.Forms.Button
        Me.Button7 = New System.Windows.Forms.Button
        Me.GroupBox22 = New System.Windows.Forms.GroupBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.pet_start = New System.Windows.Forms.TextBox
        Me.pet_stop = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.gas_start = New System.Windows.Forms.TextBox
        Me.gas_stop = New System.Windows.Forms.TextBox
        Me.makeline_button = New System.Windows.Forms.Button
        Me.Button3 = New System.Windows.Forms.Button
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.Button10 = New System.Windows.Forms.Button
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label14 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timerchart = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.load_frame.SuspendLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Mappa, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox22.SuspendLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'load_frame
        '
        Me.load_frame.BackColor = System.Drawing.Color.LightSlateGray
        Me.load_frame.Controls.Add(Me.LogoBox)
        Me.load_frame.Location = New System.Drawing.Point(0, -2)
        Me.load_frame.Name = "load_frame"
        Me.load_frame.Size = New System.Drawing.Size(1000, 664)
        Me.load_frame.TabIndex = 0
        Me.load_frame.TabStop = False
        '
        'LogoBox
        '
        Me.LogoBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.LogoBox.Location = New System.Drawing.Point(400, 288)
        Me.LogoBox.Name = "LogoBox"
        Me.LogoBox.Size = New System.Drawing.Size(203, 88)
        Me.LogoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.LogoBox.TabIndex = 0
        Me.LogoBox.TabStop = False
        '
        'Mappa
        '
        Me.Mappa.AllowUserToAddRows = False
        Me.Mappa.AllowUserToDeleteRows = False
        Me.Mappa.AllowUserToResizeColumns = False
        Me.Mappa.AllowUserToResizeRows = False
        Me.Mappa.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.Mappa.ColumnHeadersHeight = 20
        Me.Mappa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Mappa.GridColor = System.Drawing.Color.Gainsboro
        Me.Mappa.Location = New System.Drawing.Point(8, 8)
        Me.Mappa.Name = "Mappa"
        Me.Mappa.RowHeadersWidth = 65
        Me.Mappa.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.Mappa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Mappa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Mappa.ShowCellToolTips = False
        Me.Mappa.Size = New System.Drawing.Size(382, 470)
        Me.Mappa.TabIndex = 1
        Me.Mappa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column10, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9})
        Me.Mappa.RowTemplate.Height = 18
        '
        'dg
        '
        Me.dg.AllowUserToAddRows = False
        Me.dg.AllowUserToDeleteRows = False
        Me.dg.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.dg.Location = New System.Drawing.Point(8, 8)
        Me.dg.Name = "dg"
        Me.dg.Size = New System.Drawing.Size(984, 200)
        Me.dg.TabIndex = 2
        Me.dg.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.DataGridView1)
        Me.GroupBox7.Location = New System.Drawing.Point(8, 212)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(382, 266)
        Me.GroupBox7.TabIndex = 3
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Mappa benzina"
        Me.GroupBox7.Visible = False
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.DataGridView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DataGridView1.Location = New System.Drawing.Point(3, 16)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(376, 247)
        Me.DataGridView1.TabIndex = 0
        '
        'Chart1
        '
        Me.Chart1.AxisX.Max = 25
        Me.Chart1.AxisX.Min = 0
        Me.Chart1.AxisX.Title.Text = "Benzina"
        Me.Chart1.AxisY.Max = 35
        Me.Chart1.AxisY.Min = 0
        Me.Chart1.AxisY.Title.Text = "Gas"
        Me.Chart1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chart1.Gallery = SysaVo.ChartFX.Gallery.Lines
        Me.Chart1.InsideColor = System.Drawing.Color.WhiteSmoke
        Me.Chart1.LineWidth = 3
        Me.Chart1.Location = New System.Drawing.Point(398, 8)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.Size = New System.Drawing.Size(594, 470)
        Me.Chart1.TabIndex = 4
        SeriesAttributes1.Color = System.Drawing.Color.Blue
        SeriesAttributes1.Visible = False
        SeriesAttributes2.Color = System.Drawing.Color.Red
        SeriesAttributes2.Visible = False
        SeriesAttributes3.Color = System.Drawing.Color.LightSkyBlue
        SeriesAttributes3.Visible = False
        Me.Chart1.Series.AddRange(New SysaVo.ChartFX.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2, SeriesAttributes3})
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.OpenFileButton)
        Me.GroupBox2.Controls.Add(Me.SaveFileButton)
        Me.GroupBox2.Controls.Add(Me.Button6)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 484)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(150, 168)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Tag = "ecufile"
        Me.GroupBox2.Text = "ECU / File"
        '
        'Button2
        '
        Me.Button2.Image = My.Resources.grafica_bottoni.Readecu
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.Location = New System.Drawing.Point(8, 18)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(134, 32)
        Me.Button2.TabIndex = 0
        Me.Button2.Tag = "readmap"
        Me.Button2.Text = "Leggi"
        Me.Button2.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button2.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button2, "Leggi la mappa base dalla ECU")
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.grafica_bottoni.Writeecu
        Me.Button1.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button1.Location = New System.Drawing.Point(8, 54)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(134, 32)
        Me.Button1.TabIndex = 1
        Me.Button1.Tag = "writemap"
        Me.Button1.Text = "Scrivi"
        Me.Button1.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button1.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button1, "Scrivi la mappa base nella ECU")
        '
        'OpenFileButton
        '
        Me.OpenFileButton.Image = My.Resources.grafica_bottoni.Fileopen
        Me.OpenFileButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.OpenFileButton.Location = New System.Drawing.Point(8, 90)
        Me.OpenFileButton.Name = "OpenFileButton"
        Me.OpenFileButton.Size = New System.Drawing.Size(65, 32)
        Me.OpenFileButton.TabIndex = 2
        Me.OpenFileButton.Tag = "openmap"
        Me.OpenFileButton.Text = "Apri"
        Me.OpenFileButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.OpenFileButton.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.OpenFileButton, "Apri un file di mappa base (*.dbm)")
        '
        'SaveFileButton
        '
        Me.SaveFileButton.Image = My.Resources.grafica_bottoni.filesave
        Me.SaveFileButton.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SaveFileButton.Location = New System.Drawing.Point(77, 90)
        Me.SaveFileButton.Name = "SaveFileButton"
        Me.SaveFileButton.Size = New System.Drawing.Size(65, 32)
        Me.SaveFileButton.TabIndex = 3
        Me.SaveFileButton.Tag = "savemap"
        Me.SaveFileButton.Text = "Salva"
        Me.SaveFileButton.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.SaveFileButton.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.SaveFileButton, "Salva la mappa base su file (*.dbm)")
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(8, 126)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(134, 32)
        Me.Button6.TabIndex = 4
        Me.Button6.Tag = "writemaponly"
        Me.Button6.Text = "Scrivi solo mappa"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.RadioButton1)
        Me.GroupBox1.Controls.Add(Me.RadioButton2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.TextBox6)
        Me.GroupBox1.Controls.Add(Me.Button9)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Location = New System.Drawing.Point(164, 484)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(196, 168)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Tag = "mapmode"
        Me.GroupBox1.Text = "Visualizzazione"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Location = New System.Drawing.Point(10, 20)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(68, 17)
        Me.RadioButton1.TabIndex = 0
        Me.RadioButton1.Tag = "Absolute"
        Me.RadioButton1.Text = "Assoluto"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Location = New System.Drawing.Point(100, 20)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(66, 17)
        Me.RadioButton2.TabIndex = 1
        Me.RadioButton2.Tag = "Relative"
        Me.RadioButton2.Text = "Relativo"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Tag = "mapfunction"
        Me.Label1.Text = "Funzione (valore, +/-, %)"
        '
        'TextBox6
        '
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(10, 70)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(176, 22)
        Me.TextBox6.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.TextBox6, "Valore assoluto, variazione (+/-) o percentuale (%) da applicare alle celle selezionate o a tutta la mappa")
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(10, 98)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(85, 28)
        Me.Button9.TabIndex = 4
        Me.Button9.Tag = "apply"
        Me.Button9.Text = "Applica"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(101, 98)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(85, 28)
        Me.Button4.TabIndex = 5
        Me.Button4.Tag = "fillmap"
        Me.Button4.Text = "Riempi"
        Me.Button4.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button4, "Riempi la mappa con il fattore indicato")
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.TextBox7)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.TextBox5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.TextBox11)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.TrackBar1)
        Me.GroupBox3.Controls.Add(Me.TextBox12)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.TrackBar2)
        Me.GroupBox3.Controls.Add(Me.TextBox13)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.TextBox4)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.Button7)
        Me.GroupBox3.Location = New System.Drawing.Point(366, 484)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(354, 168)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "mapparam"
        Me.GroupBox3.Text = "Parametri mappa"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 22)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Tinj minimo (ms)"
        '
        'TextBox7
        '
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(118, 18)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(50, 22)
        Me.TextBox7.TabIndex = 1
        Me.TextBox7.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 13)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Risp. apertura (ms)"
        '
        'TextBox5
        '
        Me.TextBox5.Enabled = False
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(118, 44)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(50, 22)
        Me.TextBox5.TabIndex = 3
        Me.TextBox5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(8, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "Soglia XP (ms)"
        '
        'TextBox11
        '
        Me.TextBox11.Enabled = False
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(118, 70)
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.Size = New System.Drawing.Size(50, 22)
        Me.TextBox11.TabIndex = 5
        Me.TextBox11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(180, 16)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(40, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Offset"
        '
        'TrackBar1
        '
        Me.TrackBar1.LargeChange = 5
        Me.TrackBar1.Location = New System.Drawing.Point(176, 30)
        Me.TrackBar1.Maximum = 50
        Me.TrackBar1.Minimum = -50
        Me.TrackBar1.Name = "TrackBar1"
        Me.TrackBar1.Size = New System.Drawing.Size(120, 45)
        Me.TrackBar1.TabIndex = 7
        Me.TrackBar1.TickFrequency = 10
        '
        'TextBox12
        '
        Me.TextBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox12.Location = New System.Drawing.Point(298, 34)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(48, 22)
        Me.TextBox12.TabIndex = 8
        Me.TextBox12.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(180, 76)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(60, 13)
        Me.Label6.TabIndex = 9
        Me.Label6.Text = "Pendenza (%)"
        '
        'TrackBar2
        '
        Me.TrackBar2.LargeChange = 5
        Me.TrackBar2.Location = New System.Drawing.Point(176, 90)
        Me.TrackBar2.Maximum = 50
        Me.TrackBar2.Minimum = -50
        Me.TrackBar2.Name = "TrackBar2"
        Me.TrackBar2.Size = New System.Drawing.Size(120, 45)
        Me.TrackBar2.TabIndex = 10
        Me.TrackBar2.TickFrequency = 10
        '
        'TextBox13
        '
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.Location = New System.Drawing.Point(298, 94)
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(48, 22)
        Me.TextBox13.TabIndex = 11
        Me.TextBox13.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(8, 108)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 13)
        Me.Label7.TabIndex = 12
        Me.Label7.Text = "Linea da (ms)"
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(8, 126)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(50, 22)
        Me.TextBox4.TabIndex = 13
        Me.TextBox4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.FillUpHS
        Me.Button5.Location = New System.Drawing.Point(62, 124)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(52, 26)
        Me.Button5.TabIndex = 14
        Me.Button5.Text = "+"
        Me.Button5.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button5.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button5, "Alza la fine della linea fino a 25 ms")
        '
        'Button7
        '
        Me.Button7.Image = My.Resources.Resources.FillDownHS
        Me.Button7.Location = New System.Drawing.Point(118, 124)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(52, 26)
        Me.Button7.TabIndex = 15
        Me.Button7.Text = "-"
        Me.Button7.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button7.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button7, "Abbassa la fine della linea fino a 25 ms")
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.Label8)
        Me.GroupBox22.Controls.Add(Me.pet_start)
        Me.GroupBox22.Controls.Add(Me.pet_stop)
        Me.GroupBox22.Controls.Add(Me.Label9)
        Me.GroupBox22.Controls.Add(Me.gas_start)
        Me.GroupBox22.Controls.Add(Me.gas_stop)
        Me.GroupBox22.Controls.Add(Me.makeline_button)
        Me.GroupBox22.Location = New System.Drawing.Point(366, 484)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(354, 168)
        Me.GroupBox22.TabIndex = 8
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Tag = "selection"
        Me.GroupBox22.Text = "Selezione"
        Me.GroupBox22.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(8, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Benzina da / a (ms)"
        '
        'pet_start
        '
        Me.pet_start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pet_start.Location = New System.Drawing.Point(130, 26)
        Me.pet_start.Name = "pet_start"
        Me.pet_start.Size = New System.Drawing.Size(56, 22)
        Me.pet_start.TabIndex = 1
        Me.pet_start.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pet_stop
        '
        Me.pet_stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pet_stop.Location = New System.Drawing.Point(192, 26)
        Me.pet_stop.Name = "pet_stop"
        Me.pet_stop.Size = New System.Drawing.Size(56, 22)
        Me.pet_stop.TabIndex = 2
        Me.pet_stop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(8, 62)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(80, 13)
        Me.Label9.TabIndex = 3
        Me.Label9.Text = "Gas da / a (ms)"
        '
        'gas_start
        '
        Me.gas_start.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gas_start.Location = New System.Drawing.Point(130, 58)
        Me.gas_start.Name = "gas_start"
        Me.gas_start.Size = New System.Drawing.Size(56, 22)
        Me.gas_start.TabIndex = 4
        Me.gas_start.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'gas_stop
        '
        Me.gas_stop.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gas_stop.Location = New System.Drawing.Point(192, 58)
        Me.gas_stop.Name = "gas_stop"
        Me.gas_stop.Size = New System.Drawing.Size(56, 22)
        Me.gas_stop.TabIndex = 5
        Me.gas_stop.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'makeline_button
        '
        Me.makeline_button.Image = My.Resources.grafica_bottoni.iddrawline_new
        Me.makeline_button.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.makeline_button.Location = New System.Drawing.Point(130, 96)
        Me.makeline_button.Name = "makeline_button"
        Me.makeline_button.Size = New System.Drawing.Size(118, 32)
        Me.makeline_button.TabIndex = 6
        Me.makeline_button.Tag = "makeline"
        Me.makeline_button.Text = "Traccia linea"
        Me.makeline_button.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.makeline_button.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(726, 492)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(120, 32)
        Me.Button3.TabIndex = 9
        Me.Button3.Tag = "realtime"
        Me.Button3.Text = "Tempo reale"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = My.Resources.Resources.quadrato_grande_rosso
        Me.PictureBox3.Location = New System.Drawing.Point(850, 492)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox3.TabIndex = 10
        Me.PictureBox3.TabStop = False
        '
        'Button10
        '
        Me.Button10.Image = My.Resources.Resources.led_medio_rosso
        Me.Button10.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button10.Location = New System.Drawing.Point(888, 492)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(104, 32)
        Me.Button10.TabIndex = 11
        Me.Button10.Tag = "switchfeed"
        Me.Button10.Text = "Commuta"
        Me.Button10.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button10.UseVisualStyleBackColor = True
        Me.ToolTip1.SetToolTip(Me.Button10, "Commuta benzina / gas")
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Controls.Add(Me.TextBox2)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.TextBox1)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.TextBox3)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Controls.Add(Me.TextBox8)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.TextBox9)
        Me.GroupBox4.Controls.Add(Me.Label19)
        Me.GroupBox4.Controls.Add(Me.TextBox14)
        Me.GroupBox4.Enabled = False
        Me.GroupBox4.Location = New System.Drawing.Point(726, 528)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(266, 124)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Tag = "livevalues"
        Me.GroupBox4.Text = "Valori correnti"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(31, 13)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "RPM"
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(70, 18)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.ReadOnly = True
        Me.TextBox2.Size = New System.Drawing.Size(58, 20)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 48)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(31, 13)
        Me.Label11.TabIndex = 2
        Me.Label11.Text = "MAP (bar)"
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(70, 44)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(58, 20)
        Me.TextBox1.TabIndex = 3
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 74)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 4
        Me.Label12.Text = "P gas (bar)"
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(70, 70)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.ReadOnly = True
        Me.TextBox3.Size = New System.Drawing.Size(58, 20)
        Me.TextBox3.TabIndex = 5
        Me.TextBox3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(136, 22)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 6
        Me.Label13.Text = "Benz. (ms)"
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(200, 18)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.ReadOnly = False
        Me.TextBox8.Size = New System.Drawing.Size(58, 20)
        Me.TextBox8.TabIndex = 7
        Me.TextBox8.Text = "0"
        Me.TextBox8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(136, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(31, 13)
        Me.Label14.TabIndex = 8
        Me.Label14.Text = "Gas (ms)"
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(200, 44)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(58, 20)
        Me.TextBox9.TabIndex = 9
        Me.TextBox9.Text = "0"
        Me.TextBox9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(136, 74)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(31, 13)
        Me.Label19.TabIndex = 10
        Me.Label19.Text = "Lambda (V)"
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.White
        Me.TextBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox14.Location = New System.Drawing.Point(200, 70)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(58, 20)
        Me.TextBox14.TabIndex = 11
        Me.TextBox14.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Timer1
        '
        Me.Timer1.Interval = 300
        '
        'Timerchart
        '
        Me.Timerchart.Interval = 100
        '
        'OpenFile
        '
        Me.OpenFile.Filter = "Gas Base Map Files (*.dbm)|*.dbm"
        '
        'SaveFile
        '
        Me.SaveFile.Filter = "Gas Base Map Files (*.dbm)|*.dbm"
        '
        'Column10
        '
        Me.Column10.HeaderText = "0"
        Me.Column10.MaxInputLength = 4
        Me.Column10.Name = "Column10"
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 29
        '
        'Column1
        '
        Me.Column1.HeaderText = "1"
        Me.Column1.MaxInputLength = 4
        Me.Column1.Name = "Column1"
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column1.Width = 29
        '
        'Column2
        '
        Me.Column2.HeaderText = "2"
        Me.Column2.MaxInputLength = 4
        Me.Column2.Name = "Column2"
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column2.Width = 29
        '
        'Column3
        '
        Me.Column3.HeaderText = "3"
        Me.Column3.MaxInputLength = 4
        Me.Column3.Name = "Column3"
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column3.Width = 29
        '
        'Column4
        '
        Me.Column4.HeaderText = "4"
        Me.Column4.MaxInputLength = 4
        Me.Column4.Name = "Column4"
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column4.Width = 29
        '
        'Column5
        '
        Me.Column5.HeaderText = "5"
        Me.Column5.MaxInputLength = 4
        Me.Column5.Name = "Column5"
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column5.Width = 29
        '
        'Column6
        '
        Me.Column6.HeaderText = "6"
        Me.Column6.MaxInputLength = 4
        Me.Column6.Name = "Column6"
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column6.Width = 29
        '
        'Column7
        '
        Me.Column7.HeaderText = "7"
        Me.Column7.MaxInputLength = 4
        Me.Column7.Name = "Column7"
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column7.Width = 29
        '
        'Column8
        '
        Me.Column8.HeaderText = "8"
        Me.Column8.MaxInputLength = 4
        Me.Column8.Name = "Column8"
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column8.Width = 29
        '
        'Column9
        '
        Me.Column9.HeaderText = "9"
        Me.Column9.MaxInputLength = 4
        Me.Column9.Name = "Column9"
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column9.Width = 29
        '
        'RentaDex_Chart
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(1000, 660)
        Me.Controls.Add(Me.load_frame)
        Me.Controls.Add(Me.Mappa)
        Me.Controls.Add(Me.dg)
        Me.Controls.Add(Me.GroupBox7)
        Me.Controls.Add(Me.Chart1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox22)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.Button10)
        Me.Controls.Add(Me.GroupBox4)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RentaDex_Chart"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Gas BaseMap"
        Me.load_frame.ResumeLayout(False)
        Me.load_frame.PerformLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Mappa, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dg, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox22.ResumeLayout(False)
        Me.GroupBox22.PerformLayout()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LogoBox As System.Windows.Forms.PictureBox
    Friend WithEvents dg As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents OpenFileButton As System.Windows.Forms.Button
    Friend WithEvents SaveFileButton As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents makeline_button As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Private Dc As System.Data.DataColumn
End Class

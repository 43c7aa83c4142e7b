Partial Class RentaDex_RTMonitor
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim Needle12 As KineticaRT.Controls.DialNeedle = New KineticaRT.Controls.DialNeedle()
        Dim Threshold6 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim Threshold8 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim Needle1 As KineticaRT.Controls.DialNeedle = New KineticaRT.Controls.DialNeedle()
        Dim Threshold16 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim Threshold18 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RentaDex_RTMonitor))
        Dim GradientBackground2 As SysaVo.ChartFX.Borders.GradientBackground = New SysaVo.ChartFX.Borders.GradientBackground()
        Dim ImageBorder1 As SysaVo.ChartFX.Borders.ImageBorder = New SysaVo.ChartFX.Borders.ImageBorder(SysaVo.ChartFX.Borders.ImageBorderType.Frame)
        Dim Needle2 As KineticaRT.Controls.DialNeedle = New KineticaRT.Controls.DialNeedle()
        Dim Threshold1 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim Needle3 As KineticaRT.Controls.DialNeedle = New KineticaRT.Controls.DialNeedle()
        Dim Threshold2 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim Needle4 As KineticaRT.Controls.DialNeedle = New KineticaRT.Controls.DialNeedle()
        Dim Threshold10 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim Threshold11 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim Needle5 As KineticaRT.Controls.DialNeedle = New KineticaRT.Controls.DialNeedle()
        Dim Threshold3 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim Threshold5 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim Needle6 As KineticaRT.Controls.DialNeedle = New KineticaRT.Controls.DialNeedle()
        Dim Threshold12 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim Threshold13 As KineticaRT.Controls.Threshold = New KineticaRT.Controls.Threshold()
        Dim GradientBackground1 As SysaVo.ChartFX.Borders.GradientBackground = New SysaVo.ChartFX.Borders.GradientBackground()
        Dim ImageBorder2 As SysaVo.ChartFX.Borders.ImageBorder = New SysaVo.ChartFX.Borders.ImageBorder(SysaVo.ChartFX.Borders.ImageBorderType.Frame)
        Dim ImageBorder3 As SysaVo.ChartFX.Borders.ImageBorder = New SysaVo.ChartFX.Borders.ImageBorder(SysaVo.ChartFX.Borders.ImageBorderType.Frame)
        Dim SeriesAttributes1 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim SeriesAttributes2 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim Messaggio_caricamentoi As System.Windows.Forms.Label
        Me.manometro_gas = New KineticaRT.Controls.Dial()
        Me.manometro_map = New KineticaRT.Controls.Dial()
        Me.e_manometro_gas = New System.Windows.Forms.Label()
        Me.e_manometro_map = New System.Windows.Forms.Label()
        Me.frame_monitor = New System.Windows.Forms.GroupBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.s3combo = New System.Windows.Forms.ComboBox()
        Me.s2combo = New System.Windows.Forms.ComboBox()
        Me.s1combo = New System.Windows.Forms.ComboBox()
        Me.monitor_segnali = New SysaVo.ChartFX.Chart()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.frame_commutatore = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.v4 = New System.Windows.Forms.PictureBox()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.v3 = New System.Windows.Forms.PictureBox()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.vs = New System.Windows.Forms.PictureBox()
        Me.rs = New System.Windows.Forms.PictureBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.v2 = New System.Windows.Forms.PictureBox()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.v1 = New System.Windows.Forms.PictureBox()
        Me.r1 = New System.Windows.Forms.PictureBox()
        Me.il4 = New System.Windows.Forms.Label()
        Me.frame_manometri = New System.Windows.Forms.GroupBox()
        Me.def = New System.Windows.Forms.PictureBox()
        Me.Termometro_acqua = New KineticaRT.Controls.Dial()
        Me.termometro_gas = New KineticaRT.Controls.Dial()
        Me.voltmetro_batteria = New KineticaRT.Controls.Dial()
        Me.termometro_sk = New KineticaRT.Controls.Dial()
        Me.contagiri = New KineticaRT.Controls.Dial()
        Me.trid_lab = New System.Windows.Forms.Label()
        Me.tgas_lab = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.barra_stato = New System.Windows.Forms.StatusBar()
        Me.StatusBarPanel5 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel1 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel2 = New System.Windows.Forms.StatusBarPanel()
        Me.StatusBarPanel3 = New System.Windows.Forms.StatusBarPanel()
        Me.e_rpm = New System.Windows.Forms.Label()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.frame_rtm = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Frequenza = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.CheckBox12 = New System.Windows.Forms.CheckBox()
        Me.CheckBox11 = New System.Windows.Forms.CheckBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.led_termometro_sk = New System.Windows.Forms.PictureBox()
        Me.led_termometro_ridutt = New System.Windows.Forms.PictureBox()
        Me.e_termometro_sk = New System.Windows.Forms.Label()
        Me.led_contagiri = New System.Windows.Forms.PictureBox()
        Me.led_vbatt = New System.Windows.Forms.PictureBox()
        Me.led_termometro_gas = New System.Windows.Forms.PictureBox()
        Me.led_manometro_map = New System.Windows.Forms.PictureBox()
        Me.led_manometro_gas = New System.Windows.Forms.PictureBox()
        Me.e_voltmetro_batt = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.frame_display_principale = New System.Windows.Forms.GroupBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.frame_iniezione = New System.Windows.Forms.GroupBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Chart2 = New SysaVo.ChartFX.Chart()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.FLabelGas = New System.Windows.Forms.Label()
        Me.FLabelPet = New System.Windows.Forms.Label()
        Me.pg1s = New System.Windows.Forms.PictureBox()
        Me.pp1s = New System.Windows.Forms.PictureBox()
        Me.g1s = New System.Windows.Forms.PictureBox()
        Me.g2s = New System.Windows.Forms.PictureBox()
        Me.g3s = New System.Windows.Forms.PictureBox()
        Me.g4s = New System.Windows.Forms.PictureBox()
        Me.g5s = New System.Windows.Forms.PictureBox()
        Me.g6s = New System.Windows.Forms.PictureBox()
        Me.g7s = New System.Windows.Forms.PictureBox()
        Me.g8s = New System.Windows.Forms.PictureBox()
        Me.pg2s = New System.Windows.Forms.PictureBox()
        Me.pp2s = New System.Windows.Forms.PictureBox()
        Me.EMULAB = New System.Windows.Forms.Label()
        Me.emups = New System.Windows.Forms.PictureBox()
        Me.EVGS = New System.Windows.Forms.PictureBox()
        Me.p8s = New System.Windows.Forms.PictureBox()
        Me.p7s = New System.Windows.Forms.PictureBox()
        Me.p6s = New System.Windows.Forms.PictureBox()
        Me.p5s = New System.Windows.Forms.PictureBox()
        Me.p4s = New System.Windows.Forms.PictureBox()
        Me.p3s = New System.Windows.Forms.PictureBox()
        Me.p2s = New System.Windows.Forms.PictureBox()
        Me.p1s = New System.Windows.Forms.PictureBox()
        Me.EVGSC = New System.Windows.Forms.Label()
        Me.c8 = New System.Windows.Forms.Label()
        Me.c7 = New System.Windows.Forms.Label()
        Me.c6 = New System.Windows.Forms.Label()
        Me.c5 = New System.Windows.Forms.Label()
        Me.c4 = New System.Windows.Forms.Label()
        Me.c3 = New System.Windows.Forms.Label()
        Me.c2 = New System.Windows.Forms.Label()
        Me.c1 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.p2sc = New System.Windows.Forms.Label()
        Me.p1sc = New System.Windows.Forms.Label()
        Me.monitor_iniezione = New SysaVo.ChartFX.Chart()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.load_frame = New System.Windows.Forms.GroupBox()
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Messaggio_caricamentoi = New System.Windows.Forms.Label()
        Me.frame_monitor.SuspendLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frame_commutatore.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.v4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.v3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        CType(Me.vs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rs, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.v2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.v1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.r1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frame_manometri.SuspendLayout()
        CType(Me.def, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frame_rtm.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.Frequenza, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        CType(Me.led_termometro_sk, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.led_termometro_ridutt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.led_contagiri, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.led_vbatt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.led_termometro_gas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.led_manometro_map, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.led_manometro_gas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frame_display_principale.SuspendLayout()
        Me.frame_iniezione.SuspendLayout()
        CType(Me.pg1s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pp1s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g1s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g2s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g3s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g4s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g5s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g6s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g7s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.g8s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pg2s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pp2s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.emups, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EVGS, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p8s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p7s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p6s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p5s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p4s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p3s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p2s, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p1s, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.load_frame.SuspendLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Messaggio_caricamentoi
        '
        Messaggio_caricamentoi.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Messaggio_caricamentoi.BackColor = System.Drawing.Color.Transparent
        Messaggio_caricamentoi.Font = New System.Drawing.Font("BankGothic Lt BT", 36.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Messaggio_caricamentoi.ForeColor = System.Drawing.Color.DarkGray
        Messaggio_caricamentoi.Location = New System.Drawing.Point(12, 362)
        Messaggio_caricamentoi.Name = "Messaggio_caricamentoi"
        Messaggio_caricamentoi.Size = New System.Drawing.Size(964, 81)
        Messaggio_caricamentoi.TabIndex = 29
        Messaggio_caricamentoi.Tag = "WaitPlease"
        Messaggio_caricamentoi.Text = "Attendere prego.."
        Messaggio_caricamentoi.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'manometro_gas
        '
        Me.manometro_gas.BackColor = System.Drawing.Color.Black
        Me.manometro_gas.BorderColor = System.Drawing.Color.DarkGray
        Me.manometro_gas.BorderStyle = KineticaRT.Controls.BorderStyles.Chisel
        Me.manometro_gas.BorderWidth = 8.0R
        Me.manometro_gas.Enabled = True
        Me.manometro_gas.Font = New System.Drawing.Font("BankGothic Lt BT", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.manometro_gas.ForeColor = System.Drawing.Color.White
        Me.manometro_gas.Location = New System.Drawing.Point(391, 8)
        Me.manometro_gas.Margin = New System.Windows.Forms.Padding(1, 3, 3, 0)
        Me.manometro_gas.Name = "manometro_gas"
        Needle12.Color = System.Drawing.Color.Yellow
        Needle12.Destination = "1"
        Needle12.FillColor = System.Drawing.Color.Black
        Needle12.FillEnabled = True
        Needle12.FillFinish = 1.0R
        Needle12.FillStart = 0.87R
        Needle12.FillStyle = KineticaRT.Controls.FillStyles.Gradient
        Needle12.Length = 0.9R
        Needle12.RangeSource = KineticaRT.Controls.NeedleRangeSources.UserDefined
        Needle12.UpdateOnDrag = False
        Needle12.Width = 0.098R
        Me.manometro_gas.Needle = Needle12
        Me.manometro_gas.Scale.AutoAdjust = False
        Me.manometro_gas.Scale.Color = System.Drawing.Color.White
        Me.manometro_gas.Scale.DecimalPlaces = 1
        Me.manometro_gas.Scale.LabelAfter = 1
        Me.manometro_gas.Scale.LineWidth = 2.0R
        Me.manometro_gas.Scale.MajorMarksRepeat = 0.5R
        Me.manometro_gas.Scale.Maximum = 2.5R
        Me.manometro_gas.Scale.Position = 0.88R
        Me.manometro_gas.Scale.SweepAngle = 270.0R
        Threshold6.MarkColor = System.Drawing.Color.Black
        Threshold6.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Threshold6.Value = 2.5R
        Threshold8.MarkColor = System.Drawing.Color.Black
        Threshold8.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Threshold8.Value = 2.5R
        Me.manometro_gas.Scale.Thresholds = New KineticaRT.Controls.ThresholdCollection(New KineticaRT.Controls.Threshold() {Threshold6, Threshold8})
        Me.manometro_gas.Scale.ZeroAngle = 180.0R
        Me.manometro_gas.Shape = KineticaRT.Controls.Shapes.Ellipse
        Me.manometro_gas.Size = New System.Drawing.Size(184, 166)
        Me.manometro_gas.TabIndex = 8
        Me.manometro_gas.Tag = "pgas"
        Me.manometro_gas.TextPosition = 0.25R
        Me.manometro_gas.UseSourceFormat = False
        '
        'manometro_map
        '
        Me.manometro_map.BackColor = System.Drawing.Color.Black
        Me.manometro_map.BorderColor = System.Drawing.Color.DarkGray
        Me.manometro_map.BorderStyle = KineticaRT.Controls.BorderStyles.Chisel
        Me.manometro_map.BorderWidth = 8.0R
        Me.manometro_map.CornerRadius = 10
        Me.manometro_map.Enabled = True
        Me.manometro_map.Font = New System.Drawing.Font("BankGothic Lt BT", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.manometro_map.ForeColor = System.Drawing.Color.White
        Me.manometro_map.Location = New System.Drawing.Point(208, 8)
        Me.manometro_map.Margin = New System.Windows.Forms.Padding(3, 3, 2, 1)
        Me.manometro_map.Name = "manometro_map"
        Needle1.AutoReturn = True
        Needle1.Color = System.Drawing.Color.Green
        Needle1.DefaultValue = 0.2R
        Needle1.Destination = "0"
        Needle1.FillColor = System.Drawing.Color.Black
        Needle1.FillEnabled = True
        Needle1.FillFinish = 1.0R
        Needle1.FillStart = 0.87R
        Needle1.FillStyle = KineticaRT.Controls.FillStyles.Gradient
        Needle1.Length = 0.9R
        Needle1.Minimum = 20.0R
        Needle1.Source = "chmap"
        Needle1.UpdateOnDrag = False
        Needle1.Width = 0.098R
        Me.manometro_map.Needle = Needle1
        Me.manometro_map.Scale.Color = System.Drawing.Color.White
        Me.manometro_map.Scale.DecimalPlaces = 1
        Me.manometro_map.Scale.LineWidth = 2.0R
        Me.manometro_map.Scale.MajorMarksRepeat = 0.2R
        Me.manometro_map.Scale.MajorMarksStart = 0.2R
        Me.manometro_map.Scale.Maximum = 1.21R
        Me.manometro_map.Scale.Minimum = 0.2R
        Me.manometro_map.Scale.Position = 0.88R
        Me.manometro_map.Scale.SweepAngle = 270.0R
        Threshold16.MarkColor = System.Drawing.Color.Black
        Threshold16.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Threshold18.MarkColor = System.Drawing.Color.Black
        Threshold18.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Me.manometro_map.Scale.Thresholds = New KineticaRT.Controls.ThresholdCollection(New KineticaRT.Controls.Threshold() {Threshold16, Threshold18})
        Me.manometro_map.Scale.ZeroAngle = 180.0R
        Me.manometro_map.Shape = KineticaRT.Controls.Shapes.Ellipse
        Me.manometro_map.Size = New System.Drawing.Size(184, 166)
        Me.manometro_map.TabIndex = 7
        Me.manometro_map.Tag = "MAP"
        Me.manometro_map.TextPosition = 0.25R
        Me.manometro_map.UseSourceFormat = False
        '
        'e_manometro_gas
        '
        Me.e_manometro_gas.BackColor = System.Drawing.Color.GreenYellow
        Me.e_manometro_gas.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.e_manometro_gas.Font = New System.Drawing.Font("LcdD", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.e_manometro_gas.ForeColor = System.Drawing.Color.Black
        Me.e_manometro_gas.Location = New System.Drawing.Point(395, 45)
        Me.e_manometro_gas.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.e_manometro_gas.Name = "e_manometro_gas"
        Me.e_manometro_gas.Size = New System.Drawing.Size(133, 36)
        Me.e_manometro_gas.TabIndex = 5
        Me.e_manometro_gas.Text = "8.88 Bar"
        Me.e_manometro_gas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'e_manometro_map
        '
        Me.e_manometro_map.BackColor = System.Drawing.Color.GreenYellow
        Me.e_manometro_map.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.e_manometro_map.Font = New System.Drawing.Font("LcdD", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.e_manometro_map.ForeColor = System.Drawing.Color.Black
        Me.e_manometro_map.Location = New System.Drawing.Point(258, 46)
        Me.e_manometro_map.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.e_manometro_map.Name = "e_manometro_map"
        Me.e_manometro_map.Size = New System.Drawing.Size(133, 34)
        Me.e_manometro_map.TabIndex = 4
        Me.e_manometro_map.Text = "88.8 Bar"
        Me.e_manometro_map.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'frame_monitor
        '
        Me.frame_monitor.BackColor = System.Drawing.Color.Transparent
        Me.frame_monitor.Controls.Add(Me.CheckBox9)
        Me.frame_monitor.Controls.Add(Me.CheckBox4)
        Me.frame_monitor.Controls.Add(Me.Button7)
        Me.frame_monitor.Controls.Add(Me.CheckedListBox1)
        Me.frame_monitor.Controls.Add(Me.RadioButton1)
        Me.frame_monitor.Controls.Add(Me.RadioButton2)
        Me.frame_monitor.Controls.Add(Me.s3combo)
        Me.frame_monitor.Controls.Add(Me.s2combo)
        Me.frame_monitor.Controls.Add(Me.s1combo)
        Me.frame_monitor.Controls.Add(Me.monitor_segnali)
        Me.frame_monitor.Controls.Add(Me.PictureBox5)
        Me.frame_monitor.Controls.Add(Me.PictureBox6)
        Me.frame_monitor.Location = New System.Drawing.Point(2, 469)
        Me.frame_monitor.Margin = New System.Windows.Forms.Padding(2, 1, 1, 1)
        Me.frame_monitor.Name = "frame_monitor"
        Me.frame_monitor.Size = New System.Drawing.Size(981, 184)
        Me.frame_monitor.TabIndex = 3
        Me.frame_monitor.TabStop = False
        '
        'CheckBox9
        '
        Me.CheckBox9.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox9.ForeColor = System.Drawing.Color.Black
        Me.CheckBox9.Image = CType(resources.GetObject("CheckBox9.Image"), System.Drawing.Image)
        Me.CheckBox9.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox9.Location = New System.Drawing.Point(881, 127)
        Me.CheckBox9.Name = "CheckBox9"
        Me.CheckBox9.Size = New System.Drawing.Size(95, 42)
        Me.CheckBox9.TabIndex = 83
        Me.CheckBox9.Tag = ""
        Me.CheckBox9.Text = "Datalogger"
        Me.CheckBox9.UseVisualStyleBackColor = True
        '
        'CheckBox4
        '
        Me.CheckBox4.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.ForeColor = System.Drawing.Color.Black
        Me.CheckBox4.Image = CType(resources.GetObject("CheckBox4.Image"), System.Drawing.Image)
        Me.CheckBox4.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox4.Location = New System.Drawing.Point(881, 33)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(95, 42)
        Me.CheckBox4.TabIndex = 82
        Me.CheckBox4.Tag = "play"
        Me.CheckBox4.Text = "Play/Stop"
        Me.CheckBox4.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.AllowDrop = True
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(881, 80)
        Me.Button7.Margin = New System.Windows.Forms.Padding(1, 1, 1, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(96, 42)
        Me.Button7.TabIndex = 54
        Me.Button7.Tag = "PrintChart"
        Me.Button7.Text = "Stampa Grafico"
        Me.Button7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.CheckOnClick = True
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(712, 11)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(162, 169)
        Me.CheckedListBox1.TabIndex = 53
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton1.ForeColor = System.Drawing.Color.Black
        Me.RadioButton1.Location = New System.Drawing.Point(931, 14)
        Me.RadioButton1.Margin = New System.Windows.Forms.Padding(2, 3, 3, 1)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton1.TabIndex = 18
        Me.RadioButton1.UseVisualStyleBackColor = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RadioButton2.Checked = True
        Me.RadioButton2.ForeColor = System.Drawing.Color.Black
        Me.RadioButton2.Location = New System.Drawing.Point(888, 14)
        Me.RadioButton2.Margin = New System.Windows.Forms.Padding(3, 3, 1, 0)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(14, 13)
        Me.RadioButton2.TabIndex = 19
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.UseVisualStyleBackColor = False
        '
        's3combo
        '
        Me.s3combo.FormattingEnabled = True
        Me.s3combo.Location = New System.Drawing.Point(285, 209)
        Me.s3combo.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.s3combo.Name = "s3combo"
        Me.s3combo.Size = New System.Drawing.Size(119, 21)
        Me.s3combo.TabIndex = 15
        '
        's2combo
        '
        Me.s2combo.FormattingEnabled = True
        Me.s2combo.Location = New System.Drawing.Point(148, 209)
        Me.s2combo.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.s2combo.Name = "s2combo"
        Me.s2combo.Size = New System.Drawing.Size(119, 21)
        Me.s2combo.TabIndex = 14
        '
        's1combo
        '
        Me.s1combo.FormattingEnabled = True
        Me.s1combo.Location = New System.Drawing.Point(11, 209)
        Me.s1combo.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.s1combo.Name = "s1combo"
        Me.s1combo.Size = New System.Drawing.Size(118, 21)
        Me.s1combo.TabIndex = 13
        '
        'monitor_segnali
        '
        Me.monitor_segnali.AllowEdit = False
        Me.monitor_segnali.AngleX = 0
        Me.monitor_segnali.AngleY = 0
        Me.monitor_segnali.AutoScroll = True
        Me.monitor_segnali.AutoScrollMinSize = New System.Drawing.Size(1, 1)
        Me.monitor_segnali.AxesStyle = SysaVo.ChartFX.AxesStyle.Boxed
        Me.monitor_segnali.AxisX.AlternateColor = System.Drawing.Color.Black
        Me.monitor_segnali.AxisX.Grid.Color = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.monitor_segnali.AxisX.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dot
        Me.monitor_segnali.AxisX.Gridlines = True
        Me.monitor_segnali.AxisX.Inverted = True
        Me.monitor_segnali.AxisX.Line.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.monitor_segnali.AxisX.MinorGrid.Color = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.monitor_segnali.AxisX.MinorGrid.Style = System.Drawing.Drawing2D.DashStyle.Dash
        Me.monitor_segnali.AxisX.MinorGridlines = True
        Me.monitor_segnali.AxisX.MinorStep = 10
        Me.monitor_segnali.AxisX.MinorTickMark = SysaVo.ChartFX.TickMark.None
        Me.monitor_segnali.AxisX.Position = SysaVo.ChartFX.AxisPosition.Far
        Me.monitor_segnali.AxisX.ScaleUnit = 5
        Me.monitor_segnali.AxisX.Step = 5
        Me.monitor_segnali.AxisX.TextColor = System.Drawing.Color.Black
        Me.monitor_segnali.AxisX.TickMark = SysaVo.ChartFX.TickMark.Cross
        Me.monitor_segnali.AxisY.AlternateColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.monitor_segnali.AxisY.Grid.Color = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.monitor_segnali.AxisY.Grid.StartCap = System.Drawing.Drawing2D.LineCap.Square
        Me.monitor_segnali.AxisY.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dot
        Me.monitor_segnali.AxisY.Gridlines = True
        Me.monitor_segnali.AxisY.LabelsFormat.Decimals = 0
        Me.monitor_segnali.AxisY.Line.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.monitor_segnali.AxisY.Max = 100
        Me.monitor_segnali.AxisY.Min = 0
        Me.monitor_segnali.AxisY.MinorGrid.Color = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.monitor_segnali.AxisY.MinorGrid.StartCap = System.Drawing.Drawing2D.LineCap.Round
        Me.monitor_segnali.AxisY.MinorGrid.Style = System.Drawing.Drawing2D.DashStyle.Dash
        Me.monitor_segnali.AxisY.MinorGridlines = True
        Me.monitor_segnali.AxisY.MinorStep = 10
        Me.monitor_segnali.AxisY.MinorTickMark = SysaVo.ChartFX.TickMark.Outside
        Me.monitor_segnali.AxisY.Step = 10
        Me.monitor_segnali.AxisY.TextColor = System.Drawing.Color.Transparent
        Me.monitor_segnali.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.monitor_segnali.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        GradientBackground2.ColorFrom = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        GradientBackground2.ColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        GradientBackground2.Type = SysaVo.ChartFX.Borders.GradientType.Rectangular
        Me.monitor_segnali.BackObject = GradientBackground2
        Me.monitor_segnali.Border = False
        Me.monitor_segnali.BorderEffect = SysaVo.ChartFX.BorderEffect.Plain3d
        ImageBorder1.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ImageBorder1.Type = SysaVo.ChartFX.Borders.ImageBorderType.Frame
        Me.monitor_segnali.BorderObject = ImageBorder1
        Me.monitor_segnali.BottomGap = 4
        Me.monitor_segnali.ContextMenus = False
        Me.monitor_segnali.DataEditorObj.Alignment = SysaVo.ChartFX.ToolAlignment.No
        Me.monitor_segnali.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.monitor_segnali.Gallery = SysaVo.ChartFX.Gallery.Lines
        Me.monitor_segnali.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.monitor_segnali.InsideColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.monitor_segnali.LeftGap = 4
        Me.monitor_segnali.LegendBoxObj.Alignment = SysaVo.ChartFX.ToolAlignment.Far
        Me.monitor_segnali.LegendBoxObj.AutoSize = False
        Me.monitor_segnali.LegendBoxObj.BackColor = System.Drawing.Color.Transparent
        Me.monitor_segnali.LegendBoxObj.Docked = SysaVo.ChartFX.Docked.Bottom_Left
        Me.monitor_segnali.LegendBoxObj.Height = 0
        Me.monitor_segnali.LegendBoxObj.Width = 0
        Me.monitor_segnali.LineWidth = 2
        Me.monitor_segnali.Location = New System.Drawing.Point(3, 9)
        Me.monitor_segnali.Margin = New System.Windows.Forms.Padding(0)
        Me.monitor_segnali.MarkerShape = SysaVo.ChartFX.MarkerShape.None
        Me.monitor_segnali.Name = "monitor_segnali"
        Me.monitor_segnali.NSeries = 17
        Me.monitor_segnali.NValues = 100
        Me.monitor_segnali.PersonalizedName = "tt"
        Me.monitor_segnali.PointLabelAlign = SysaVo.ChartFX.LabelAlign.None
        Me.monitor_segnali.RightGap = 4
        Me.monitor_segnali.SerLegBox = True
        Me.monitor_segnali.SerLegBoxObj.Alignment = SysaVo.ChartFX.ToolAlignment.Near
        Me.monitor_segnali.ShowTips = False
        Me.monitor_segnali.Size = New System.Drawing.Size(704, 169)
        Me.monitor_segnali.SmoothFlags = SysaVo.ChartFX.SmoothFlags.All
        Me.monitor_segnali.TabIndex = 22
        Me.monitor_segnali.TopGap = 4
        Me.monitor_segnali.View3DDepth = 1
        Me.monitor_segnali.Volume = CType(100, Short)
        Me.monitor_segnali.WallWidth = 1
        '
        'PictureBox5
        '
        Me.PictureBox5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(904, 12)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(23, 16)
        Me.PictureBox5.TabIndex = 23
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(949, 12)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(21, 16)
        Me.PictureBox6.TabIndex = 24
        Me.PictureBox6.TabStop = False
        '
        'frame_commutatore
        '
        Me.frame_commutatore.Controls.Add(Me.Label9)
        Me.frame_commutatore.Controls.Add(Me.Label16)
        Me.frame_commutatore.Controls.Add(Me.Panel4)
        Me.frame_commutatore.Controls.Add(Me.Panel3)
        Me.frame_commutatore.Controls.Add(Me.Panel5)
        Me.frame_commutatore.Controls.Add(Me.Panel2)
        Me.frame_commutatore.Controls.Add(Me.Button3)
        Me.frame_commutatore.Controls.Add(Me.Panel1)
        Me.frame_commutatore.Controls.Add(Me.il4)
        Me.frame_commutatore.Font = New System.Drawing.Font("BankGothic Lt BT", 8.0!)
        Me.frame_commutatore.Location = New System.Drawing.Point(765, 319)
        Me.frame_commutatore.Margin = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.frame_commutatore.Name = "frame_commutatore"
        Me.frame_commutatore.Size = New System.Drawing.Size(111, 153)
        Me.frame_commutatore.TabIndex = 2
        Me.frame_commutatore.TabStop = False
        '
        'Label9
        '
        Me.Label9.ForeColor = System.Drawing.Color.Gray
        Me.Label9.Location = New System.Drawing.Point(5, 11)
        Me.Label9.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(100, 12)
        Me.Label9.TabIndex = 22
        '
        'Label16
        '
        Me.Label16.ForeColor = System.Drawing.Color.Gray
        Me.Label16.Location = New System.Drawing.Point(7, 8)
        Me.Label16.Margin = New System.Windows.Forms.Padding(1, 1, 3, 1)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(100, 12)
        Me.Label16.TabIndex = 21
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.DarkGray
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.v4)
        Me.Panel4.Location = New System.Drawing.Point(83, 35)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(22, 27)
        Me.Panel4.TabIndex = 19
        '
        'v4
        '
        Me.v4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.v4.Image = CType(resources.GetObject("v4.Image"), System.Drawing.Image)
        Me.v4.Location = New System.Drawing.Point(-12, -11)
        Me.v4.Name = "v4"
        Me.v4.Size = New System.Drawing.Size(46, 40)
        Me.v4.TabIndex = 18
        Me.v4.TabStop = False
        Me.v4.Visible = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.DarkGray
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.v3)
        Me.Panel3.Location = New System.Drawing.Point(57, 35)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(22, 27)
        Me.Panel3.TabIndex = 20
        '
        'v3
        '
        Me.v3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.v3.Image = CType(resources.GetObject("v3.Image"), System.Drawing.Image)
        Me.v3.Location = New System.Drawing.Point(-12, -11)
        Me.v3.Margin = New System.Windows.Forms.Padding(2, 3, 3, 3)
        Me.v3.Name = "v3"
        Me.v3.Size = New System.Drawing.Size(46, 40)
        Me.v3.TabIndex = 17
        Me.v3.TabStop = False
        Me.v3.Visible = False
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.DarkGray
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.vs)
        Me.Panel5.Controls.Add(Me.rs)
        Me.Panel5.ForeColor = System.Drawing.SystemColors.HighlightText
        Me.Panel5.Location = New System.Drawing.Point(5, 91)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(22, 28)
        Me.Panel5.TabIndex = 16
        '
        'vs
        '
        Me.vs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.vs.Image = CType(resources.GetObject("vs.Image"), System.Drawing.Image)
        Me.vs.Location = New System.Drawing.Point(-12, -10)
        Me.vs.Name = "vs"
        Me.vs.Size = New System.Drawing.Size(46, 40)
        Me.vs.TabIndex = 17
        Me.vs.TabStop = False
        Me.vs.Visible = False
        '
        'rs
        '
        Me.rs.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rs.Image = CType(resources.GetObject("rs.Image"), System.Drawing.Image)
        Me.rs.Location = New System.Drawing.Point(-12, -10)
        Me.rs.Name = "rs"
        Me.rs.Size = New System.Drawing.Size(46, 40)
        Me.rs.TabIndex = 16
        Me.rs.TabStop = False
        Me.rs.Visible = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.DarkGray
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.v2)
        Me.Panel2.Location = New System.Drawing.Point(31, 35)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(22, 27)
        Me.Panel2.TabIndex = 18
        '
        'v2
        '
        Me.v2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.v2.Image = CType(resources.GetObject("v2.Image"), System.Drawing.Image)
        Me.v2.Location = New System.Drawing.Point(-12, -11)
        Me.v2.Margin = New System.Windows.Forms.Padding(0, 3, 1, 3)
        Me.v2.Name = "v2"
        Me.v2.Size = New System.Drawing.Size(46, 40)
        Me.v2.TabIndex = 16
        Me.v2.TabStop = False
        Me.v2.Visible = False
        '
        'Button3
        '
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(58, 87)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 35)
        Me.Button3.TabIndex = 17
        Me.Button3.Tag = "SwitchButton"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.DarkGray
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.v1)
        Me.Panel1.Controls.Add(Me.r1)
        Me.Panel1.Location = New System.Drawing.Point(5, 35)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(22, 27)
        Me.Panel1.TabIndex = 15
        '
        'v1
        '
        Me.v1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.v1.Image = CType(resources.GetObject("v1.Image"), System.Drawing.Image)
        Me.v1.Location = New System.Drawing.Point(-11, -11)
        Me.v1.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.v1.Name = "v1"
        Me.v1.Size = New System.Drawing.Size(45, 40)
        Me.v1.TabIndex = 15
        Me.v1.TabStop = False
        Me.v1.Visible = False
        '
        'r1
        '
        Me.r1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.r1.Image = CType(resources.GetObject("r1.Image"), System.Drawing.Image)
        Me.r1.Location = New System.Drawing.Point(-12, -12)
        Me.r1.Name = "r1"
        Me.r1.Size = New System.Drawing.Size(46, 40)
        Me.r1.TabIndex = 17
        Me.r1.TabStop = False
        Me.r1.Visible = False
        '
        'il4
        '
        Me.il4.AutoSize = True
        Me.il4.Location = New System.Drawing.Point(6, 133)
        Me.il4.Name = "il4"
        Me.il4.Size = New System.Drawing.Size(9, 12)
        Me.il4.TabIndex = 14
        Me.il4.Text = "-"
        '
        'frame_manometri
        '
        Me.frame_manometri.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frame_manometri.Controls.Add(Me.def)
        Me.frame_manometri.Controls.Add(Me.Termometro_acqua)
        Me.frame_manometri.Controls.Add(Me.manometro_gas)
        Me.frame_manometri.Controls.Add(Me.manometro_map)
        Me.frame_manometri.Controls.Add(Me.termometro_gas)
        Me.frame_manometri.Controls.Add(Me.voltmetro_batteria)
        Me.frame_manometri.Controls.Add(Me.termometro_sk)
        Me.frame_manometri.Controls.Add(Me.contagiri)
        Me.frame_manometri.Font = New System.Drawing.Font("BankGothic Lt BT", 8.0!)
        Me.frame_manometri.Location = New System.Drawing.Point(2, 79)
        Me.frame_manometri.Margin = New System.Windows.Forms.Padding(1, 0, 2, 0)
        Me.frame_manometri.Name = "frame_manometri"
        Me.frame_manometri.Size = New System.Drawing.Size(874, 183)
        Me.frame_manometri.TabIndex = 0
        Me.frame_manometri.TabStop = False
        '
        'def
        '
        Me.def.BackColor = System.Drawing.Color.Black
        Me.def.Image = My.Resources.Resources.led_medio_rosso
        Me.def.Location = New System.Drawing.Point(503, 113)
        Me.def.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.def.Name = "def"
        Me.def.Size = New System.Drawing.Size(25, 27)
        Me.def.TabIndex = 87
        Me.def.TabStop = False
        Me.def.Visible = False
        '
        'Termometro_acqua
        '
        Me.Termometro_acqua.BackColor = System.Drawing.Color.Black
        Me.Termometro_acqua.BorderColor = System.Drawing.Color.DarkGray
        Me.Termometro_acqua.BorderStyle = KineticaRT.Controls.BorderStyles.Chisel
        Me.Termometro_acqua.BorderWidth = 9.0R
        Me.Termometro_acqua.Enabled = True
        Me.Termometro_acqua.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Termometro_acqua.ForeColor = System.Drawing.Color.White
        Me.Termometro_acqua.Location = New System.Drawing.Point(2, 13)
        Me.Termometro_acqua.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.Termometro_acqua.Name = "Termometro_acqua"
        Needle2.Color = System.Drawing.Color.Red
        Needle2.Destination = "1"
        Needle2.FillColor = System.Drawing.Color.Red
        Needle2.FillEnabled = True
        Needle2.FillFinish = 1.0R
        Needle2.FillStart = 0.85R
        Needle2.FillStyle = KineticaRT.Controls.FillStyles.Gradient
        Needle2.Length = 0.9R
        Needle2.UpdateOnDrag = False
        Needle2.Width = 0.098R
        Me.Termometro_acqua.Needle = Needle2
        Me.Termometro_acqua.Scale.AutoAdjust = False
        Me.Termometro_acqua.Scale.Color = System.Drawing.Color.White
        Me.Termometro_acqua.Scale.LabelAfter = 1
        Me.Termometro_acqua.Scale.LineWidth = 2.0R
        Me.Termometro_acqua.Scale.MajorMarksRepeat = 25.0R
        Me.Termometro_acqua.Scale.Maximum = 120.0R
        Me.Termometro_acqua.Scale.Position = 0.85R
        Me.Termometro_acqua.Scale.SweepAngle = 180.0R
        Threshold1.MarkColor = System.Drawing.Color.Black
        Threshold1.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Me.Termometro_acqua.Scale.Thresholds = New KineticaRT.Controls.ThresholdCollection(New KineticaRT.Controls.Threshold() {Threshold1})
        Me.Termometro_acqua.Scale.ZeroAngle = 180.0R
        Me.Termometro_acqua.Shape = KineticaRT.Controls.Shapes.Ellipse
        Me.Termometro_acqua.Size = New System.Drawing.Size(120, 110)
        Me.Termometro_acqua.TabIndex = 11
        Me.Termometro_acqua.Tag = "trid"
        Me.Termometro_acqua.TextPosition = 0.25R
        Me.Termometro_acqua.UseSourceFormat = False
        '
        'termometro_gas
        '
        Me.termometro_gas.BackColor = System.Drawing.Color.Black
        Me.termometro_gas.BorderColor = System.Drawing.Color.DarkGray
        Me.termometro_gas.BorderStyle = KineticaRT.Controls.BorderStyles.Chisel
        Me.termometro_gas.BorderWidth = 9.0R
        Me.termometro_gas.Enabled = True
        Me.termometro_gas.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.termometro_gas.ForeColor = System.Drawing.Color.White
        Me.termometro_gas.Location = New System.Drawing.Point(82, 18)
        Me.termometro_gas.Name = "termometro_gas"
        Needle3.Color = System.Drawing.Color.Blue
        Needle3.Destination = "1"
        Needle3.FillColor = System.Drawing.Color.Blue
        Needle3.FillEnabled = True
        Needle3.FillFinish = 1.0R
        Needle3.FillStart = 0.85R
        Needle3.FillStyle = KineticaRT.Controls.FillStyles.Gradient
        Needle3.Length = 0.9R
        Needle3.Width = 0.098R
        Me.termometro_gas.Needle = Needle3
        Me.termometro_gas.Scale.AntiClockwise = True
        Me.termometro_gas.Scale.AutoAdjust = False
        Me.termometro_gas.Scale.Color = System.Drawing.Color.White
        Me.termometro_gas.Scale.LabelAfter = 1
        Me.termometro_gas.Scale.LineWidth = 2.0R
        Me.termometro_gas.Scale.MajorMarksRepeat = 25.0R
        Me.termometro_gas.Scale.Maximum = 120.0R
        Me.termometro_gas.Scale.Position = 0.85R
        Me.termometro_gas.Scale.SweepAngle = 180.0R
        Threshold2.MarkColor = System.Drawing.Color.Black
        Threshold2.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Me.termometro_gas.Scale.Thresholds = New KineticaRT.Controls.ThresholdCollection(New KineticaRT.Controls.Threshold() {Threshold2})
        Me.termometro_gas.Scale.ZeroAngle = 180.0R
        Me.termometro_gas.Shape = KineticaRT.Controls.Shapes.Ellipse
        Me.termometro_gas.Size = New System.Drawing.Size(139, 131)
        Me.termometro_gas.TabIndex = 10
        Me.termometro_gas.Tag = "tgas"
        Me.termometro_gas.TextPosition = 0.25R
        Me.termometro_gas.UseSourceFormat = False
        '
        'voltmetro_batteria
        '
        Me.voltmetro_batteria.BackColor = System.Drawing.Color.Black
        Me.voltmetro_batteria.BorderColor = System.Drawing.Color.DarkGray
        Me.voltmetro_batteria.BorderStyle = KineticaRT.Controls.BorderStyles.None
        Me.voltmetro_batteria.BorderWidth = 6.0R
        Me.voltmetro_batteria.Enabled = True
        Me.voltmetro_batteria.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.voltmetro_batteria.ForeColor = System.Drawing.Color.White
        Me.voltmetro_batteria.Location = New System.Drawing.Point(572, 74)
        Me.voltmetro_batteria.Margin = New System.Windows.Forms.Padding(3, 3, 1, 1)
        Me.voltmetro_batteria.Name = "voltmetro_batteria"
        Needle4.Color = System.Drawing.Color.Red
        Needle4.DefaultValue = 10.0R
        Needle4.Destination = "1"
        Needle4.FillColor = System.Drawing.Color.Black
        Needle4.FillEnabled = True
        Needle4.FillFinish = 0.95R
        Needle4.FillStart = 0.8R
        Needle4.FillStyle = KineticaRT.Controls.FillStyles.Gradient
        Needle4.Length = 0.9R
        Needle4.Width = 0.098R
        Me.voltmetro_batteria.Needle = Needle4
        Me.voltmetro_batteria.Scale.AutoAdjust = False
        Me.voltmetro_batteria.Scale.Color = System.Drawing.Color.White
        Me.voltmetro_batteria.Scale.LineWidth = 2.0R
        Me.voltmetro_batteria.Scale.MajorMarksRepeat = 2.0R
        Me.voltmetro_batteria.Scale.MajorMarksStart = 10.0R
        Me.voltmetro_batteria.Scale.Maximum = 18.0R
        Me.voltmetro_batteria.Scale.Minimum = 10.0R
        Me.voltmetro_batteria.Scale.Position = 0.95R
        Me.voltmetro_batteria.Scale.SweepAngle = 180.0R
        Threshold10.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Threshold11.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Me.voltmetro_batteria.Scale.Thresholds = New KineticaRT.Controls.ThresholdCollection(New KineticaRT.Controls.Threshold() {Threshold10, Threshold11})
        Me.voltmetro_batteria.Scale.ZeroAngle = 270.0R
        Me.voltmetro_batteria.Shape = KineticaRT.Controls.Shapes.Ellipse
        Me.voltmetro_batteria.Size = New System.Drawing.Size(110, 103)
        Me.voltmetro_batteria.TabIndex = 14
        Me.voltmetro_batteria.Tag = "vbatt"
        Me.voltmetro_batteria.TextPosition = 0.25R
        Me.voltmetro_batteria.UseSourceFormat = False
        '
        'termometro_sk
        '
        Me.termometro_sk.BackColor = System.Drawing.Color.Black
        Me.termometro_sk.BorderColor = System.Drawing.Color.DarkGray
        Me.termometro_sk.BorderStyle = KineticaRT.Controls.BorderStyles.None
        Me.termometro_sk.BorderWidth = 6.0R
        Me.termometro_sk.Enabled = True
        Me.termometro_sk.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.termometro_sk.ForeColor = System.Drawing.Color.White
        Me.termometro_sk.Location = New System.Drawing.Point(571, 8)
        Me.termometro_sk.Margin = New System.Windows.Forms.Padding(1, 3, 3, 1)
        Me.termometro_sk.Name = "termometro_sk"
        Needle5.Color = System.Drawing.Color.Red
        Needle5.Destination = "1"
        Needle5.FillColor = System.Drawing.Color.Black
        Needle5.FillEnabled = True
        Needle5.FillFinish = 0.95R
        Needle5.FillStart = 0.8R
        Needle5.FillStyle = KineticaRT.Controls.FillStyles.Gradient
        Needle5.Length = 0.9R
        Needle5.Width = 0.098R
        Me.termometro_sk.Needle = Needle5
        Me.termometro_sk.Scale.AutoAdjust = False
        Me.termometro_sk.Scale.Color = System.Drawing.Color.White
        Me.termometro_sk.Scale.LineWidth = 2.0R
        Me.termometro_sk.Scale.MajorMarksRepeat = 30.0R
        Me.termometro_sk.Scale.Maximum = 120.0R
        Me.termometro_sk.Scale.Position = 0.95R
        Me.termometro_sk.Scale.SweepAngle = 180.0R
        Threshold3.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Threshold3.Value = 120.0R
        Threshold5.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Threshold5.Value = 120.0R
        Me.termometro_sk.Scale.Thresholds = New KineticaRT.Controls.ThresholdCollection(New KineticaRT.Controls.Threshold() {Threshold3, Threshold5})
        Me.termometro_sk.Scale.ZeroAngle = 270.0R
        Me.termometro_sk.Shape = KineticaRT.Controls.Shapes.Ellipse
        Me.termometro_sk.Size = New System.Drawing.Size(110, 103)
        Me.termometro_sk.TabIndex = 15
        Me.termometro_sk.Tag = "tempsk"
        Me.termometro_sk.TextPosition = 0.25R
        Me.termometro_sk.UseSourceFormat = False
        '
        'contagiri
        '
        Me.contagiri.BackColor = System.Drawing.Color.Black
        Me.contagiri.BorderColor = System.Drawing.Color.DarkGray
        Me.contagiri.BorderStyle = KineticaRT.Controls.BorderStyles.Chisel
        Me.contagiri.BorderWidth = 8.0R
        Me.contagiri.CausesValidation = False
        Me.contagiri.CornerRadius = 10
        Me.contagiri.Enabled = True
        Me.contagiri.Font = New System.Drawing.Font("BankGothic Lt BT", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.contagiri.ForeColor = System.Drawing.Color.White
        Me.contagiri.Location = New System.Drawing.Point(674, 6)
        Me.contagiri.Margin = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.contagiri.Name = "contagiri"
        Needle6.Color = System.Drawing.Color.Red
        Needle6.Destination = "1"
        Needle6.FillColor = System.Drawing.Color.Black
        Needle6.FillEnabled = True
        Needle6.FillFinish = 1.0R
        Needle6.FillStart = 0.87R
        Needle6.FillStyle = KineticaRT.Controls.FillStyles.Gradient
        Needle6.Length = 0.9R
        Needle6.RangeSource = KineticaRT.Controls.NeedleRangeSources.UserDefined
        Needle6.UpdateOnDrag = False
        Needle6.Width = 0.098R
        Me.contagiri.Needle = Needle6
        Me.contagiri.Scale.Color = System.Drawing.Color.White
        Me.contagiri.Scale.LineWidth = 3.0R
        Me.contagiri.Scale.Maximum = 80.0R
        Me.contagiri.Scale.Position = 0.85R
        Me.contagiri.Scale.SweepAngle = 270.0R
        Threshold12.MarkColor = System.Drawing.Color.Black
        Threshold12.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Threshold12.Value = 80.0R
        Threshold13.MarkColor = System.Drawing.Color.Black
        Threshold13.MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Threshold13.Value = 80.0R
        Me.contagiri.Scale.Thresholds = New KineticaRT.Controls.ThresholdCollection(New KineticaRT.Controls.Threshold() {Threshold12, Threshold13})
        Me.contagiri.Scale.ZeroAngle = 180.0R
        Me.contagiri.Shape = KineticaRT.Controls.Shapes.Ellipse
        Me.contagiri.Size = New System.Drawing.Size(197, 177)
        Me.contagiri.TabIndex = 5
        Me.contagiri.Tag = "rpm"
        Me.contagiri.TextPosition = 0.25R
        Me.contagiri.UseSourceFormat = False
        '
        'trid_lab
        '
        Me.trid_lab.BackColor = System.Drawing.Color.GreenYellow
        Me.trid_lab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.trid_lab.Font = New System.Drawing.Font("LcdD", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.trid_lab.ForeColor = System.Drawing.Color.Black
        Me.trid_lab.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.trid_lab.Location = New System.Drawing.Point(8, 45)
        Me.trid_lab.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.trid_lab.Name = "trid_lab"
        Me.trid_lab.Size = New System.Drawing.Size(80, 34)
        Me.trid_lab.TabIndex = 12
        Me.trid_lab.Text = "88°C"
        Me.trid_lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tgas_lab
        '
        Me.tgas_lab.BackColor = System.Drawing.Color.GreenYellow
        Me.tgas_lab.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.tgas_lab.Font = New System.Drawing.Font("LcdD", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tgas_lab.ForeColor = System.Drawing.Color.Black
        Me.tgas_lab.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.tgas_lab.Location = New System.Drawing.Point(122, 45)
        Me.tgas_lab.Name = "tgas_lab"
        Me.tgas_lab.Size = New System.Drawing.Size(80, 34)
        Me.tgas_lab.TabIndex = 13
        Me.tgas_lab.Text = "88°C"
        Me.tgas_lab.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Timer1
        '
        '
        'barra_stato
        '
        Me.barra_stato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.barra_stato.Location = New System.Drawing.Point(0, 648)
        Me.barra_stato.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.barra_stato.Name = "barra_stato"
        Me.barra_stato.Panels.AddRange(New System.Windows.Forms.StatusBarPanel() {Me.StatusBarPanel5, Me.StatusBarPanel1, Me.StatusBarPanel2, Me.StatusBarPanel3})
        Me.barra_stato.ShowPanels = True
        Me.barra_stato.Size = New System.Drawing.Size(985, 24)
        Me.barra_stato.TabIndex = 10
        Me.barra_stato.Text = "StatusBar1"
        '
        'StatusBarPanel5
        '
        Me.StatusBarPanel5.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel5.Name = "StatusBarPanel5"
        Me.StatusBarPanel5.Width = 245
        '
        'StatusBarPanel1
        '
        Me.StatusBarPanel1.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel1.Name = "StatusBarPanel1"
        Me.StatusBarPanel1.Width = 300
        '
        'StatusBarPanel2
        '
        Me.StatusBarPanel2.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel2.Name = "StatusBarPanel2"
        Me.StatusBarPanel2.Width = 150
        '
        'StatusBarPanel3
        '
        Me.StatusBarPanel3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.StatusBarPanel3.Name = "StatusBarPanel3"
        Me.StatusBarPanel3.Width = 190
        '
        'e_rpm
        '
        Me.e_rpm.BackColor = System.Drawing.Color.GreenYellow
        Me.e_rpm.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.e_rpm.Font = New System.Drawing.Font("LcdD", 26.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.e_rpm.ForeColor = System.Drawing.Color.Black
        Me.e_rpm.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.e_rpm.Location = New System.Drawing.Point(750, 43)
        Me.e_rpm.Name = "e_rpm"
        Me.e_rpm.Size = New System.Drawing.Size(92, 36)
        Me.e_rpm.TabIndex = 9
        Me.e_rpm.Text = "8888"
        Me.e_rpm.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Timer2
        '
        Me.Timer2.Enabled = True
        Me.Timer2.Interval = 3500
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'frame_rtm
        '
        Me.frame_rtm.BackColor = System.Drawing.Color.WhiteSmoke
        Me.frame_rtm.Controls.Add(Me.GroupBox3)
        Me.frame_rtm.Controls.Add(Me.GroupBox1)
        Me.frame_rtm.Controls.Add(Me.GroupBox2)
        Me.frame_rtm.Controls.Add(Me.frame_commutatore)
        Me.frame_rtm.Controls.Add(Me.frame_manometri)
        Me.frame_rtm.Controls.Add(Me.frame_display_principale)
        Me.frame_rtm.Controls.Add(Me.frame_iniezione)
        Me.frame_rtm.Controls.Add(Me.frame_monitor)
        Me.frame_rtm.Location = New System.Drawing.Point(0, -5)
        Me.frame_rtm.Name = "frame_rtm"
        Me.frame_rtm.Size = New System.Drawing.Size(983, 655)
        Me.frame_rtm.TabIndex = 22
        Me.frame_rtm.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.CheckBox10)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Label45)
        Me.GroupBox3.Controls.Add(Me.Button1)
        Me.GroupBox3.Controls.Add(Me.Frequenza)
        Me.GroupBox3.Location = New System.Drawing.Point(877, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(106, 146)
        Me.GroupBox3.TabIndex = 83
        Me.GroupBox3.TabStop = False
        '
        'CheckBox10
        '
        Me.CheckBox10.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox10.ForeColor = System.Drawing.Color.Black
        Me.CheckBox10.Image = CType(resources.GetObject("CheckBox10.Image"), System.Drawing.Image)
        Me.CheckBox10.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox10.Location = New System.Drawing.Point(6, 14)
        Me.CheckBox10.Name = "CheckBox10"
        Me.CheckBox10.Size = New System.Drawing.Size(93, 52)
        Me.CheckBox10.TabIndex = 84
        Me.CheckBox10.Tag = "onoff"
        Me.CheckBox10.Text = "ON/OFF"
        Me.CheckBox10.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.AllowDrop = True
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(6, 76)
        Me.Button4.Margin = New System.Windows.Forms.Padding(1, 1, 1, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(93, 52)
        Me.Button4.TabIndex = 49
        Me.Button4.Tag = ""
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(5, 202)
        Me.Label45.Margin = New System.Windows.Forms.Padding(3, 1, 0, 3)
        Me.Label45.MaximumSize = New System.Drawing.Size(60, 0)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(44, 26)
        Me.Label45.TabIndex = 46
        Me.Label45.Text = "Freq.   Refresh"
        Me.Label45.Visible = False
        '
        'Button1
        '
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(50, 201)
        Me.Button1.Margin = New System.Windows.Forms.Padding(1, 3, 2, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(45, 31)
        Me.Button1.TabIndex = 0
        Me.Button1.Visible = False
        '
        'Frequenza
        '
        Me.Frequenza.Font = New System.Drawing.Font("BankGothic Md BT", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Frequenza.Location = New System.Drawing.Point(39, 211)
        Me.Frequenza.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.Frequenza.Minimum = New Decimal(New Integer() {4, 0, 0, 0})
        Me.Frequenza.Name = "Frequenza"
        Me.Frequenza.Size = New System.Drawing.Size(56, 27)
        Me.Frequenza.TabIndex = 47
        Me.Frequenza.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Frequenza.Value = New Decimal(New Integer() {10, 0, 0, 0})
        Me.Frequenza.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.CheckBox14)
        Me.GroupBox1.Controls.Add(Me.CheckBox13)
        Me.GroupBox1.Controls.Add(Me.CheckBox12)
        Me.GroupBox1.Controls.Add(Me.CheckBox11)
        Me.GroupBox1.Location = New System.Drawing.Point(877, 145)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(106, 291)
        Me.GroupBox1.TabIndex = 82
        Me.GroupBox1.TabStop = False
        '
        'CheckBox14
        '
        Me.CheckBox14.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox14.Checked = True
        Me.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.ForeColor = System.Drawing.Color.Black
        Me.CheckBox14.Image = CType(resources.GetObject("CheckBox14.Image"), System.Drawing.Image)
        Me.CheckBox14.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox14.Location = New System.Drawing.Point(6, 230)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(93, 52)
        Me.CheckBox14.TabIndex = 84
        Me.CheckBox14.Tag = "MonitorInt"
        Me.CheckBox14.Text = "Monitors Integratori Gas"
        Me.CheckBox14.UseVisualStyleBackColor = True
        '
        'CheckBox13
        '
        Me.CheckBox13.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox13.Checked = True
        Me.CheckBox13.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox13.ForeColor = System.Drawing.Color.Black
        Me.CheckBox13.Image = CType(resources.GetObject("CheckBox13.Image"), System.Drawing.Image)
        Me.CheckBox13.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox13.Location = New System.Drawing.Point(6, 156)
        Me.CheckBox13.Name = "CheckBox13"
        Me.CheckBox13.Size = New System.Drawing.Size(93, 52)
        Me.CheckBox13.TabIndex = 83
        Me.CheckBox13.Tag = "Multimonitor"
        Me.CheckBox13.Text = "Multimonitor"
        Me.CheckBox13.UseVisualStyleBackColor = True
        '
        'CheckBox12
        '
        Me.CheckBox12.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox12.Checked = True
        Me.CheckBox12.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox12.ForeColor = System.Drawing.Color.Black
        Me.CheckBox12.Image = CType(resources.GetObject("CheckBox12.Image"), System.Drawing.Image)
        Me.CheckBox12.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox12.Location = New System.Drawing.Point(6, 84)
        Me.CheckBox12.Name = "CheckBox12"
        Me.CheckBox12.Size = New System.Drawing.Size(93, 52)
        Me.CheckBox12.TabIndex = 82
        Me.CheckBox12.Tag = "Oscilloscope"
        Me.CheckBox12.Text = "Oscilloscopio"
        Me.CheckBox12.UseVisualStyleBackColor = True
        '
        'CheckBox11
        '
        Me.CheckBox11.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox11.Checked = True
        Me.CheckBox11.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox11.ForeColor = System.Drawing.Color.Black
        Me.CheckBox11.Image = CType(resources.GetObject("CheckBox11.Image"), System.Drawing.Image)
        Me.CheckBox11.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox11.Location = New System.Drawing.Point(6, 9)
        Me.CheckBox11.Name = "CheckBox11"
        Me.CheckBox11.Size = New System.Drawing.Size(93, 52)
        Me.CheckBox11.TabIndex = 81
        Me.CheckBox11.Tag = "Manometers"
        Me.CheckBox11.Text = "Manometri"
        Me.CheckBox11.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label26)
        Me.GroupBox2.Controls.Add(Me.Label20)
        Me.GroupBox2.Controls.Add(Me.Label21)
        Me.GroupBox2.Controls.Add(Me.Label22)
        Me.GroupBox2.Controls.Add(Me.Label23)
        Me.GroupBox2.Controls.Add(Me.Label24)
        Me.GroupBox2.Controls.Add(Me.Label25)
        Me.GroupBox2.Controls.Add(Me.led_termometro_sk)
        Me.GroupBox2.Controls.Add(Me.led_termometro_ridutt)
        Me.GroupBox2.Controls.Add(Me.e_termometro_sk)
        Me.GroupBox2.Controls.Add(Me.trid_lab)
        Me.GroupBox2.Controls.Add(Me.e_rpm)
        Me.GroupBox2.Controls.Add(Me.led_contagiri)
        Me.GroupBox2.Controls.Add(Me.led_vbatt)
        Me.GroupBox2.Controls.Add(Me.led_termometro_gas)
        Me.GroupBox2.Controls.Add(Me.led_manometro_map)
        Me.GroupBox2.Controls.Add(Me.tgas_lab)
        Me.GroupBox2.Controls.Add(Me.led_manometro_gas)
        Me.GroupBox2.Controls.Add(Me.e_voltmetro_batt)
        Me.GroupBox2.Controls.Add(Me.e_manometro_gas)
        Me.GroupBox2.Controls.Add(Me.e_manometro_map)
        Me.GroupBox2.Controls.Add(Me.CheckBox1)
        Me.GroupBox2.Controls.Add(Me.CheckBox8)
        Me.GroupBox2.Controls.Add(Me.CheckBox7)
        Me.GroupBox2.Controls.Add(Me.CheckBox5)
        Me.GroupBox2.Controls.Add(Me.CheckBox6)
        Me.GroupBox2.Controls.Add(Me.CheckBox2)
        Me.GroupBox2.Controls.Add(Me.CheckBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(2, 1)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(873, 82)
        Me.GroupBox2.TabIndex = 24
        Me.GroupBox2.TabStop = False
        '
        'Label26
        '
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Black
        Me.Label26.Location = New System.Drawing.Point(750, 8)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(108, 34)
        Me.Label26.TabIndex = 20
        Me.Label26.Tag = "RPM"
        Me.Label26.Text = "RPM"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.Red
        Me.Label20.Location = New System.Drawing.Point(8, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(112, 34)
        Me.Label20.TabIndex = 16
        Me.Label20.Tag = "trid"
        Me.Label20.Text = "Temperatura acqua"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.Color.Blue
        Me.Label21.Location = New System.Drawing.Point(122, 8)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(120, 34)
        Me.Label21.TabIndex = 17
        Me.Label21.Tag = "tgas"
        Me.Label21.Text = "Temperatura gas"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(258, 8)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(133, 34)
        Me.Label22.TabIndex = 18
        Me.Label22.Tag = "snamemap"
        Me.Label22.Text = "MAP"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ForeColor = System.Drawing.Color.Gold
        Me.Label23.Location = New System.Drawing.Point(395, 8)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(120, 34)
        Me.Label23.TabIndex = 18
        Me.Label23.Tag = "snamepgas"
        Me.Label23.Text = "Pressione Gas"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label24
        '
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Fuchsia
        Me.Label24.Location = New System.Drawing.Point(545, 8)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(80, 34)
        Me.Label24.TabIndex = 18
        Me.Label24.Tag = "tempsk"
        Me.Label24.Text = "Temperatura ECU"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label25
        '
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.DarkCyan
        Me.Label25.Location = New System.Drawing.Point(627, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(99, 34)
        Me.Label25.TabIndex = 19
        Me.Label25.Tag = "vbatt"
        Me.Label25.Text = "Tensione Batteria"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'led_termometro_sk
        '
        Me.led_termometro_sk.Image = CType(resources.GetObject("led_termometro_sk.Image"), System.Drawing.Image)
        Me.led_termometro_sk.Location = New System.Drawing.Point(530, 44)
        Me.led_termometro_sk.Name = "led_termometro_sk"
        Me.led_termometro_sk.Size = New System.Drawing.Size(15, 18)
        Me.led_termometro_sk.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.led_termometro_sk.TabIndex = 55
        Me.led_termometro_sk.TabStop = False
        '
        'led_termometro_ridutt
        '
        Me.led_termometro_ridutt.BackColor = System.Drawing.Color.Transparent
        Me.led_termometro_ridutt.Image = CType(resources.GetObject("led_termometro_ridutt.Image"), System.Drawing.Image)
        Me.led_termometro_ridutt.Location = New System.Drawing.Point(87, 61)
        Me.led_termometro_ridutt.Name = "led_termometro_ridutt"
        Me.led_termometro_ridutt.Size = New System.Drawing.Size(15, 18)
        Me.led_termometro_ridutt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.led_termometro_ridutt.TabIndex = 15
        Me.led_termometro_ridutt.TabStop = False
        '
        'e_termometro_sk
        '
        Me.e_termometro_sk.BackColor = System.Drawing.Color.GreenYellow
        Me.e_termometro_sk.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.e_termometro_sk.Font = New System.Drawing.Font("LcdD", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.e_termometro_sk.ForeColor = System.Drawing.Color.Black
        Me.e_termometro_sk.Location = New System.Drawing.Point(545, 44)
        Me.e_termometro_sk.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.e_termometro_sk.MaximumSize = New System.Drawing.Size(95, 0)
        Me.e_termometro_sk.Name = "e_termometro_sk"
        Me.e_termometro_sk.Size = New System.Drawing.Size(80, 36)
        Me.e_termometro_sk.TabIndex = 20
        Me.e_termometro_sk.Text = "88.8"
        Me.e_termometro_sk.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'led_contagiri
        '
        Me.led_contagiri.Image = CType(resources.GetObject("led_contagiri.Image"), System.Drawing.Image)
        Me.led_contagiri.Location = New System.Drawing.Point(842, 59)
        Me.led_contagiri.Name = "led_contagiri"
        Me.led_contagiri.Size = New System.Drawing.Size(15, 18)
        Me.led_contagiri.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.led_contagiri.TabIndex = 17
        Me.led_contagiri.TabStop = False
        '
        'led_vbatt
        '
        Me.led_vbatt.Image = CType(resources.GetObject("led_vbatt.Image"), System.Drawing.Image)
        Me.led_vbatt.Location = New System.Drawing.Point(706, 44)
        Me.led_vbatt.Name = "led_vbatt"
        Me.led_vbatt.Size = New System.Drawing.Size(15, 18)
        Me.led_vbatt.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.led_vbatt.TabIndex = 17
        Me.led_vbatt.TabStop = False
        '
        'led_termometro_gas
        '
        Me.led_termometro_gas.Image = CType(resources.GetObject("led_termometro_gas.Image"), System.Drawing.Image)
        Me.led_termometro_gas.Location = New System.Drawing.Point(202, 61)
        Me.led_termometro_gas.Name = "led_termometro_gas"
        Me.led_termometro_gas.Size = New System.Drawing.Size(15, 18)
        Me.led_termometro_gas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.led_termometro_gas.TabIndex = 14
        Me.led_termometro_gas.TabStop = False
        '
        'led_manometro_map
        '
        Me.led_manometro_map.Image = CType(resources.GetObject("led_manometro_map.Image"), System.Drawing.Image)
        Me.led_manometro_map.Location = New System.Drawing.Point(243, 61)
        Me.led_manometro_map.Name = "led_manometro_map"
        Me.led_manometro_map.Size = New System.Drawing.Size(15, 18)
        Me.led_manometro_map.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.led_manometro_map.TabIndex = 16
        Me.led_manometro_map.TabStop = False
        '
        'led_manometro_gas
        '
        Me.led_manometro_gas.Image = CType(resources.GetObject("led_manometro_gas.Image"), System.Drawing.Image)
        Me.led_manometro_gas.Location = New System.Drawing.Point(527, 61)
        Me.led_manometro_gas.Name = "led_manometro_gas"
        Me.led_manometro_gas.Size = New System.Drawing.Size(15, 18)
        Me.led_manometro_gas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.led_manometro_gas.TabIndex = 17
        Me.led_manometro_gas.TabStop = False
        '
        'e_voltmetro_batt
        '
        Me.e_voltmetro_batt.BackColor = System.Drawing.Color.GreenYellow
        Me.e_voltmetro_batt.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.e_voltmetro_batt.Font = New System.Drawing.Font("LcdD", 24.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.e_voltmetro_batt.ForeColor = System.Drawing.Color.Black
        Me.e_voltmetro_batt.Location = New System.Drawing.Point(627, 44)
        Me.e_voltmetro_batt.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.e_voltmetro_batt.MaximumSize = New System.Drawing.Size(95, 0)
        Me.e_voltmetro_batt.Name = "e_voltmetro_batt"
        Me.e_voltmetro_batt.Size = New System.Drawing.Size(80, 36)
        Me.e_voltmetro_batt.TabIndex = 19
        Me.e_voltmetro_batt.Text = "88.8"
        Me.e_voltmetro_batt.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CheckBox1
        '
        Me.CheckBox1.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CheckBox1.Image = CType(resources.GetObject("CheckBox1.Image"), System.Drawing.Image)
        Me.CheckBox1.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox1.Location = New System.Drawing.Point(272, 8)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(120, 34)
        Me.CheckBox1.TabIndex = 46
        Me.CheckBox1.Tag = "snamemap"
        Me.CheckBox1.Text = "MAP"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'CheckBox8
        '
        Me.CheckBox8.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox8.Checked = True
        Me.CheckBox8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox8.ForeColor = System.Drawing.Color.Fuchsia
        Me.CheckBox8.Image = CType(resources.GetObject("CheckBox8.Image"), System.Drawing.Image)
        Me.CheckBox8.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox8.Location = New System.Drawing.Point(526, 8)
        Me.CheckBox8.Name = "CheckBox8"
        Me.CheckBox8.Size = New System.Drawing.Size(99, 34)
        Me.CheckBox8.TabIndex = 52
        Me.CheckBox8.Tag = "tempsk"
        Me.CheckBox8.Text = "Temperatura ECU"
        Me.CheckBox8.UseVisualStyleBackColor = True
        Me.CheckBox8.Visible = False
        '
        'CheckBox7
        '
        Me.CheckBox7.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox7.Checked = True
        Me.CheckBox7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.ForeColor = System.Drawing.Color.Black
        Me.CheckBox7.Image = CType(resources.GetObject("CheckBox7.Image"), System.Drawing.Image)
        Me.CheckBox7.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox7.Location = New System.Drawing.Point(738, 8)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(120, 34)
        Me.CheckBox7.TabIndex = 53
        Me.CheckBox7.Tag = "RPM"
        Me.CheckBox7.Text = "RPM"
        Me.CheckBox7.UseVisualStyleBackColor = True
        Me.CheckBox7.Visible = False
        '
        'CheckBox5
        '
        Me.CheckBox5.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox5.Checked = True
        Me.CheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.ForeColor = System.Drawing.Color.Blue
        Me.CheckBox5.Image = CType(resources.GetObject("CheckBox5.Image"), System.Drawing.Image)
        Me.CheckBox5.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox5.Location = New System.Drawing.Point(122, 8)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(120, 34)
        Me.CheckBox5.TabIndex = 51
        Me.CheckBox5.Tag = "tgas"
        Me.CheckBox5.Text = "Temperatura gas"
        Me.CheckBox5.UseVisualStyleBackColor = True
        Me.CheckBox5.Visible = False
        '
        'CheckBox6
        '
        Me.CheckBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.CheckBox6.Checked = True
        Me.CheckBox6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.ForeColor = System.Drawing.Color.Red
        Me.CheckBox6.Image = CType(resources.GetObject("CheckBox6.Image"), System.Drawing.Image)
        Me.CheckBox6.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox6.Location = New System.Drawing.Point(6, 8)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(116, 34)
        Me.CheckBox6.TabIndex = 50
        Me.CheckBox6.Tag = "trid"
        Me.CheckBox6.Text = "Temperatura acqua"
        Me.CheckBox6.UseVisualStyleBackColor = True
        Me.CheckBox6.Visible = False
        '
        'CheckBox2
        '
        Me.CheckBox2.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox2.Checked = True
        Me.CheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.ForeColor = System.Drawing.Color.Gold
        Me.CheckBox2.Image = CType(resources.GetObject("CheckBox2.Image"), System.Drawing.Image)
        Me.CheckBox2.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox2.Location = New System.Drawing.Point(397, 8)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(120, 34)
        Me.CheckBox2.TabIndex = 47
        Me.CheckBox2.Tag = "snamepgas"
        Me.CheckBox2.Text = "Pressione Gas"
        Me.CheckBox2.UseVisualStyleBackColor = True
        Me.CheckBox2.Visible = False
        '
        'CheckBox3
        '
        Me.CheckBox3.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox3.Checked = True
        Me.CheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.ForeColor = System.Drawing.Color.DarkCyan
        Me.CheckBox3.Image = CType(resources.GetObject("CheckBox3.Image"), System.Drawing.Image)
        Me.CheckBox3.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox3.Location = New System.Drawing.Point(626, 8)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(99, 34)
        Me.CheckBox3.TabIndex = 54
        Me.CheckBox3.Tag = "vbatt"
        Me.CheckBox3.Text = "Tensione Batteria"
        Me.CheckBox3.UseVisualStyleBackColor = True
        Me.CheckBox3.Visible = False
        '
        'frame_display_principale
        '
        Me.frame_display_principale.Controls.Add(Me.Label3)
        Me.frame_display_principale.Location = New System.Drawing.Point(2, 257)
        Me.frame_display_principale.Margin = New System.Windows.Forms.Padding(1, 0, 3, 3)
        Me.frame_display_principale.Name = "frame_display_principale"
        Me.frame_display_principale.Size = New System.Drawing.Size(874, 65)
        Me.frame_display_principale.TabIndex = 20
        Me.frame_display_principale.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.OliveDrab
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("LcdD", 21.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(6, 11)
        Me.Label3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(862, 50)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Main display"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frame_iniezione
        '
        Me.frame_iniezione.BackColor = System.Drawing.Color.Transparent
        Me.frame_iniezione.Controls.Add(Me.Label19)
        Me.frame_iniezione.Controls.Add(Me.Label8)
        Me.frame_iniezione.Controls.Add(Me.Label4)
        Me.frame_iniezione.Controls.Add(Me.Label5)
        Me.frame_iniezione.Controls.Add(Me.Label6)
        Me.frame_iniezione.Controls.Add(Me.Label17)
        Me.frame_iniezione.Controls.Add(Me.Label14)
        Me.frame_iniezione.Controls.Add(Me.Chart2)
        Me.frame_iniezione.Controls.Add(Me.Label11)
        Me.frame_iniezione.Controls.Add(Me.Label10)
        Me.frame_iniezione.Controls.Add(Me.Label2)
        Me.frame_iniezione.Controls.Add(Me.FLabelGas)
        Me.frame_iniezione.Controls.Add(Me.FLabelPet)
        Me.frame_iniezione.Controls.Add(Me.pg1s)
        Me.frame_iniezione.Controls.Add(Me.pp1s)
        Me.frame_iniezione.Controls.Add(Me.g1s)
        Me.frame_iniezione.Controls.Add(Me.g2s)
        Me.frame_iniezione.Controls.Add(Me.g3s)
        Me.frame_iniezione.Controls.Add(Me.g4s)
        Me.frame_iniezione.Controls.Add(Me.g5s)
        Me.frame_iniezione.Controls.Add(Me.g6s)
        Me.frame_iniezione.Controls.Add(Me.g7s)
        Me.frame_iniezione.Controls.Add(Me.g8s)
        Me.frame_iniezione.Controls.Add(Me.pg2s)
        Me.frame_iniezione.Controls.Add(Me.pp2s)
        Me.frame_iniezione.Controls.Add(Me.EMULAB)
        Me.frame_iniezione.Controls.Add(Me.emups)
        Me.frame_iniezione.Controls.Add(Me.EVGS)
        Me.frame_iniezione.Controls.Add(Me.p8s)
        Me.frame_iniezione.Controls.Add(Me.p7s)
        Me.frame_iniezione.Controls.Add(Me.p6s)
        Me.frame_iniezione.Controls.Add(Me.p5s)
        Me.frame_iniezione.Controls.Add(Me.p4s)
        Me.frame_iniezione.Controls.Add(Me.p3s)
        Me.frame_iniezione.Controls.Add(Me.p2s)
        Me.frame_iniezione.Controls.Add(Me.p1s)
        Me.frame_iniezione.Controls.Add(Me.EVGSC)
        Me.frame_iniezione.Controls.Add(Me.c8)
        Me.frame_iniezione.Controls.Add(Me.c7)
        Me.frame_iniezione.Controls.Add(Me.c6)
        Me.frame_iniezione.Controls.Add(Me.c5)
        Me.frame_iniezione.Controls.Add(Me.c4)
        Me.frame_iniezione.Controls.Add(Me.c3)
        Me.frame_iniezione.Controls.Add(Me.c2)
        Me.frame_iniezione.Controls.Add(Me.c1)
        Me.frame_iniezione.Controls.Add(Me.ComboBox1)
        Me.frame_iniezione.Controls.Add(Me.Label1)
        Me.frame_iniezione.Controls.Add(Me.Label15)
        Me.frame_iniezione.Controls.Add(Me.Label13)
        Me.frame_iniezione.Controls.Add(Me.Label12)
        Me.frame_iniezione.Controls.Add(Me.p2sc)
        Me.frame_iniezione.Controls.Add(Me.p1sc)
        Me.frame_iniezione.Controls.Add(Me.monitor_iniezione)
        Me.frame_iniezione.Controls.Add(Me.Label18)
        Me.frame_iniezione.Controls.Add(Me.Label7)
        Me.frame_iniezione.Location = New System.Drawing.Point(2, 319)
        Me.frame_iniezione.Margin = New System.Windows.Forms.Padding(1, 2, 1, 0)
        Me.frame_iniezione.Name = "frame_iniezione"
        Me.frame_iniezione.Size = New System.Drawing.Size(761, 158)
        Me.frame_iniezione.TabIndex = 2
        Me.frame_iniezione.TabStop = False
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(704, 105)
        Me.Label19.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(53, 25)
        Me.Label19.TabIndex = 86
        Me.Label19.Tag = "gastrim"
        Me.Label19.Text = "Integratore gas"
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.GreenYellow
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Font = New System.Drawing.Font("LcdD", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(420, 130)
        Me.Label8.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(61, 23)
        Me.Label8.TabIndex = 79
        Me.Label8.Text = "+88.8"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.GreenYellow
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Font = New System.Drawing.Font("LcdD", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(476, 130)
        Me.Label4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(61, 23)
        Me.Label4.TabIndex = 75
        Me.Label4.Text = "+88%"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.GreenYellow
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Font = New System.Drawing.Font("LcdD", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(532, 130)
        Me.Label5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(61, 23)
        Me.Label5.TabIndex = 76
        Me.Label5.Text = "+88%"
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.GreenYellow
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Font = New System.Drawing.Font("LcdD", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Black
        Me.Label6.Location = New System.Drawing.Point(588, 130)
        Me.Label6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(61, 23)
        Me.Label6.TabIndex = 77
        Me.Label6.Text = "+88%"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(649, 106)
        Me.Label17.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(58, 25)
        Me.Label17.TabIndex = 84
        Me.Label17.Tag = "RPMInt"
        Me.Label17.Text = "Integratore RPM"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(594, 106)
        Me.Label14.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(58, 25)
        Me.Label14.TabIndex = 83
        Me.Label14.Tag = "TempInt"
        Me.Label14.Text = "Integratore Temperatura Gas"
        '
        'Chart2
        '
        Me.Chart2.AllowEdit = False
        Me.Chart2.AngleX = 0
        Me.Chart2.AngleY = 0
        Me.Chart2.AutoScroll = True
        Me.Chart2.AutoScrollMinSize = New System.Drawing.Size(1, 1)
        Me.Chart2.AxesStyle = SysaVo.ChartFX.AxesStyle.Boxed
        Me.Chart2.AxisX.AlternateColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chart2.AxisX.Grid.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chart2.AxisX.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dash
        Me.Chart2.AxisX.Gridlines = True
        Me.Chart2.AxisX.Line.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chart2.AxisX.MinorGrid.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chart2.AxisX.MinorGridlines = True
        Me.Chart2.AxisX.MinorStep = 1
        Me.Chart2.AxisX.Position = SysaVo.ChartFX.AxisPosition.Far
        Me.Chart2.AxisX.Step = 1
        Me.Chart2.AxisX.TextColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chart2.AxisX.Visible = False
        Me.Chart2.AxisY.AlternateColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chart2.AxisY.Grid.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chart2.AxisY.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dot
        Me.Chart2.AxisY.Gridlines = True
        Me.Chart2.AxisY.Line.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chart2.AxisY.Max = 50
        Me.Chart2.AxisY.Min = -50
        Me.Chart2.AxisY.MinorGrid.Color = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chart2.AxisY.MinorGrid.Style = System.Drawing.Drawing2D.DashStyle.Dash
        Me.Chart2.AxisY.MinorGridlines = True
        Me.Chart2.AxisY.MinorStep = 1
        Me.Chart2.AxisY.Staggered = True
        Me.Chart2.AxisY.Step = 1
        Me.Chart2.AxisY.Visible = False
        Me.Chart2.BackColor = System.Drawing.Color.FromArgb(CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer), CType(CType(245, Byte), Integer))
        Me.Chart2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        GradientBackground1.ColorFrom = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        GradientBackground1.ColorTo = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Chart2.BackObject = GradientBackground1
        Me.Chart2.Border = False
        Me.Chart2.BorderEffect = SysaVo.ChartFX.BorderEffect.Plain3d
        ImageBorder2.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ImageBorder2.Type = SysaVo.ChartFX.Borders.ImageBorderType.Frame
        Me.Chart2.BorderObject = ImageBorder2
        Me.Chart2.BottomGap = 4
        Me.Chart2.Chart3D = True
        Me.Chart2.ContextMenus = False
        Me.Chart2.DataEditorObj.Alignment = SysaVo.ChartFX.ToolAlignment.No
        Me.Chart2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Chart2.InsideColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Chart2.LeftGap = 4
        Me.Chart2.LegendBoxObj.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.Chart2.LineWidth = 3
        Me.Chart2.Location = New System.Drawing.Point(417, 8)
        Me.Chart2.Margin = New System.Windows.Forms.Padding(0)
        Me.Chart2.MarkerShape = SysaVo.ChartFX.MarkerShape.None
        Me.Chart2.Name = "Chart2"
        Me.Chart2.PersonalizedFlags = SysaVo.ChartFX.PersonalizedFlags.Legend
        Me.Chart2.PersonalizedName = "tt"
        Me.Chart2.PointLabelAlign = SysaVo.ChartFX.LabelAlign.None
        Me.Chart2.RightGap = 4
        Me.Chart2.ShowTips = False
        Me.Chart2.Size = New System.Drawing.Size(341, 99)
        Me.Chart2.SmoothFlags = SysaVo.ChartFX.SmoothFlags.All
        Me.Chart2.TabIndex = 71
        Me.Chart2.TopGap = 4
        Me.Chart2.View3DDepth = 6
        Me.Chart2.View3DLight = SysaVo.ChartFX.Shadow.Light2
        Me.Chart2.Volume = CType(100, Short)
        Me.Chart2.WallWidth = 0
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(536, 106)
        Me.Label11.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(58, 25)
        Me.Label11.TabIndex = 82
        Me.Label11.Tag = "MapInt"
        Me.Label11.Text = "Integratore Map"
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(480, 106)
        Me.Label10.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 25)
        Me.Label10.TabIndex = 81
        Me.Label10.Tag = "PGasInt"
        Me.Label10.Text = "Integratore Pressione Gas"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(420, 105)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(62, 25)
        Me.Label2.TabIndex = 80
        Me.Label2.Tag = "BaseMapInt"
        Me.Label2.Text = "Integratore Mappa Base"
        '
        'FLabelGas
        '
        Me.FLabelGas.BackColor = System.Drawing.Color.Black
        Me.FLabelGas.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FLabelGas.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.FLabelGas.Location = New System.Drawing.Point(15, 125)
        Me.FLabelGas.Margin = New System.Windows.Forms.Padding(1, 1, 1, 3)
        Me.FLabelGas.Name = "FLabelGas"
        Me.FLabelGas.Size = New System.Drawing.Size(71, 14)
        Me.FLabelGas.TabIndex = 61
        Me.FLabelGas.Tag = "Gas"
        Me.FLabelGas.Text = "-"
        Me.FLabelGas.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FLabelPet
        '
        Me.FLabelPet.BackColor = System.Drawing.Color.Black
        Me.FLabelPet.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FLabelPet.ForeColor = System.Drawing.Color.Red
        Me.FLabelPet.Location = New System.Drawing.Point(15, 112)
        Me.FLabelPet.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.FLabelPet.Name = "FLabelPet"
        Me.FLabelPet.Size = New System.Drawing.Size(71, 14)
        Me.FLabelPet.TabIndex = 35
        Me.FLabelPet.Tag = "Petrol"
        Me.FLabelPet.Text = "-"
        Me.FLabelPet.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pg1s
        '
        Me.pg1s.BackColor = System.Drawing.Color.Black
        Me.pg1s.Image = CType(resources.GetObject("pg1s.Image"), System.Drawing.Image)
        Me.pg1s.Location = New System.Drawing.Point(114, 125)
        Me.pg1s.Margin = New System.Windows.Forms.Padding(3, 0, 1, 3)
        Me.pg1s.Name = "pg1s"
        Me.pg1s.Size = New System.Drawing.Size(16, 14)
        Me.pg1s.TabIndex = 56
        Me.pg1s.TabStop = False
        '
        'pp1s
        '
        Me.pp1s.BackColor = System.Drawing.Color.Black
        Me.pp1s.Image = CType(resources.GetObject("pp1s.Image"), System.Drawing.Image)
        Me.pp1s.Location = New System.Drawing.Point(114, 113)
        Me.pp1s.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.pp1s.Name = "pp1s"
        Me.pp1s.Size = New System.Drawing.Size(17, 17)
        Me.pp1s.TabIndex = 53
        Me.pp1s.TabStop = False
        '
        'g1s
        '
        Me.g1s.BackColor = System.Drawing.Color.Black
        Me.g1s.Image = CType(resources.GetObject("g1s.Image"), System.Drawing.Image)
        Me.g1s.Location = New System.Drawing.Point(149, 125)
        Me.g1s.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.g1s.Name = "g1s"
        Me.g1s.Size = New System.Drawing.Size(16, 13)
        Me.g1s.TabIndex = 38
        Me.g1s.TabStop = False
        '
        'g2s
        '
        Me.g2s.BackColor = System.Drawing.Color.Black
        Me.g2s.Image = CType(resources.GetObject("g2s.Image"), System.Drawing.Image)
        Me.g2s.Location = New System.Drawing.Point(163, 125)
        Me.g2s.Margin = New System.Windows.Forms.Padding(0, 1, 2, 3)
        Me.g2s.Name = "g2s"
        Me.g2s.Size = New System.Drawing.Size(14, 13)
        Me.g2s.TabIndex = 39
        Me.g2s.TabStop = False
        '
        'g3s
        '
        Me.g3s.BackColor = System.Drawing.Color.Black
        Me.g3s.Image = CType(resources.GetObject("g3s.Image"), System.Drawing.Image)
        Me.g3s.Location = New System.Drawing.Point(178, 125)
        Me.g3s.Margin = New System.Windows.Forms.Padding(1, 1, 2, 3)
        Me.g3s.Name = "g3s"
        Me.g3s.Size = New System.Drawing.Size(14, 13)
        Me.g3s.TabIndex = 40
        Me.g3s.TabStop = False
        '
        'g4s
        '
        Me.g4s.BackColor = System.Drawing.Color.Black
        Me.g4s.Image = CType(resources.GetObject("g4s.Image"), System.Drawing.Image)
        Me.g4s.Location = New System.Drawing.Point(192, 125)
        Me.g4s.Margin = New System.Windows.Forms.Padding(1, 1, 2, 3)
        Me.g4s.Name = "g4s"
        Me.g4s.Size = New System.Drawing.Size(14, 13)
        Me.g4s.TabIndex = 41
        Me.g4s.TabStop = False
        '
        'g5s
        '
        Me.g5s.BackColor = System.Drawing.Color.Black
        Me.g5s.Image = CType(resources.GetObject("g5s.Image"), System.Drawing.Image)
        Me.g5s.Location = New System.Drawing.Point(206, 125)
        Me.g5s.Margin = New System.Windows.Forms.Padding(1, 1, 2, 3)
        Me.g5s.Name = "g5s"
        Me.g5s.Size = New System.Drawing.Size(14, 13)
        Me.g5s.TabIndex = 42
        Me.g5s.TabStop = False
        '
        'g6s
        '
        Me.g6s.BackColor = System.Drawing.Color.Black
        Me.g6s.Image = CType(resources.GetObject("g6s.Image"), System.Drawing.Image)
        Me.g6s.Location = New System.Drawing.Point(220, 125)
        Me.g6s.Margin = New System.Windows.Forms.Padding(1, 1, 2, 3)
        Me.g6s.Name = "g6s"
        Me.g6s.Size = New System.Drawing.Size(14, 13)
        Me.g6s.TabIndex = 43
        Me.g6s.TabStop = False
        '
        'g7s
        '
        Me.g7s.BackColor = System.Drawing.Color.Black
        Me.g7s.Image = CType(resources.GetObject("g7s.Image"), System.Drawing.Image)
        Me.g7s.Location = New System.Drawing.Point(234, 125)
        Me.g7s.Margin = New System.Windows.Forms.Padding(1, 1, 2, 3)
        Me.g7s.Name = "g7s"
        Me.g7s.Size = New System.Drawing.Size(14, 13)
        Me.g7s.TabIndex = 44
        Me.g7s.TabStop = False
        '
        'g8s
        '
        Me.g8s.BackColor = System.Drawing.Color.Black
        Me.g8s.Image = CType(resources.GetObject("g8s.Image"), System.Drawing.Image)
        Me.g8s.Location = New System.Drawing.Point(248, 125)
        Me.g8s.Margin = New System.Windows.Forms.Padding(1, 1, 2, 3)
        Me.g8s.Name = "g8s"
        Me.g8s.Size = New System.Drawing.Size(14, 13)
        Me.g8s.TabIndex = 45
        Me.g8s.TabStop = False
        '
        'pg2s
        '
        Me.pg2s.BackColor = System.Drawing.Color.Black
        Me.pg2s.Image = CType(resources.GetObject("pg2s.Image"), System.Drawing.Image)
        Me.pg2s.Location = New System.Drawing.Point(130, 125)
        Me.pg2s.Margin = New System.Windows.Forms.Padding(1, 0, 2, 3)
        Me.pg2s.Name = "pg2s"
        Me.pg2s.Size = New System.Drawing.Size(16, 14)
        Me.pg2s.TabIndex = 57
        Me.pg2s.TabStop = False
        '
        'pp2s
        '
        Me.pp2s.BackColor = System.Drawing.Color.Black
        Me.pp2s.Image = CType(resources.GetObject("pp2s.Image"), System.Drawing.Image)
        Me.pp2s.Location = New System.Drawing.Point(130, 113)
        Me.pp2s.Margin = New System.Windows.Forms.Padding(1, 0, 2, 1)
        Me.pp2s.Name = "pp2s"
        Me.pp2s.Size = New System.Drawing.Size(16, 23)
        Me.pp2s.TabIndex = 54
        Me.pp2s.TabStop = False
        '
        'EMULAB
        '
        Me.EMULAB.AutoSize = True
        Me.EMULAB.BackColor = System.Drawing.Color.Black
        Me.EMULAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EMULAB.ForeColor = System.Drawing.Color.White
        Me.EMULAB.Location = New System.Drawing.Point(78, 99)
        Me.EMULAB.Margin = New System.Windows.Forms.Padding(0, 1, 0, 1)
        Me.EMULAB.Name = "EMULAB"
        Me.EMULAB.Size = New System.Drawing.Size(34, 13)
        Me.EMULAB.TabIndex = 60
        Me.EMULAB.Text = "EMU"
        '
        'emups
        '
        Me.emups.BackColor = System.Drawing.Color.Black
        Me.emups.Image = CType(resources.GetObject("emups.Image"), System.Drawing.Image)
        Me.emups.Location = New System.Drawing.Point(86, 113)
        Me.emups.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.emups.Name = "emups"
        Me.emups.Size = New System.Drawing.Size(14, 13)
        Me.emups.TabIndex = 59
        Me.emups.TabStop = False
        '
        'EVGS
        '
        Me.EVGS.BackColor = System.Drawing.Color.Black
        Me.EVGS.Image = CType(resources.GetObject("EVGS.Image"), System.Drawing.Image)
        Me.EVGS.Location = New System.Drawing.Point(270, 125)
        Me.EVGS.Margin = New System.Windows.Forms.Padding(3, 0, 1, 3)
        Me.EVGS.Name = "EVGS"
        Me.EVGS.Size = New System.Drawing.Size(14, 13)
        Me.EVGS.TabIndex = 58
        Me.EVGS.TabStop = False
        '
        'p8s
        '
        Me.p8s.BackColor = System.Drawing.Color.Black
        Me.p8s.Image = CType(resources.GetObject("p8s.Image"), System.Drawing.Image)
        Me.p8s.Location = New System.Drawing.Point(248, 113)
        Me.p8s.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.p8s.Name = "p8s"
        Me.p8s.Size = New System.Drawing.Size(18, 23)
        Me.p8s.TabIndex = 52
        Me.p8s.TabStop = False
        '
        'p7s
        '
        Me.p7s.BackColor = System.Drawing.Color.Black
        Me.p7s.Image = CType(resources.GetObject("p7s.Image"), System.Drawing.Image)
        Me.p7s.Location = New System.Drawing.Point(234, 113)
        Me.p7s.Margin = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.p7s.Name = "p7s"
        Me.p7s.Size = New System.Drawing.Size(29, 23)
        Me.p7s.TabIndex = 51
        Me.p7s.TabStop = False
        '
        'p6s
        '
        Me.p6s.BackColor = System.Drawing.Color.Black
        Me.p6s.Image = CType(resources.GetObject("p6s.Image"), System.Drawing.Image)
        Me.p6s.Location = New System.Drawing.Point(220, 113)
        Me.p6s.Margin = New System.Windows.Forms.Padding(0)
        Me.p6s.Name = "p6s"
        Me.p6s.Size = New System.Drawing.Size(29, 23)
        Me.p6s.TabIndex = 50
        Me.p6s.TabStop = False
        '
        'p5s
        '
        Me.p5s.BackColor = System.Drawing.Color.Black
        Me.p5s.Image = CType(resources.GetObject("p5s.Image"), System.Drawing.Image)
        Me.p5s.Location = New System.Drawing.Point(206, 113)
        Me.p5s.Margin = New System.Windows.Forms.Padding(0)
        Me.p5s.Name = "p5s"
        Me.p5s.Size = New System.Drawing.Size(29, 23)
        Me.p5s.TabIndex = 49
        Me.p5s.TabStop = False
        '
        'p4s
        '
        Me.p4s.BackColor = System.Drawing.Color.Black
        Me.p4s.Image = CType(resources.GetObject("p4s.Image"), System.Drawing.Image)
        Me.p4s.Location = New System.Drawing.Point(192, 113)
        Me.p4s.Margin = New System.Windows.Forms.Padding(0)
        Me.p4s.Name = "p4s"
        Me.p4s.Size = New System.Drawing.Size(29, 23)
        Me.p4s.TabIndex = 48
        Me.p4s.TabStop = False
        '
        'p3s
        '
        Me.p3s.BackColor = System.Drawing.Color.Black
        Me.p3s.Image = CType(resources.GetObject("p3s.Image"), System.Drawing.Image)
        Me.p3s.Location = New System.Drawing.Point(178, 113)
        Me.p3s.Margin = New System.Windows.Forms.Padding(1, 0, 0, 0)
        Me.p3s.Name = "p3s"
        Me.p3s.Size = New System.Drawing.Size(29, 23)
        Me.p3s.TabIndex = 47
        Me.p3s.TabStop = False
        '
        'p2s
        '
        Me.p2s.BackColor = System.Drawing.Color.Black
        Me.p2s.Image = CType(resources.GetObject("p2s.Image"), System.Drawing.Image)
        Me.p2s.Location = New System.Drawing.Point(163, 113)
        Me.p2s.Margin = New System.Windows.Forms.Padding(0)
        Me.p2s.Name = "p2s"
        Me.p2s.Size = New System.Drawing.Size(29, 23)
        Me.p2s.TabIndex = 46
        Me.p2s.TabStop = False
        '
        'p1s
        '
        Me.p1s.BackColor = System.Drawing.Color.Black
        Me.p1s.Image = CType(resources.GetObject("p1s.Image"), System.Drawing.Image)
        Me.p1s.Location = New System.Drawing.Point(149, 113)
        Me.p1s.Margin = New System.Windows.Forms.Padding(2, 0, 0, 0)
        Me.p1s.Name = "p1s"
        Me.p1s.Size = New System.Drawing.Size(29, 23)
        Me.p1s.TabIndex = 40
        Me.p1s.TabStop = False
        '
        'EVGSC
        '
        Me.EVGSC.AutoSize = True
        Me.EVGSC.BackColor = System.Drawing.Color.Black
        Me.EVGSC.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.EVGSC.ForeColor = System.Drawing.Color.White
        Me.EVGSC.Location = New System.Drawing.Point(264, 99)
        Me.EVGSC.Margin = New System.Windows.Forms.Padding(0, 1, 1, 1)
        Me.EVGSC.Name = "EVGSC"
        Me.EVGSC.Size = New System.Drawing.Size(23, 13)
        Me.EVGSC.TabIndex = 37
        Me.EVGSC.Text = "EV"
        '
        'c8
        '
        Me.c8.AutoSize = True
        Me.c8.BackColor = System.Drawing.Color.Black
        Me.c8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c8.ForeColor = System.Drawing.Color.White
        Me.c8.Location = New System.Drawing.Point(248, 99)
        Me.c8.Margin = New System.Windows.Forms.Padding(1, 2, 2, 1)
        Me.c8.Name = "c8"
        Me.c8.Size = New System.Drawing.Size(14, 13)
        Me.c8.TabIndex = 26
        Me.c8.Text = "8"
        '
        'c7
        '
        Me.c7.AutoSize = True
        Me.c7.BackColor = System.Drawing.Color.Black
        Me.c7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c7.ForeColor = System.Drawing.Color.White
        Me.c7.Location = New System.Drawing.Point(234, 99)
        Me.c7.Margin = New System.Windows.Forms.Padding(1, 2, 1, 1)
        Me.c7.Name = "c7"
        Me.c7.Size = New System.Drawing.Size(14, 13)
        Me.c7.TabIndex = 25
        Me.c7.Text = "7"
        '
        'c6
        '
        Me.c6.AutoSize = True
        Me.c6.BackColor = System.Drawing.Color.Black
        Me.c6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c6.ForeColor = System.Drawing.Color.White
        Me.c6.Location = New System.Drawing.Point(221, 99)
        Me.c6.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.c6.Name = "c6"
        Me.c6.Size = New System.Drawing.Size(14, 13)
        Me.c6.TabIndex = 24
        Me.c6.Text = "6"
        '
        'c5
        '
        Me.c5.AutoSize = True
        Me.c5.BackColor = System.Drawing.Color.Black
        Me.c5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c5.ForeColor = System.Drawing.Color.White
        Me.c5.Location = New System.Drawing.Point(207, 99)
        Me.c5.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.c5.Name = "c5"
        Me.c5.Size = New System.Drawing.Size(14, 13)
        Me.c5.TabIndex = 23
        Me.c5.Text = "5"
        '
        'c4
        '
        Me.c4.AutoSize = True
        Me.c4.BackColor = System.Drawing.Color.Black
        Me.c4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c4.ForeColor = System.Drawing.Color.White
        Me.c4.Location = New System.Drawing.Point(192, 99)
        Me.c4.Margin = New System.Windows.Forms.Padding(1, 3, 2, 1)
        Me.c4.Name = "c4"
        Me.c4.Size = New System.Drawing.Size(14, 13)
        Me.c4.TabIndex = 22
        Me.c4.Text = "4"
        '
        'c3
        '
        Me.c3.AutoSize = True
        Me.c3.BackColor = System.Drawing.Color.Black
        Me.c3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c3.ForeColor = System.Drawing.Color.White
        Me.c3.Location = New System.Drawing.Point(178, 99)
        Me.c3.Margin = New System.Windows.Forms.Padding(1)
        Me.c3.Name = "c3"
        Me.c3.Size = New System.Drawing.Size(14, 13)
        Me.c3.TabIndex = 21
        Me.c3.Text = "3"
        '
        'c2
        '
        Me.c2.AutoSize = True
        Me.c2.BackColor = System.Drawing.Color.Black
        Me.c2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c2.ForeColor = System.Drawing.Color.White
        Me.c2.Location = New System.Drawing.Point(164, 99)
        Me.c2.Margin = New System.Windows.Forms.Padding(1, 1, 2, 1)
        Me.c2.Name = "c2"
        Me.c2.Size = New System.Drawing.Size(14, 13)
        Me.c2.TabIndex = 20
        Me.c2.Text = "2"
        '
        'c1
        '
        Me.c1.AutoSize = True
        Me.c1.BackColor = System.Drawing.Color.Black
        Me.c1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.c1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.c1.ForeColor = System.Drawing.Color.White
        Me.c1.Location = New System.Drawing.Point(150, 99)
        Me.c1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 1)
        Me.c1.Name = "c1"
        Me.c1.Size = New System.Drawing.Size(14, 13)
        Me.c1.TabIndex = 9
        Me.c1.Text = "1"
        '
        'ComboBox1
        '
        Me.ComboBox1.BackColor = System.Drawing.Color.Black
        Me.ComboBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.Red
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(303, 115)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(102, 24)
        Me.ComboBox1.TabIndex = 19
        Me.ComboBox1.Tag = "comboinj"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Black
        Me.Label1.Font = New System.Drawing.Font("LcdD", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(8, 49)
        Me.Label1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 19)
        Me.Label1.TabIndex = 12
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.BackColor = System.Drawing.Color.Black
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(356, 93)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(0, 13)
        Me.Label15.TabIndex = 9
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.GreenYellow
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label13.Font = New System.Drawing.Font("LcdD", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(17, 69)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(64, 26)
        Me.Label13.TabIndex = 7
        Me.Label13.Text = "88.8"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.GreenYellow
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label12.Font = New System.Drawing.Font("LcdD", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.Black
        Me.Label12.Location = New System.Drawing.Point(17, 32)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 26)
        Me.Label12.TabIndex = 6
        Me.Label12.Text = "88.8"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'p2sc
        '
        Me.p2sc.BackColor = System.Drawing.Color.Black
        Me.p2sc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p2sc.ForeColor = System.Drawing.Color.White
        Me.p2sc.Location = New System.Drawing.Point(125, 99)
        Me.p2sc.Margin = New System.Windows.Forms.Padding(0, 0, 1, 1)
        Me.p2sc.Name = "p2sc"
        Me.p2sc.Size = New System.Drawing.Size(35, 24)
        Me.p2sc.TabIndex = 37
        Me.p2sc.Text = "+2 "
        '
        'p1sc
        '
        Me.p1sc.BackColor = System.Drawing.Color.Black
        Me.p1sc.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.p1sc.ForeColor = System.Drawing.Color.White
        Me.p1sc.Location = New System.Drawing.Point(110, 99)
        Me.p1sc.Margin = New System.Windows.Forms.Padding(1, 3, 1, 1)
        Me.p1sc.Name = "p1sc"
        Me.p1sc.Size = New System.Drawing.Size(36, 13)
        Me.p1sc.TabIndex = 34
        Me.p1sc.Text = "+1"
        '
        'monitor_iniezione
        '
        Me.monitor_iniezione.AllowEdit = False
        Me.monitor_iniezione.AngleX = 0
        Me.monitor_iniezione.AngleY = 0
        Me.monitor_iniezione.AutoScroll = True
        Me.monitor_iniezione.AxesStyle = SysaVo.ChartFX.AxesStyle.Boxed
        Me.monitor_iniezione.AxisX.Gridlines = True
        Me.monitor_iniezione.AxisX.Max = 300
        Me.monitor_iniezione.AxisX.Min = 0
        Me.monitor_iniezione.AxisX.MinorGridlines = True
        Me.monitor_iniezione.AxisX.Position = SysaVo.ChartFX.AxisPosition.Far
        Me.monitor_iniezione.AxisX.Step = 1
        Me.monitor_iniezione.AxisX.Visible = False
        Me.monitor_iniezione.AxisY.Gridlines = True
        Me.monitor_iniezione.AxisY.Max = 10
        Me.monitor_iniezione.AxisY.Min = 0
        Me.monitor_iniezione.AxisY.MinorGridlines = True
        Me.monitor_iniezione.AxisY.MinorTickMark = SysaVo.ChartFX.TickMark.None
        Me.monitor_iniezione.AxisY.Visible = False
        Me.monitor_iniezione.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.monitor_iniezione.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.monitor_iniezione.Border = False
        Me.monitor_iniezione.BorderColor = System.Drawing.Color.Red
        Me.monitor_iniezione.BorderEffect = SysaVo.ChartFX.BorderEffect.Etched
        ImageBorder3.Color = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        ImageBorder3.Type = SysaVo.ChartFX.Borders.ImageBorderType.Frame
        Me.monitor_iniezione.BorderObject = ImageBorder3
        Me.monitor_iniezione.BottomGap = 2
        Me.monitor_iniezione.ContextMenus = False
        Me.monitor_iniezione.DataEditorObj.BackColor = System.Drawing.Color.White
        Me.monitor_iniezione.DataEditorObj.BackColorData = System.Drawing.Color.White
        Me.monitor_iniezione.DataEditorObj.BackColorDataAlternate = System.Drawing.Color.White
        Me.monitor_iniezione.DataEditorObj.BackColorHeader = System.Drawing.Color.White
        Me.monitor_iniezione.DataEditorObj.HorizontalGridColor = System.Drawing.Color.White
        Me.monitor_iniezione.Gallery = SysaVo.ChartFX.Gallery.Lines
        Me.monitor_iniezione.InsideColor = System.Drawing.Color.Black
        Me.monitor_iniezione.LeftGap = 2
        Me.monitor_iniezione.LegendBoxObj.Alignment = SysaVo.ChartFX.ToolAlignment.Near
        Me.monitor_iniezione.LegendBoxObj.BackColor = System.Drawing.Color.White
        Me.monitor_iniezione.LegendBoxObj.Docked = SysaVo.ChartFX.Docked.Top_Left
        Me.monitor_iniezione.LegendBoxObj.TextColor = System.Drawing.Color.White
        Me.monitor_iniezione.Location = New System.Drawing.Point(4, 6)
        Me.monitor_iniezione.Margin = New System.Windows.Forms.Padding(0)
        Me.monitor_iniezione.MarkerShape = SysaVo.ChartFX.MarkerShape.None
        Me.monitor_iniezione.Name = "monitor_iniezione"
        Me.monitor_iniezione.NValues = 300
        Me.monitor_iniezione.PersonalizedName = ""
        Me.monitor_iniezione.PointLabelAlign = SysaVo.ChartFX.LabelAlign.None
        Me.monitor_iniezione.RightGap = 2
        SeriesAttributes1.AlternateColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        SeriesAttributes1.Color = System.Drawing.Color.Red
        SeriesAttributes2.Color = System.Drawing.Color.Lime
        Me.monitor_iniezione.Series.AddRange(New SysaVo.ChartFX.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2})
        Me.monitor_iniezione.SerLegBoxObj.AutoSize = False
        Me.monitor_iniezione.SerLegBoxObj.Docked = SysaVo.ChartFX.Docked.Top_Left
        Me.monitor_iniezione.SerLegBoxObj.Height = 0
        Me.monitor_iniezione.SerLegBoxObj.TextColor = System.Drawing.Color.White
        Me.monitor_iniezione.SerLegBoxObj.Width = 0
        Me.monitor_iniezione.ShowTips = False
        Me.monitor_iniezione.Size = New System.Drawing.Size(411, 146)
        Me.monitor_iniezione.TabIndex = 63
        Me.monitor_iniezione.Tag = "injmonitor"
        Me.monitor_iniezione.TopGap = 2
        Me.monitor_iniezione.View3DLight = SysaVo.ChartFX.Shadow.None
        Me.monitor_iniezione.Volume = CType(100, Short)
        Me.monitor_iniezione.WallWidth = 1
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.GreenYellow
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label18.Font = New System.Drawing.Font("LcdD", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.Black
        Me.Label18.Location = New System.Drawing.Point(644, 129)
        Me.Label18.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(61, 23)
        Me.Label18.TabIndex = 85
        Me.Label18.Text = "+88%"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.GreenYellow
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Font = New System.Drawing.Font("LcdD", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(699, 129)
        Me.Label7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 23)
        Me.Label7.TabIndex = 78
        Me.Label7.Text = "+88%"
        '
        'load_frame
        '
        Me.load_frame.BackColor = System.Drawing.Color.LightSlateGray
        Me.load_frame.Controls.Add(Messaggio_caricamentoi)
        Me.load_frame.Controls.Add(Me.LogoBox)
        Me.load_frame.Location = New System.Drawing.Point(0, -5)
        Me.load_frame.Name = "load_frame"
        Me.load_frame.Size = New System.Drawing.Size(985, 653)
        Me.load_frame.TabIndex = 29
        Me.load_frame.TabStop = False
        '
        'LogoBox
        '
        Me.LogoBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogoBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.LogoBox.Location = New System.Drawing.Point(375, 220)
        Me.LogoBox.Margin = New System.Windows.Forms.Padding(0)
        Me.LogoBox.Name = "LogoBox"
        Me.LogoBox.Padding = New System.Windows.Forms.Padding(4)
        Me.LogoBox.Size = New System.Drawing.Size(206, 102)
        Me.LogoBox.TabIndex = 34
        Me.LogoBox.TabStop = False
        '
        'HelpProvider1
        '
        '
        'RentaDex_RTMonitor
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(985, 672)
        Me.Controls.Add(Me.frame_rtm)
        Me.Controls.Add(Me.barra_stato)
        Me.Controls.Add(Me.load_frame)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RentaDex_RTMonitor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.frame_monitor.ResumeLayout(False)
        Me.frame_monitor.PerformLayout()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frame_commutatore.ResumeLayout(False)
        Me.frame_commutatore.PerformLayout()
        Me.Panel4.ResumeLayout(False)
        CType(Me.v4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.v3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        CType(Me.vs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rs, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.v2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.v1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.r1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frame_manometri.ResumeLayout(False)
        CType(Me.def, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.StatusBarPanel3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frame_rtm.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.Frequenza, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.led_termometro_sk, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.led_termometro_ridutt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.led_contagiri, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.led_vbatt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.led_termometro_gas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.led_manometro_map, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.led_manometro_gas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frame_display_principale.ResumeLayout(False)
        Me.frame_iniezione.ResumeLayout(False)
        Me.frame_iniezione.PerformLayout()
        CType(Me.pg1s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pp1s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g1s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g2s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g3s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g4s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g5s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g6s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g7s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.g8s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pg2s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pp2s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.emups, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EVGS, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p8s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p7s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p6s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p5s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p4s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p3s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p2s, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p1s, System.ComponentModel.ISupportInitialize).EndInit()
        Me.load_frame.ResumeLayout(False)
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class

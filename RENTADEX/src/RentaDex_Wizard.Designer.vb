<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
 Partial Class RentaDex_Wizard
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
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RentaDex_Wizard))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label22 = New System.Windows.Forms.Label
        Me.Button3 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.pb8 = New System.Windows.Forms.PictureBox
        Me.l8 = New System.Windows.Forms.Label
        Me.pb7 = New System.Windows.Forms.PictureBox
        Me.l7 = New System.Windows.Forms.Label
        Me.pb6 = New System.Windows.Forms.PictureBox
        Me.l6 = New System.Windows.Forms.Label
        Me.pb5 = New System.Windows.Forms.PictureBox
        Me.l5 = New System.Windows.Forms.Label
        Me.pb4 = New System.Windows.Forms.PictureBox
        Me.l4 = New System.Windows.Forms.Label
        Me.pb3 = New System.Windows.Forms.PictureBox
        Me.l3 = New System.Windows.Forms.Label
        Me.pb1 = New System.Windows.Forms.PictureBox
        Me.l1 = New System.Windows.Forms.Label
        Me.pb2 = New System.Windows.Forms.PictureBox
        Me.l2 = New System.Windows.Forms.Label
        Me.l9 = New System.Windows.Forms.Label
        Me.l10 = New System.Windows.Forms.Label
        Me.pb10 = New System.Windows.Forms.PictureBox
        Me.pb9 = New System.Windows.Forms.PictureBox
        Me.pb11 = New System.Windows.Forms.PictureBox
        Me.l11 = New System.Windows.Forms.Label
        Me.frame_auto = New System.Windows.Forms.GroupBox
        Me.frame_inst = New System.Windows.Forms.GroupBox
        Me.PictureBox26 = New System.Windows.Forms.PictureBox
        Me.Label28 = New System.Windows.Forms.Label
        Me.TextBox15 = New System.Windows.Forms.TextBox
        Me.PictureBox20 = New System.Windows.Forms.PictureBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.Label21 = New System.Windows.Forms.Label
        Me.PictureBox10 = New System.Windows.Forms.PictureBox
        Me.PictureBox9 = New System.Windows.Forms.PictureBox
        Me.PictureBox8 = New System.Windows.Forms.PictureBox
        Me.PictureBox7 = New System.Windows.Forms.PictureBox
        Me.PictureBox6 = New System.Windows.Forms.PictureBox
        Me.PictureBox5 = New System.Windows.Forms.PictureBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.cngopt = New System.Windows.Forms.RadioButton
        Me.lpgopt = New System.Windows.Forms.RadioButton
        Me.PictureBox4 = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.PictureBox18 = New System.Windows.Forms.PictureBox
        Me.PictureBox19 = New System.Windows.Forms.PictureBox
        Me.PictureBox11 = New System.Windows.Forms.PictureBox
        Me.PictureBox17 = New System.Windows.Forms.PictureBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.Label25 = New System.Windows.Forms.Label
        Me.Label26 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.TextBox11 = New System.Windows.Forms.TextBox
        Me.TextBox12 = New System.Windows.Forms.TextBox
        Me.TextBox13 = New System.Windows.Forms.TextBox
        Me.TextBox14 = New System.Windows.Forms.TextBox
        Me.PictureBox16 = New System.Windows.Forms.PictureBox
        Me.Label23 = New System.Windows.Forms.Label
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.PictureBox15 = New System.Windows.Forms.PictureBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.pb8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pb11, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.frame_auto.SuspendLayout()
        Me.frame_inst.SuspendLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.pb8)
        Me.GroupBox1.Controls.Add(Me.l8)
        Me.GroupBox1.Controls.Add(Me.pb7)
        Me.GroupBox1.Controls.Add(Me.l7)
        Me.GroupBox1.Controls.Add(Me.pb6)
        Me.GroupBox1.Controls.Add(Me.l6)
        Me.GroupBox1.Controls.Add(Me.pb5)
        Me.GroupBox1.Controls.Add(Me.l5)
        Me.GroupBox1.Controls.Add(Me.pb4)
        Me.GroupBox1.Controls.Add(Me.l4)
        Me.GroupBox1.Controls.Add(Me.pb3)
        Me.GroupBox1.Controls.Add(Me.l3)
        Me.GroupBox1.Controls.Add(Me.pb1)
        Me.GroupBox1.Controls.Add(Me.l1)
        Me.GroupBox1.Controls.Add(Me.pb2)
        Me.GroupBox1.Controls.Add(Me.l2)
        Me.GroupBox1.Controls.Add(Me.l9)
        Me.GroupBox1.Controls.Add(Me.l10)
        Me.GroupBox1.Controls.Add(Me.pb10)
        Me.GroupBox1.Controls.Add(Me.pb9)
        Me.GroupBox1.Controls.Add(Me.pb11)
        Me.GroupBox1.Controls.Add(Me.l11)
        Me.GroupBox1.Controls.Add(Me.frame_auto)
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.Label20)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(617, 456)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        '
        'Label22
        '
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.DimGray
        Me.Label22.Location = New System.Drawing.Point(144, 410)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(328, 37)
        Me.Label22.TabIndex = 4
        Me.Label22.Text = "Avvio"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button3
        '
        Me.Button3.Enabled = False
        Me.Button3.Location = New System.Drawing.Point(7, 407)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(128, 43)
        Me.Button3.TabIndex = 3
        Me.Button3.Tag = "BackButton"
        Me.Button3.Text = "< Indietro"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(483, 407)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(128, 43)
        Me.Button2.TabIndex = 2
        Me.Button2.Tag = "ForwardButton"
        Me.Button2.Text = "Avanti >"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 24.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(6, 11)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(316, 37)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = "WizardTitle"
        Me.Label1.Text = "Installazione Guidata"
        '
        'pb8
        '
        Me.pb8.Location = New System.Drawing.Point(8, 259)
        Me.pb8.Name = "pb8"
        Me.pb8.Size = New System.Drawing.Size(22, 21)
        Me.pb8.TabIndex = 25
        Me.pb8.TabStop = False
        '
        'l8
        '
        Me.l8.AutoSize = True
        Me.l8.Location = New System.Drawing.Point(35, 264)
        Me.l8.Name = "l8"
        Me.l8.Size = New System.Drawing.Size(93, 13)
        Me.l8.TabIndex = 24
        Me.l8.Tag = "AcousticSupport"
        Me.l8.Text = "Supporto acustico"
        '
        'pb7
        '
        Me.pb7.Location = New System.Drawing.Point(8, 233)
        Me.pb7.Name = "pb7"
        Me.pb7.Size = New System.Drawing.Size(22, 21)
        Me.pb7.TabIndex = 23
        Me.pb7.TabStop = False
        '
        'l7
        '
        Me.l7.AutoSize = True
        Me.l7.Location = New System.Drawing.Point(35, 238)
        Me.l7.Name = "l7"
        Me.l7.Size = New System.Drawing.Size(83, 13)
        Me.l7.TabIndex = 22
        Me.l7.Tag = "LevelSensor"
        Me.l7.Text = "Indicatore livello"
        '
        'pb6
        '
        Me.pb6.Location = New System.Drawing.Point(8, 206)
        Me.pb6.Name = "pb6"
        Me.pb6.Size = New System.Drawing.Size(22, 21)
        Me.pb6.TabIndex = 21
        Me.pb6.TabStop = False
        '
        'l6
        '
        Me.l6.AutoSize = True
        Me.l6.Location = New System.Drawing.Point(35, 211)
        Me.l6.Name = "l6"
        Me.l6.Size = New System.Drawing.Size(69, 13)
        Me.l6.TabIndex = 20
        Me.l6.Tag = "Switching"
        Me.l6.Text = "Commutatore"
        '
        'pb5
        '
        Me.pb5.Location = New System.Drawing.Point(8, 180)
        Me.pb5.Name = "pb5"
        Me.pb5.Size = New System.Drawing.Size(22, 21)
        Me.pb5.TabIndex = 19
        Me.pb5.TabStop = False
        '
        'l5
        '
        Me.l5.AutoSize = True
        Me.l5.Location = New System.Drawing.Point(35, 185)
        Me.l5.Name = "l5"
        Me.l5.Size = New System.Drawing.Size(64, 13)
        Me.l5.TabIndex = 18
        Me.l5.Tag = "Sensors"
        Me.l5.Text = "Sensoristica"
        '
        'pb4
        '
        Me.pb4.Location = New System.Drawing.Point(8, 154)
        Me.pb4.Name = "pb4"
        Me.pb4.Size = New System.Drawing.Size(22, 21)
        Me.pb4.TabIndex = 17
        Me.pb4.TabStop = False
        '
        'l4
        '
        Me.l4.AutoSize = True
        Me.l4.Location = New System.Drawing.Point(35, 159)
        Me.l4.Name = "l4"
        Me.l4.Size = New System.Drawing.Size(67, 13)
        Me.l4.TabIndex = 16
        Me.l4.Tag = "GasInjector"
        Me.l4.Text = "Iniettore Gas"
        '
        'pb3
        '
        Me.pb3.Location = New System.Drawing.Point(8, 127)
        Me.pb3.Name = "pb3"
        Me.pb3.Size = New System.Drawing.Size(22, 21)
        Me.pb3.TabIndex = 15
        Me.pb3.TabStop = False
        '
        'l3
        '
        Me.l3.AutoSize = True
        Me.l3.Location = New System.Drawing.Point(35, 132)
        Me.l3.Name = "l3"
        Me.l3.Size = New System.Drawing.Size(77, 13)
        Me.l3.TabIndex = 14
        Me.l3.Tag = "Channels"
        Me.l3.Text = "Canalizzazione"
        '
        'pb1
        '
        Me.pb1.Location = New System.Drawing.Point(8, 73)
        Me.pb1.Name = "pb1"
        Me.pb1.Size = New System.Drawing.Size(22, 21)
        Me.pb1.TabIndex = 13
        Me.pb1.TabStop = False
        '
        'l1
        '
        Me.l1.AutoSize = True
        Me.l1.Location = New System.Drawing.Point(35, 78)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(62, 13)
        Me.l1.TabIndex = 12
        Me.l1.Tag = "Car"
        Me.l1.Text = "Autovettura"
        '
        'pb2
        '
        Me.pb2.Location = New System.Drawing.Point(8, 100)
        Me.pb2.Name = "pb2"
        Me.pb2.Size = New System.Drawing.Size(22, 21)
        Me.pb2.TabIndex = 11
        Me.pb2.TabStop = False
        '
        'l2
        '
        Me.l2.AutoSize = True
        Me.l2.Location = New System.Drawing.Point(35, 105)
        Me.l2.Name = "l2"
        Me.l2.Size = New System.Drawing.Size(61, 13)
        Me.l2.TabIndex = 10
        Me.l2.Tag = "FittingData"
        Me.l2.Text = "Fitting Data"
        '
        'l9
        '
        Me.l9.AutoSize = True
        Me.l9.Location = New System.Drawing.Point(35, 290)
        Me.l9.Name = "l9"
        Me.l9.Size = New System.Drawing.Size(57, 13)
        Me.l9.TabIndex = 27
        Me.l9.Tag = "Calibration"
        Me.l9.Text = "Calibratura"
        '
        'l10
        '
        Me.l10.AutoSize = True
        Me.l10.Location = New System.Drawing.Point(35, 317)
        Me.l10.Name = "l10"
        Me.l10.Size = New System.Drawing.Size(63, 13)
        Me.l10.TabIndex = 29
        Me.l10.Tag = "Saving"
        Me.l10.Text = "Salvataggio"
        '
        'pb10
        '
        Me.pb10.Location = New System.Drawing.Point(8, 312)
        Me.pb10.Name = "pb10"
        Me.pb10.Size = New System.Drawing.Size(22, 21)
        Me.pb10.TabIndex = 30
        Me.pb10.TabStop = False
        '
        'pb9
        '
        Me.pb9.Location = New System.Drawing.Point(8, 285)
        Me.pb9.Name = "pb9"
        Me.pb9.Size = New System.Drawing.Size(22, 21)
        Me.pb9.TabIndex = 28
        Me.pb9.TabStop = False
        '
        'pb11
        '
        Me.pb11.Location = New System.Drawing.Point(8, 339)
        Me.pb11.Name = "pb11"
        Me.pb11.Size = New System.Drawing.Size(22, 21)
        Me.pb11.TabIndex = 32
        Me.pb11.TabStop = False
        '
        'l11
        '
        Me.l11.AutoSize = True
        Me.l11.Location = New System.Drawing.Point(35, 344)
        Me.l11.Name = "l11"
        Me.l11.Size = New System.Drawing.Size(45, 13)
        Me.l11.TabIndex = 31
        Me.l11.Tag = "Finish"
        Me.l11.Text = "Termine"
        '
        'frame_auto
        '
        Me.frame_auto.Controls.Add(Me.frame_inst)
        Me.frame_auto.Controls.Add(Me.GroupBox4)
        Me.frame_auto.Controls.Add(Me.PictureBox4)
        Me.frame_auto.Controls.Add(Me.PictureBox3)
        Me.frame_auto.Controls.Add(Me.PictureBox2)
        Me.frame_auto.Controls.Add(Me.Button1)
        Me.frame_auto.Controls.Add(Me.Label3)
        Me.frame_auto.Controls.Add(Me.ComboBox3)
        Me.frame_auto.Controls.Add(Me.ComboBox2)
        Me.frame_auto.Controls.Add(Me.Label2)
        Me.frame_auto.Controls.Add(Me.Label11)
        Me.frame_auto.Controls.Add(Me.ComboBox1)
        Me.frame_auto.Location = New System.Drawing.Point(178, 62)
        Me.frame_auto.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.frame_auto.Name = "frame_auto"
        Me.frame_auto.Size = New System.Drawing.Size(424, 324)
        Me.frame_auto.TabIndex = 3
        Me.frame_auto.TabStop = False
        Me.frame_auto.Tag = "Car"
        Me.frame_auto.Text = "Auto"
        Me.frame_auto.Visible = False
        '
        'frame_inst
        '
        Me.frame_inst.Controls.Add(Me.PictureBox26)
        Me.frame_inst.Controls.Add(Me.Label28)
        Me.frame_inst.Controls.Add(Me.TextBox15)
        Me.frame_inst.Controls.Add(Me.PictureBox20)
        Me.frame_inst.Controls.Add(Me.TextBox8)
        Me.frame_inst.Controls.Add(Me.Label21)
        Me.frame_inst.Controls.Add(Me.PictureBox10)
        Me.frame_inst.Controls.Add(Me.PictureBox9)
        Me.frame_inst.Controls.Add(Me.PictureBox8)
        Me.frame_inst.Controls.Add(Me.PictureBox7)
        Me.frame_inst.Controls.Add(Me.PictureBox6)
        Me.frame_inst.Controls.Add(Me.PictureBox5)
        Me.frame_inst.Controls.Add(Me.PictureBox1)
        Me.frame_inst.Controls.Add(Me.Label10)
        Me.frame_inst.Controls.Add(Me.TextBox7)
        Me.frame_inst.Controls.Add(Me.Label9)
        Me.frame_inst.Controls.Add(Me.TextBox6)
        Me.frame_inst.Controls.Add(Me.TextBox5)
        Me.frame_inst.Controls.Add(Me.Label8)
        Me.frame_inst.Controls.Add(Me.Label7)
        Me.frame_inst.Controls.Add(Me.TextBox4)
        Me.frame_inst.Controls.Add(Me.TextBox3)
        Me.frame_inst.Controls.Add(Me.TextBox2)
        Me.frame_inst.Controls.Add(Me.TextBox1)
        Me.frame_inst.Controls.Add(Me.Label5)
        Me.frame_inst.Controls.Add(Me.Label6)
        Me.frame_inst.Controls.Add(Me.Label4)
        Me.frame_inst.Location = New System.Drawing.Point(4, 74)
        Me.frame_inst.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.frame_inst.Name = "frame_inst"
        Me.frame_inst.Size = New System.Drawing.Size(417, 229)
        Me.frame_inst.TabIndex = 41
        Me.frame_inst.TabStop = False
        Me.frame_inst.Tag = "fittdata"
        Me.frame_inst.Text = "Dati installazione"
        '
        'PictureBox26
        '
        Me.PictureBox26.Location = New System.Drawing.Point(4, 60)
        Me.PictureBox26.Name = "PictureBox26"
        Me.PictureBox26.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox26.TabIndex = 32
        Me.PictureBox26.TabStop = False
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(31, 56)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(51, 13)
        Me.Label28.TabIndex = 31
        Me.Label28.Tag = "Interventions"
        Me.Label28.Text = "Interventi"
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(85, 56)
        Me.TextBox15.MaxLength = 0
        Me.TextBox15.Multiline = True
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(256, 71)
        Me.TextBox15.TabIndex = 30
        '
        'PictureBox20
        '
        Me.PictureBox20.Location = New System.Drawing.Point(5, 141)
        Me.PictureBox20.Name = "PictureBox20"
        Me.PictureBox20.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox20.TabIndex = 26
        Me.PictureBox20.TabStop = False
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(85, 141)
        Me.TextBox8.MaxLength = 32
        Me.TextBox8.Multiline = True
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(256, 45)
        Me.TextBox8.TabIndex = 25
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(40, 141)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(22, 13)
        Me.Label21.TabIndex = 24
        Me.Label21.Tag = "Km"
        Me.Label21.Text = "Km"
        '
        'PictureBox10
        '
        Me.PictureBox10.Location = New System.Drawing.Point(4, 195)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox10.TabIndex = 23
        Me.PictureBox10.TabStop = False
        Me.PictureBox10.Visible = False
        '
        'PictureBox9
        '
        Me.PictureBox9.Location = New System.Drawing.Point(4, 168)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox9.TabIndex = 22
        Me.PictureBox9.TabStop = False
        Me.PictureBox9.Visible = False
        '
        'PictureBox8
        '
        Me.PictureBox8.Location = New System.Drawing.Point(4, 141)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox8.TabIndex = 21
        Me.PictureBox8.TabStop = False
        Me.PictureBox8.Visible = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Location = New System.Drawing.Point(4, 113)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox7.TabIndex = 20
        Me.PictureBox7.TabStop = False
        Me.PictureBox7.Visible = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Location = New System.Drawing.Point(4, 85)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox6.TabIndex = 19
        Me.PictureBox6.TabStop = False
        Me.PictureBox6.Visible = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Location = New System.Drawing.Point(4, 58)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox5.TabIndex = 18
        Me.PictureBox5.TabStop = False
        Me.PictureBox5.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(4, 30)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox1.TabIndex = 17
        Me.PictureBox1.TabStop = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(31, 171)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(103, 13)
        Me.Label10.TabIndex = 16
        Me.Label10.Tag = "Tel"
        Me.Label10.Text = "Recapito Telefonico"
        Me.Label10.Visible = False
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(154, 195)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(187, 20)
        Me.TextBox7.TabIndex = 15
        Me.TextBox7.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(32, 198)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 13)
        Me.Label9.TabIndex = 14
        Me.Label9.Tag = "Email"
        Me.Label9.Text = "Email"
        Me.Label9.Visible = False
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(154, 168)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(187, 20)
        Me.TextBox6.TabIndex = 13
        Me.TextBox6.Visible = False
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(154, 141)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(187, 20)
        Me.TextBox5.TabIndex = 12
        Me.TextBox5.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(31, 144)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(50, 13)
        Me.Label8.TabIndex = 11
        Me.Label8.Tag = "CFPIVA"
        Me.Label8.Text = "CF-P.IVA"
        Me.Label8.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(31, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(45, 13)
        Me.Label7.TabIndex = 10
        Me.Label7.Tag = "address"
        Me.Label7.Text = "Indirizzo"
        Me.Label7.Visible = False
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(154, 113)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(187, 20)
        Me.TextBox4.TabIndex = 9
        Me.TextBox4.Visible = False
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(154, 85)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(187, 20)
        Me.TextBox3.TabIndex = 2
        Me.TextBox3.Visible = False
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(154, 58)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(187, 20)
        Me.TextBox2.TabIndex = 1
        Me.TextBox2.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TextBox1.Location = New System.Drawing.Point(154, 31)
        Me.TextBox1.MaxLength = 8
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(187, 20)
        Me.TextBox1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 61)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(91, 13)
        Me.Label5.TabIndex = 7
        Me.Label5.Tag = "OwnerName"
        Me.Label5.Text = "Nome Proprietario"
        Me.Label5.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(31, 88)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(108, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Tag = "OwnerSurname"
        Me.Label6.Text = "Cognome Proprietario"
        Me.Label6.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(32, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Tag = "Plaque"
        Me.Label4.Text = "Targa"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cngopt)
        Me.GroupBox4.Controls.Add(Me.lpgopt)
        Me.GroupBox4.Location = New System.Drawing.Point(9, 102)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(148, 60)
        Me.GroupBox4.TabIndex = 14
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Visible = False
        '
        'cngopt
        '
        Me.cngopt.AutoSize = True
        Me.cngopt.Location = New System.Drawing.Point(45, 35)
        Me.cngopt.Name = "cngopt"
        Me.cngopt.Size = New System.Drawing.Size(54, 17)
        Me.cngopt.TabIndex = 13
        Me.cngopt.TabStop = True
        Me.cngopt.Text = "  CNG"
        Me.cngopt.UseVisualStyleBackColor = True
        '
        'lpgopt
        '
        Me.lpgopt.AutoSize = True
        Me.lpgopt.Checked = True
        Me.lpgopt.Location = New System.Drawing.Point(45, 14)
        Me.lpgopt.Name = "lpgopt"
        Me.lpgopt.Size = New System.Drawing.Size(52, 17)
        Me.lpgopt.TabIndex = 12
        Me.lpgopt.TabStop = True
        Me.lpgopt.Text = "  LPG"
        Me.lpgopt.UseVisualStyleBackColor = True
        '
        'PictureBox4
        '
        Me.PictureBox4.Enabled = False
        Me.PictureBox4.InitialImage = CType(resources.GetObject("PictureBox4.InitialImage"), System.Drawing.Image)
        Me.PictureBox4.Location = New System.Drawing.Point(7, 78)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox4.TabIndex = 11
        Me.PictureBox4.TabStop = False
        Me.PictureBox4.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.InitialImage = MyResources._5
        Me.PictureBox3.Location = New System.Drawing.Point(7, 49)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(22, 22)
        Me.PictureBox3.TabIndex = 10
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(7, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox2.TabIndex = 9
        Me.PictureBox2.TabStop = False
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.NewFolderHS
        Me.Button1.Location = New System.Drawing.Point(354, 22)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 36)
        Me.Button1.TabIndex = 6
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(34, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(123, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Tag = "EngVers"
        Me.Label3.Text = "Motorizzazione/Versione"
        Me.Label3.Visible = False
        '
        'ComboBox3
        '
        Me.ComboBox3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox3.Enabled = False
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(159, 79)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(187, 21)
        Me.ComboBox3.TabIndex = 4
        Me.ComboBox3.Visible = False
        '
        'ComboBox2
        '
        Me.ComboBox2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Location = New System.Drawing.Point(159, 50)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(187, 21)
        Me.ComboBox2.TabIndex = 3
        Me.ComboBox2.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(34, 53)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(44, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = "Model"
        Me.Label2.Text = "Modello"
        Me.Label2.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(34, 25)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(37, 13)
        Me.Label11.TabIndex = 1
        Me.Label11.Tag = "Brand"
        Me.Label11.Text = "Marca"
        '
        'ComboBox1
        '
        Me.ComboBox1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.ComboBox1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(159, 22)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(187, 21)
        Me.ComboBox1.TabIndex = 0
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 53)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(609, 348)
        Me.GroupBox2.TabIndex = 26
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.PictureBox18)
        Me.GroupBox3.Controls.Add(Me.PictureBox19)
        Me.GroupBox3.Controls.Add(Me.PictureBox11)
        Me.GroupBox3.Controls.Add(Me.PictureBox17)
        Me.GroupBox3.Controls.Add(Me.Label24)
        Me.GroupBox3.Controls.Add(Me.Label25)
        Me.GroupBox3.Controls.Add(Me.Label26)
        Me.GroupBox3.Controls.Add(Me.Label27)
        Me.GroupBox3.Controls.Add(Me.TextBox11)
        Me.GroupBox3.Controls.Add(Me.TextBox12)
        Me.GroupBox3.Controls.Add(Me.TextBox13)
        Me.GroupBox3.Controls.Add(Me.TextBox14)
        Me.GroupBox3.Controls.Add(Me.PictureBox16)
        Me.GroupBox3.Controls.Add(Me.Label23)
        Me.GroupBox3.Controls.Add(Me.TextBox10)
        Me.GroupBox3.Controls.Add(Me.PictureBox15)
        Me.GroupBox3.Controls.Add(Me.Label12)
        Me.GroupBox3.Controls.Add(Me.TextBox9)
        Me.GroupBox3.Location = New System.Drawing.Point(248, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(354, 177)
        Me.GroupBox3.TabIndex = 40
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Tag = "ECU"
        Me.GroupBox3.Text = "ECU"
        Me.GroupBox3.Visible = False
        '
        'PictureBox18
        '
        Me.PictureBox18.Location = New System.Drawing.Point(9, 148)
        Me.PictureBox18.Name = "PictureBox18"
        Me.PictureBox18.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox18.TabIndex = 39
        Me.PictureBox18.TabStop = False
        '
        'PictureBox19
        '
        Me.PictureBox19.Location = New System.Drawing.Point(9, 122)
        Me.PictureBox19.Name = "PictureBox19"
        Me.PictureBox19.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox19.TabIndex = 38
        Me.PictureBox19.TabStop = False
        '
        'PictureBox11
        '
        Me.PictureBox11.Location = New System.Drawing.Point(9, 96)
        Me.PictureBox11.Name = "PictureBox11"
        Me.PictureBox11.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox11.TabIndex = 37
        Me.PictureBox11.TabStop = False
        '
        'PictureBox17
        '
        Me.PictureBox17.Location = New System.Drawing.Point(9, 70)
        Me.PictureBox17.Name = "PictureBox17"
        Me.PictureBox17.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox17.TabIndex = 36
        Me.PictureBox17.TabStop = False
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(36, 150)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(58, 13)
        Me.Label24.TabIndex = 35
        Me.Label24.Tag = "Fitter"
        Me.Label24.Text = "Installatore"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(36, 125)
        Me.Label25.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(39, 13)
        Me.Label25.TabIndex = 34
        Me.Label25.Text = "fittdata"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(36, 99)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(27, 13)
        Me.Label26.TabIndex = 33
        Me.Label26.Text = "vers"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(36, 73)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(50, 13)
        Me.Label27.TabIndex = 32
        Me.Label27.Text = "collaudat"
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.White
        Me.TextBox11.Location = New System.Drawing.Point(159, 147)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.TextBox11.MaxLength = 16
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(187, 20)
        Me.TextBox11.TabIndex = 29
        '
        'TextBox12
        '
        Me.TextBox12.BackColor = System.Drawing.Color.White
        Me.TextBox12.Location = New System.Drawing.Point(159, 122)
        Me.TextBox12.Margin = New System.Windows.Forms.Padding(2, 3, 3, 1)
        Me.TextBox12.MaxLength = 10
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.ReadOnly = True
        Me.TextBox12.Size = New System.Drawing.Size(187, 20)
        Me.TextBox12.TabIndex = 28
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.White
        Me.TextBox13.Location = New System.Drawing.Point(159, 96)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.TextBox13.MaxLength = 8
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.ReadOnly = True
        Me.TextBox13.Size = New System.Drawing.Size(187, 20)
        Me.TextBox13.TabIndex = 27
        '
        'TextBox14
        '
        Me.TextBox14.BackColor = System.Drawing.Color.White
        Me.TextBox14.Location = New System.Drawing.Point(159, 70)
        Me.TextBox14.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TextBox14.MaxLength = 16
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.ReadOnly = True
        Me.TextBox14.Size = New System.Drawing.Size(187, 20)
        Me.TextBox14.TabIndex = 26
        '
        'PictureBox16
        '
        Me.PictureBox16.Location = New System.Drawing.Point(9, 45)
        Me.PictureBox16.Name = "PictureBox16"
        Me.PictureBox16.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox16.TabIndex = 23
        Me.PictureBox16.TabStop = False
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(36, 48)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(74, 13)
        Me.Label23.TabIndex = 22
        Me.Label23.Tag = "datacoll"
        Me.Label23.Text = "Data Collaudo"
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.Location = New System.Drawing.Point(159, 45)
        Me.TextBox10.MaxLength = 10
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(187, 20)
        Me.TextBox10.TabIndex = 21
        '
        'PictureBox15
        '
        Me.PictureBox15.Location = New System.Drawing.Point(9, 19)
        Me.PictureBox15.Name = "PictureBox15"
        Me.PictureBox15.Size = New System.Drawing.Size(22, 21)
        Me.PictureBox15.TabIndex = 20
        Me.PictureBox15.TabStop = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(36, 22)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(43, 13)
        Me.Label12.TabIndex = 19
        Me.Label12.Tag = "idecu"
        Me.Label12.Text = "ID ECU"
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.Location = New System.Drawing.Point(159, 19)
        Me.TextBox9.MaxLength = 8
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(187, 20)
        Me.TextBox9.TabIndex = 18
        '
        'Label20
        '
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.DimGray
        Me.Label20.Location = New System.Drawing.Point(2, 53)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(614, 351)
        Me.Label20.TabIndex = 1
        Me.Label20.Tag = "WizardWelcomeMsg"
        Me.Label20.Text = resources.GetString("Label20.Text")
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'RentaDex_Wizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(632, 472)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RentaDex_Wizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Tag = "WizardTitle"
        Me.Text = "Wizard"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.pb8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pb11, System.ComponentModel.ISupportInitialize).EndInit()
        Me.frame_auto.ResumeLayout(False)
        Me.frame_auto.PerformLayout()
        Me.frame_inst.ResumeLayout(False)
        Me.frame_inst.PerformLayout()
        CType(Me.PictureBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.PictureBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents frame_auto As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents pb8 As System.Windows.Forms.PictureBox
    Friend WithEvents l8 As System.Windows.Forms.Label
    Friend WithEvents pb7 As System.Windows.Forms.PictureBox
    Friend WithEvents l7 As System.Windows.Forms.Label
    Friend WithEvents pb6 As System.Windows.Forms.PictureBox
    Friend WithEvents l6 As System.Windows.Forms.Label
    Friend WithEvents pb5 As System.Windows.Forms.PictureBox
    Friend WithEvents l5 As System.Windows.Forms.Label
    Friend WithEvents pb4 As System.Windows.Forms.PictureBox
    Friend WithEvents l4 As System.Windows.Forms.Label
    Friend WithEvents pb3 As System.Windows.Forms.PictureBox
    Friend WithEvents l3 As System.Windows.Forms.Label
    Friend WithEvents pb1 As System.Windows.Forms.PictureBox
    Friend WithEvents l1 As System.Windows.Forms.Label
    Friend WithEvents pb2 As System.Windows.Forms.PictureBox
    Friend WithEvents l2 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents pb10 As System.Windows.Forms.PictureBox
    Friend WithEvents pb9 As System.Windows.Forms.PictureBox
    Friend WithEvents l9 As System.Windows.Forms.Label
    Friend WithEvents l10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox18 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox19 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox11 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox17 As System.Windows.Forms.PictureBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox16 As System.Windows.Forms.PictureBox
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox15 As System.Windows.Forms.PictureBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents l11 As System.Windows.Forms.Label
    Friend WithEvents pb11 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cngopt As System.Windows.Forms.RadioButton
    Friend WithEvents lpgopt As System.Windows.Forms.RadioButton
    Friend WithEvents frame_inst As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox26 As System.Windows.Forms.PictureBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox20 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents PictureBox10 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox9 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox8 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox7 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class

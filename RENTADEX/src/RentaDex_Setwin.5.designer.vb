Partial Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.BoxSname2 = New System.Windows.Forms.GroupBox()
        Me.pgascurr = New System.Windows.Forms.Label()
        Me.snamepgas = New System.Windows.Forms.Label()
        Me.mapcurr = New System.Windows.Forms.Label()
        Me.snamemap = New System.Windows.Forms.Label()
        Me.snametemp = New System.Windows.Forms.Label()
        Me.tempcurr = New System.Windows.Forms.Label()
        Me.Label102 = New System.Windows.Forms.Label()
        Me.Label96 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.eplab9 = New System.Windows.Forms.Label()
        Me.eplab8 = New System.Windows.Forms.Label()
        Me.eplab7 = New System.Windows.Forms.Label()
        Me.BoxSname3 = New System.Windows.Forms.GroupBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.BoxSname1 = New System.Windows.Forms.GroupBox()
        Me.signvalx = New System.Windows.Forms.Label()
        Me.led4 = New System.Windows.Forms.PictureBox()
        Me.led3 = New System.Windows.Forms.PictureBox()
        Me.led2 = New System.Windows.Forms.PictureBox()
        Me.led1 = New System.Windows.Forms.PictureBox()
        Me.eplab6 = New System.Windows.Forms.Label()
        Me.eplab5 = New System.Windows.Forms.Label()
        Me.eplab3 = New System.Windows.Forms.Label()
        Me.eplab4 = New System.Windows.Forms.Label()
        Me.eplab2 = New System.Windows.Forms.Label()
        Me.eplab1 = New System.Windows.Forms.Label()
        Me.labelmapgas = New System.Windows.Forms.Label()
        Me.labelpmin = New System.Windows.Forms.Label()
        Me.Labeltmin = New System.Windows.Forms.Label()
        Me.Labeltmin4gas = New System.Windows.Forms.Label()
        Me.Labelslv = New System.Windows.Forms.Label()
        Me.Labelsl1 = New System.Windows.Forms.Label()
        Me.Labelsl2 = New System.Windows.Forms.Label()
        Me.Labelsl3 = New System.Windows.Forms.Label()
        Me.Labelsl4 = New System.Windows.Forms.Label()
        Me.Labelpic1 = New System.Windows.Forms.Label()
        Me.Labelpic2 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.CheckBox13 = New System.Windows.Forms.CheckBox()
        Me.Label101 = New System.Windows.Forms.Label()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.TrackBar1 = New System.Windows.Forms.TrackBar()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.psirpm_box = New System.Windows.Forms.GroupBox()
        Me.irpmen = New System.Windows.Forms.CheckBox()
        Me.psirpm = New System.Windows.Forms.NumericUpDown()
        Me.GroupBox34 = New System.Windows.Forms.GroupBox()
        Me.TabGrid = New System.Windows.Forms.DataGridView()
        Me.Valore = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.ComboBox21 = New System.Windows.Forms.ComboBox()
        Me.GroupBox32 = New System.Windows.Forms.GroupBox()
        Me.GroupBox33 = New System.Windows.Forms.GroupBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.GroupBox37 = New System.Windows.Forms.GroupBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.GroupBox36 = New System.Windows.Forms.GroupBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.GroupBox35 = New System.Windows.Forms.GroupBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.GroupBox26 = New System.Windows.Forms.GroupBox()
        Me.Label150 = New System.Windows.Forms.Label()
        Me.label149 = New System.Windows.Forms.TextBox()
        Me.label74 = New System.Windows.Forms.TextBox()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator3 = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripMenuItem()
        Me.CheckBox10 = New System.Windows.Forms.CheckBox()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.GroupBox31 = New System.Windows.Forms.GroupBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Box_presscom = New System.Windows.Forms.GroupBox()
        Me.acommpress_f = New System.Windows.Forms.CheckBox()
        Me.pcommdo_f = New System.Windows.Forms.CheckBox()
        Me.pcommup_f = New System.Windows.Forms.CheckBox()
        Me.pressunit3 = New System.Windows.Forms.Label()
        Me.pmingas = New System.Windows.Forms.ComboBox()
        Me.pcommdo = New System.Windows.Forms.ComboBox()
        Me.pressunit2 = New System.Windows.Forms.Label()
        Me.pressunit1 = New System.Windows.Forms.Label()
        Me.pcommup = New System.Windows.Forms.ComboBox()
        Me.Box_tempcom = New System.Windows.Forms.GroupBox()
        Me.Tcomm_f = New System.Windows.Forms.CheckBox()
        Me.tempunit1 = New System.Windows.Forms.Label()
        Me.tempunit2 = New System.Windows.Forms.Label()
        Me.tacomm = New System.Windows.Forms.ComboBox()
        Me.tcomm = New System.Windows.Forms.ComboBox()
        Me.tacomm_f = New System.Windows.Forms.CheckBox()
        Me.BoxDiagnosi = New System.Windows.Forms.GroupBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.lb = New System.Windows.Forms.ListBox()
        Me.Box_interfaccia = New System.Windows.Forms.GroupBox()
        Me.int_led = New System.Windows.Forms.CheckBox()
        Me.int_lcd = New System.Windows.Forms.CheckBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Box_acustico = New System.Windows.Forms.GroupBox()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.ComboBox27 = New System.Windows.Forms.ComboBox()
        Me.ComboBox29 = New System.Windows.Forms.ComboBox()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.ComboBox28 = New System.Windows.Forms.ComboBox()
        Me.ComboBox26 = New System.Windows.Forms.ComboBox()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.ComboBox25 = New System.Windows.Forms.ComboBox()
        Me.ComboBox24 = New System.Windows.Forms.ComboBox()
        Me.ComboBox23 = New System.Windows.Forms.ComboBox()
        Me.ComboBox22 = New System.Windows.Forms.ComboBox()
        Me.ComboBox20 = New System.Windows.Forms.ComboBox()
        Me.ComboBox19 = New System.Windows.Forms.ComboBox()
        Me.CheckBox7 = New System.Windows.Forms.CheckBox()
        Me.CheckBox6 = New System.Windows.Forms.CheckBox()
        Me.CheckBox4 = New System.Windows.Forms.CheckBox()
        Me.CheckBox3 = New System.Windows.Forms.CheckBox()
        Me.ComboBox18 = New System.Windows.Forms.ComboBox()
        Me.CheckBox5 = New System.Windows.Forms.CheckBox()
        Me.CheckBox2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.sounden = New System.Windows.Forms.CheckBox()
        Me.Politone = New System.Windows.Forms.RadioButton()
        Me.Monotone = New System.Windows.Forms.RadioButton()
        Me.Box_inj = New System.Windows.Forms.GroupBox()
        Me.Comboinj = New System.Windows.Forms.ComboBox()
        Me.OpenFileInjButton = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.SaveFileInjButton = New System.Windows.Forms.Button()
        Me.GroupBox30 = New System.Windows.Forms.GroupBox()
        Me.CheckBox16 = New System.Windows.Forms.CheckBox()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.trop = New System.Windows.Forms.TextBox()
        Me.Label72 = New System.Windows.Forms.Label()
        Me.Label73 = New System.Windows.Forms.Label()
        Me.offset = New System.Windows.Forms.TextBox()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.rmx = New System.Windows.Forms.TextBox()
        Me.rmn = New System.Windows.Forms.TextBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.TSU = New System.Windows.Forms.ComboBox()
        Me.label_TSU = New System.Windows.Forms.Label()
        Me.Label_Duty_Cycle = New System.Windows.Forms.Label()
        Me.Label_Frequenza = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DC = New System.Windows.Forms.ComboBox()
        Me.FRQ = New System.Windows.Forms.ComboBox()
        Me.inj_PWM = New System.Windows.Forms.CheckBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Box_ecuparam = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.BoxDatInst = New System.Windows.Forms.GroupBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.TextBox13 = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.TextBox11 = New System.Windows.Forms.TextBox()
        Me.TextBox10 = New System.Windows.Forms.TextBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.TextBox9 = New System.Windows.Forms.TextBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.Box_livello = New System.Windows.Forms.GroupBox()
        Me.GroupBox29 = New System.Windows.Forms.GroupBox()
        Me.Label127 = New System.Windows.Forms.Label()
        Me.velox_sign = New System.Windows.Forms.NumericUpDown()
        Me.Centpu = New System.Windows.Forms.RadioButton()
        Me.Normpu = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Sliv1 = New System.Windows.Forms.TextBox()
        Me.Sliv2 = New System.Windows.Forms.TextBox()
        Me.Sliv3 = New System.Windows.Forms.TextBox()
        Me.Sliv4 = New System.Windows.Forms.TextBox()
        Me.Directorysetbutton = New System.Windows.Forms.Button()
        Me.SaveFileLevelButton = New System.Windows.Forms.Button()
        Me.OpenFileLevelButton = New System.Windows.Forms.Button()
        Me.CB_segnale_impostato = New System.Windows.Forms.Label()
        Me.ComboSliv = New System.Windows.Forms.ComboBox()
        Me.boxrid = New System.Windows.Forms.GroupBox()
        Me.CheckBox14 = New System.Windows.Forms.CheckBox()
        Me.GroupBox42 = New System.Windows.Forms.GroupBox()
        Me.CheckBox17 = New System.Windows.Forms.CheckBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.pgasmin = New System.Windows.Forms.TextBox()
        Me.pgasmax = New System.Windows.Forms.TextBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.mapmin = New System.Windows.Forms.TextBox()
        Me.mapmax = New System.Windows.Forms.TextBox()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox28 = New System.Windows.Forms.GroupBox()
        Me.Label141 = New System.Windows.Forms.Label()
        Me.Label142 = New System.Windows.Forms.Label()
        Me.Label143 = New System.Windows.Forms.Label()
        Me.Label144 = New System.Windows.Forms.Label()
        Me.Label145 = New System.Windows.Forms.Label()
        Me.Label146 = New System.Windows.Forms.Label()
        Me.Label147 = New System.Windows.Forms.Label()
        Me.Label148 = New System.Windows.Forms.Label()
        Me.GroupBox27 = New System.Windows.Forms.GroupBox()
        Me.Label135 = New System.Windows.Forms.Label()
        Me.Label133 = New System.Windows.Forms.Label()
        Me.Label139 = New System.Windows.Forms.Label()
        Me.Label140 = New System.Windows.Forms.Label()
        Me.Label137 = New System.Windows.Forms.Label()
        Me.Label138 = New System.Windows.Forms.Label()
        Me.Label136 = New System.Windows.Forms.Label()
        Me.Label134 = New System.Windows.Forms.Label()
        Me.Box_tempi = New System.Windows.Forms.GroupBox()
        Me.CheckBox15 = New System.Windows.Forms.CheckBox()
        Me.ComboF2 = New System.Windows.Forms.ComboBox()
        Me.ComboF4 = New System.Windows.Forms.ComboBox()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.ComboF3 = New System.Windows.Forms.ComboBox()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.ComboF1 = New System.Windows.Forms.ComboBox()
        Me.BoxCanalizz = New System.Windows.Forms.GroupBox()
        Me.GroupBox21 = New System.Windows.Forms.GroupBox()
        Me.Label95 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label71 = New System.Windows.Forms.Label()
        Me.XPTRES = New System.Windows.Forms.TextBox()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.RPMSOURCE = New System.Windows.Forms.ComboBox()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox41 = New System.Windows.Forms.GroupBox()
        Me.Label98 = New System.Windows.Forms.Label()
        Me.Label97 = New System.Windows.Forms.Label()
        Me.bt1 = New System.Windows.Forms.TextBox()
        Me.bt2 = New System.Windows.Forms.TextBox()
        Me.BIS8 = New System.Windows.Forms.Button()
        Me.BIS7 = New System.Windows.Forms.Button()
        Me.BIS6 = New System.Windows.Forms.Button()
        Me.BIS5 = New System.Windows.Forms.Button()
        Me.BIS4 = New System.Windows.Forms.Button()
        Me.BIS3 = New System.Windows.Forms.Button()
        Me.BIS2 = New System.Windows.Forms.Button()
        Me.BIS1 = New System.Windows.Forms.Button()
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
        Me.CHPRES = New System.Windows.Forms.TextBox()
        Me.BCHEN = New System.Windows.Forms.ComboBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.LBKA = New System.Windows.Forms.Label()
        Me.LBKB = New System.Windows.Forms.Label()
        Me.LPCH8 = New System.Windows.Forms.Label()
        Me.LPCH7 = New System.Windows.Forms.Label()
        Me.LPCH6 = New System.Windows.Forms.Label()
        Me.LPCH5 = New System.Windows.Forms.Label()
        Me.LPCH4 = New System.Windows.Forms.Label()
        Me.LPCH3 = New System.Windows.Forms.Label()
        Me.LPCH2 = New System.Windows.Forms.Label()
        Me.LPCH1 = New System.Windows.Forms.Label()
        Me.BCHP8 = New System.Windows.Forms.ComboBox()
        Me.BCHP7 = New System.Windows.Forms.ComboBox()
        Me.BCHP6 = New System.Windows.Forms.ComboBox()
        Me.BCHP5 = New System.Windows.Forms.ComboBox()
        Me.BCHP4 = New System.Windows.Forms.ComboBox()
        Me.BCHP3 = New System.Windows.Forms.ComboBox()
        Me.BCHP2 = New System.Windows.Forms.ComboBox()
        Me.BCHP1 = New System.Windows.Forms.ComboBox()
        Me.FrameAppSetup = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.GroupBox39 = New System.Windows.Forms.GroupBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.TextBox19 = New System.Windows.Forms.TextBox()
        Me.TextBox18 = New System.Windows.Forms.TextBox()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.TextBox46 = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label75 = New System.Windows.Forms.Label()
        Me.TextBox20 = New System.Windows.Forms.TextBox()
        Me.Label76 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.TextBox14 = New System.Windows.Forms.TextBox()
        Me.TextBox15 = New System.Windows.Forms.TextBox()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.TextBox16 = New System.Windows.Forms.TextBox()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.TextBox17 = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.GroupBox38 = New System.Windows.Forms.GroupBox()
        Me.Label99 = New System.Windows.Forms.Label()
        Me.TextBox12 = New System.Windows.Forms.TextBox()
        Me.Label100 = New System.Windows.Forms.Label()
        Me.Label84 = New System.Windows.Forms.Label()
        Me.Label78 = New System.Windows.Forms.Label()
        Me.Label80 = New System.Windows.Forms.Label()
        Me.Label89 = New System.Windows.Forms.Label()
        Me.TextBox21 = New System.Windows.Forms.TextBox()
        Me.TextBox27 = New System.Windows.Forms.TextBox()
        Me.Label77 = New System.Windows.Forms.Label()
        Me.Label90 = New System.Windows.Forms.Label()
        Me.TextBox22 = New System.Windows.Forms.TextBox()
        Me.Label91 = New System.Windows.Forms.Label()
        Me.Label79 = New System.Windows.Forms.Label()
        Me.TextBox28 = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.Label92 = New System.Windows.Forms.Label()
        Me.TextBox23 = New System.Windows.Forms.TextBox()
        Me.Label93 = New System.Windows.Forms.Label()
        Me.Label81 = New System.Windows.Forms.Label()
        Me.TextBox29 = New System.Windows.Forms.TextBox()
        Me.TextBox24 = New System.Windows.Forms.TextBox()
        Me.Label94 = New System.Windows.Forms.Label()
        Me.Label83 = New System.Windows.Forms.Label()
        Me.Label87 = New System.Windows.Forms.Label()
        Me.Label86 = New System.Windows.Forms.Label()
        Me.TextBox26 = New System.Windows.Forms.TextBox()
        Me.TextBox25 = New System.Windows.Forms.TextBox()
        Me.Label88 = New System.Windows.Forms.Label()
        Me.Label85 = New System.Windows.Forms.Label()
        Me.GroupBox24 = New System.Windows.Forms.GroupBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TextBox47 = New System.Windows.Forms.TextBox()
        Me.Label128 = New System.Windows.Forms.Label()
        Me.Label111 = New System.Windows.Forms.Label()
        Me.TextBox39 = New System.Windows.Forms.TextBox()
        Me.Label112 = New System.Windows.Forms.Label()
        Me.Label113 = New System.Windows.Forms.Label()
        Me.TextBox40 = New System.Windows.Forms.TextBox()
        Me.TextBox41 = New System.Windows.Forms.TextBox()
        Me.Label116 = New System.Windows.Forms.Label()
        Me.Label117 = New System.Windows.Forms.Label()
        Me.Label118 = New System.Windows.Forms.Label()
        Me.TextBox42 = New System.Windows.Forms.TextBox()
        Me.Label119 = New System.Windows.Forms.Label()
        Me.Label120 = New System.Windows.Forms.Label()
        Me.Label121 = New System.Windows.Forms.Label()
        Me.TextBox43 = New System.Windows.Forms.TextBox()
        Me.Label123 = New System.Windows.Forms.Label()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.GroupBox40 = New System.Windows.Forms.GroupBox()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.GroupBox22 = New System.Windows.Forms.GroupBox()
        Me.GroupBox23 = New System.Windows.Forms.GroupBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Label132 = New System.Windows.Forms.Label()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.MaskedTextBox1 = New System.Windows.Forms.MaskedTextBox()
        Me.l3 = New System.Windows.Forms.PictureBox()
        Me.l2 = New System.Windows.Forms.PictureBox()
        Me.l1 = New System.Windows.Forms.PictureBox()
        Me.Label131 = New System.Windows.Forms.Label()
        Me.Label130 = New System.Windows.Forms.Label()
        Me.Label129 = New System.Windows.Forms.Label()
        Me.GroupBox25 = New System.Windows.Forms.GroupBox()
        Me.MatrixIntModerator = New System.Windows.Forms.GroupBox()
        Me.Label104 = New System.Windows.Forms.Label()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.Label103 = New System.Windows.Forms.Label()
        Me.ButtonSubmitPWMatrint = New System.Windows.Forms.Button()
        Me.MaskedTextBox2 = New System.Windows.Forms.MaskedTextBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.cbckfw = New System.Windows.Forms.CheckBox()
        Me.cbtcsu = New System.Windows.Forms.CheckBox()
        Me.CheckBox8 = New System.Windows.Forms.CheckBox()
        Me.CheckBox9 = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.HelpProvider1 = New System.Windows.Forms.HelpProvider()
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.load_frame = New System.Windows.Forms.GroupBox()
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.ButtonRES = New System.Windows.Forms.Button()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.BoxSname2.SuspendLayout()
        Me.BoxSname3.SuspendLayout()
        Me.BoxSname1.SuspendLayout()
        CType(Me.led4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.led3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.led2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.led1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.TrackBar1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.psirpm_box.SuspendLayout()
        CType(Me.psirpm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox34.SuspendLayout()
        CType(Me.TabGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox33.SuspendLayout()
        Me.GroupBox37.SuspendLayout()
        Me.GroupBox36.SuspendLayout()
        Me.GroupBox35.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox31.SuspendLayout()
        Me.Box_presscom.SuspendLayout()
        Me.Box_tempcom.SuspendLayout()
        Me.BoxDiagnosi.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.Box_interfaccia.SuspendLayout()
        Me.Box_acustico.SuspendLayout()
        Me.GroupBox17.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        Me.Box_inj.SuspendLayout()
        Me.GroupBox30.SuspendLayout()
        Me.Box_ecuparam.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.BoxDatInst.SuspendLayout()
        Me.Box_livello.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        CType(Me.velox_sign, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxrid.SuspendLayout()
        Me.GroupBox42.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.GroupBox12.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.Box_tempi.SuspendLayout()
        Me.BoxCanalizz.SuspendLayout()
        Me.GroupBox21.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox41.SuspendLayout()
        Me.Configurazione.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.FrameAppSetup.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.TabControl2.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox39.SuspendLayout()
        Me.GroupBox20.SuspendLayout()
        Me.GroupBox38.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox19.SuspendLayout()
        Me.GroupBox40.SuspendLayout()
        Me.GroupBox22.SuspendLayout()
        Me.GroupBox23.SuspendLayout()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.l1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox25.SuspendLayout()
        Me.MatrixIntModerator.SuspendLayout()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.load_frame.SuspendLayout()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ButtonRES)
        Me.GroupBox2.Controls.Add(Me.Button16)
        Me.GroupBox2.Controls.Add(Me.Button13)
        Me.GroupBox2.Controls.Add(Me.Button1)
        Me.GroupBox2.Controls.Add(Me.Button2)
        Me.GroupBox2.Controls.Add(Me.Cancel)
        Me.GroupBox2.Controls.Add(Me.Button7)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 455)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(448, 51)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        '
        'Button16
        '
        Me.Button16.AccessibleName = "OpenFileButton"
        Me.Button16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button16.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button16.Location = New System.Drawing.Point(88, 12)
        Me.Button16.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(56, 35)
        Me.Button16.TabIndex = 52
        Me.Button16.Tag = "help"
        Me.Button16.Text = "Help"
        Me.ToolTip1.SetToolTip(Me.Button16, "Carica settaggi in ECU")
        Me.Button16.UseVisualStyleBackColor = False
        '
        'Button13
        '
        Me.Button13.AccessibleName = "OpenFileButton"
        Me.Button13.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button13.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button13.Location = New System.Drawing.Point(303, 12)
        Me.Button13.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(56, 35)
        Me.Button13.TabIndex = 51
        Me.Button13.Tag = "Edit"
        Me.Button13.Text = "Edit"
        Me.ToolTip1.SetToolTip(Me.Button13, "Carica settaggi in ECU")
        Me.Button13.UseVisualStyleBackColor = False
        Me.Button13.Visible = False
        '
        'Button1
        '
        Me.Button1.AccessibleName = "OpenFileButton"
        Me.Button1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.Enabled = False
        Me.Button1.Image = My.Resources.Resources.Writeecu
        Me.Button1.Location = New System.Drawing.Point(234, 12)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(65, 35)
        Me.Button1.TabIndex = 48
        Me.Button1.Tag = "WriteButton"
        Me.Button1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button1, "Carica settaggi in ECU")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.AccessibleName = "OpenFileButton"
        Me.Button2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.Enabled = False
        Me.Button2.Image = My.Resources.Resources.Readecu2
        Me.Button2.Location = New System.Drawing.Point(148, 12)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(65, 35)
        Me.Button2.TabIndex = 49
        Me.Button2.Tag = "ReadButton"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button2, "Leggi settaggi da ECU")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Cancel
        '
        Me.Cancel.AccessibleName = "Cancel"
        Me.Cancel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Image = My.Resources.grafica_bottoni.decline
        Me.Cancel.Location = New System.Drawing.Point(9, 12)
        Me.Cancel.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(78, 35)
        Me.Cancel.TabIndex = 38
        Me.Cancel.Tag = "CancelButton"
        Me.ToolTip1.SetToolTip(Me.Cancel, "Chiudi senza aggiornare ECU")
        '
        'Button7
        '
        Me.Button7.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button7.Image = My.Resources.grafica_bottoni.OK
        Me.Button7.Location = New System.Drawing.Point(362, 12)
        Me.Button7.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(78, 35)
        Me.Button7.TabIndex = 50
        Me.Button7.Tag = "SetButton"
        Me.ToolTip1.SetToolTip(Me.Button7, "Aggiorna ECU e chiudi")
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.SelectedPath = "C:\Documents and Settings\Utente\Desktop"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BoxSname2)
        Me.GroupBox1.Controls.Add(Me.Label102)
        Me.GroupBox1.Controls.Add(Me.Label96)
        Me.GroupBox1.Controls.Add(Me.Label24)
        Me.GroupBox1.Controls.Add(Me.eplab9)
        Me.GroupBox1.Controls.Add(Me.eplab8)
        Me.GroupBox1.Controls.Add(Me.eplab7)
        Me.GroupBox1.Controls.Add(Me.BoxSname3)
        Me.GroupBox1.Controls.Add(Me.BoxSname1)
        Me.GroupBox1.Controls.Add(Me.eplab6)
        Me.GroupBox1.Controls.Add(Me.eplab5)
        Me.GroupBox1.Controls.Add(Me.eplab3)
        Me.GroupBox1.Controls.Add(Me.eplab4)
        Me.GroupBox1.Controls.Add(Me.eplab2)
        Me.GroupBox1.Controls.Add(Me.eplab1)
        Me.GroupBox1.Controls.Add(Me.labelmapgas)
        Me.GroupBox1.Controls.Add(Me.labelpmin)
        Me.GroupBox1.Controls.Add(Me.Labeltmin)
        Me.GroupBox1.Controls.Add(Me.Labeltmin4gas)
        Me.GroupBox1.Controls.Add(Me.Labelslv)
        Me.GroupBox1.Controls.Add(Me.Labelsl1)
        Me.GroupBox1.Controls.Add(Me.Labelsl2)
        Me.GroupBox1.Controls.Add(Me.Labelsl3)
        Me.GroupBox1.Controls.Add(Me.Labelsl4)
        Me.GroupBox1.Controls.Add(Me.Labelpic1)
        Me.GroupBox1.Controls.Add(Me.Labelpic2)
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox26)
        Me.GroupBox1.Controls.Add(Me.Box_presscom)
        Me.GroupBox1.Controls.Add(Me.Box_tempcom)
        Me.GroupBox1.Controls.Add(Me.BoxDiagnosi)
        Me.GroupBox1.Controls.Add(Me.Box_interfaccia)
        Me.GroupBox1.Controls.Add(Me.Box_acustico)
        Me.GroupBox1.Controls.Add(Me.Box_inj)
        Me.GroupBox1.Controls.Add(Me.Box_ecuparam)
        Me.GroupBox1.Controls.Add(Me.BoxDatInst)
        Me.GroupBox1.Controls.Add(Me.Box_livello)
        Me.GroupBox1.Controls.Add(Me.boxrid)
        Me.GroupBox1.Controls.Add(Me.Box_tempi)
        Me.GroupBox1.Controls.Add(Me.BoxCanalizz)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.ForeColor = System.Drawing.Color.Navy
        Me.GroupBox1.Location = New System.Drawing.Point(8, -4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(448, 458)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'BoxSname2
        '
        Me.BoxSname2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BoxSname2.BackColor = System.Drawing.Color.White
        Me.BoxSname2.Controls.Add(Me.pgascurr)
        Me.BoxSname2.Controls.Add(Me.snamepgas)
        Me.BoxSname2.Controls.Add(Me.mapcurr)
        Me.BoxSname2.Controls.Add(Me.snamemap)
        Me.BoxSname2.Controls.Add(Me.snametemp)
        Me.BoxSname2.Controls.Add(Me.tempcurr)
        Me.BoxSname2.Location = New System.Drawing.Point(19, 142)
        Me.BoxSname2.Margin = New System.Windows.Forms.Padding(1, 3, 0, 1)
        Me.BoxSname2.Name = "BoxSname2"
        Me.BoxSname2.Size = New System.Drawing.Size(264, 49)
        Me.BoxSname2.TabIndex = 68
        Me.BoxSname2.TabStop = False
        Me.BoxSname2.Text = "GroupBox5"
        Me.BoxSname2.Visible = False
        '
        'pgascurr
        '
        Me.pgascurr.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pgascurr.BackColor = System.Drawing.Color.White
        Me.pgascurr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.pgascurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pgascurr.ForeColor = System.Drawing.Color.Red
        Me.pgascurr.Location = New System.Drawing.Point(157, 28)
        Me.pgascurr.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.pgascurr.MaximumSize = New System.Drawing.Size(200, 0)
        Me.pgascurr.Name = "pgascurr"
        Me.pgascurr.Size = New System.Drawing.Size(101, 15)
        Me.pgascurr.TabIndex = 72
        Me.pgascurr.Tag = ""
        Me.pgascurr.Text = "NC"
        Me.pgascurr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'snamepgas
        '
        Me.snamepgas.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.snamepgas.BackColor = System.Drawing.Color.White
        Me.snamepgas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snamepgas.ForeColor = System.Drawing.Color.DimGray
        Me.snamepgas.Location = New System.Drawing.Point(154, 15)
        Me.snamepgas.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.snamepgas.Name = "snamepgas"
        Me.snamepgas.Size = New System.Drawing.Size(104, 13)
        Me.snamepgas.TabIndex = 71
        Me.snamepgas.Tag = "snamepgas"
        Me.snamepgas.Text = "NC"
        Me.snamepgas.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'mapcurr
        '
        Me.mapcurr.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.mapcurr.BackColor = System.Drawing.Color.White
        Me.mapcurr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.mapcurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mapcurr.ForeColor = System.Drawing.Color.Red
        Me.mapcurr.Location = New System.Drawing.Point(80, 28)
        Me.mapcurr.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.mapcurr.MaximumSize = New System.Drawing.Size(200, 0)
        Me.mapcurr.Name = "mapcurr"
        Me.mapcurr.Size = New System.Drawing.Size(90, 15)
        Me.mapcurr.TabIndex = 70
        Me.mapcurr.Tag = ""
        Me.mapcurr.Text = "NC"
        Me.mapcurr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'snamemap
        '
        Me.snamemap.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.snamemap.BackColor = System.Drawing.Color.White
        Me.snamemap.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snamemap.ForeColor = System.Drawing.Color.DimGray
        Me.snamemap.Location = New System.Drawing.Point(87, 15)
        Me.snamemap.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.snamemap.Name = "snamemap"
        Me.snamemap.Size = New System.Drawing.Size(77, 13)
        Me.snamemap.TabIndex = 69
        Me.snamemap.Tag = "snamemap"
        Me.snamemap.Text = "NC"
        Me.snamemap.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'snametemp
        '
        Me.snametemp.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.snametemp.BackColor = System.Drawing.Color.White
        Me.snametemp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.snametemp.ForeColor = System.Drawing.Color.DimGray
        Me.snametemp.Location = New System.Drawing.Point(3, 15)
        Me.snametemp.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.snametemp.Name = "snametemp"
        Me.snametemp.Size = New System.Drawing.Size(78, 13)
        Me.snametemp.TabIndex = 68
        Me.snametemp.Tag = "snametemp"
        Me.snametemp.Text = "NC"
        Me.snametemp.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tempcurr
        '
        Me.tempcurr.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tempcurr.BackColor = System.Drawing.Color.White
        Me.tempcurr.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.tempcurr.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tempcurr.ForeColor = System.Drawing.Color.Red
        Me.tempcurr.Location = New System.Drawing.Point(2, 28)
        Me.tempcurr.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.tempcurr.MaximumSize = New System.Drawing.Size(200, 0)
        Me.tempcurr.Name = "tempcurr"
        Me.tempcurr.Size = New System.Drawing.Size(78, 15)
        Me.tempcurr.TabIndex = 67
        Me.tempcurr.Tag = ""
        Me.tempcurr.Text = "NC"
        Me.tempcurr.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'Label102
        '
        Me.Label102.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.Label102.AutoEllipsis = True
        Me.Label102.BackColor = System.Drawing.Color.Transparent
        Me.Label102.Font = New System.Drawing.Font("BankGothic Md BT", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label102.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label102.Location = New System.Drawing.Point(166, 173)
        Me.Label102.Name = "Label102"
        Me.Label102.Size = New System.Drawing.Size(263, 19)
        Me.Label102.TabIndex = 96
        Me.Label102.Text = "-"
        Me.Label102.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label96
        '
        Me.Label96.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label96.BackColor = System.Drawing.Color.Transparent
        Me.Label96.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label96.ForeColor = System.Drawing.Color.Red
        Me.Label96.Location = New System.Drawing.Point(22, 33)
        Me.Label96.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label96.Name = "Label96"
        Me.Label96.Size = New System.Drawing.Size(404, 59)
        Me.Label96.TabIndex = 94
        Me.Label96.Tag = ""
        Me.Label96.Text = "fwuadvice"
        Me.Label96.Visible = False
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label24.AutoSize = True
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Navy
        Me.Label24.Location = New System.Drawing.Point(19, 64)
        Me.Label24.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(0, 13)
        Me.Label24.TabIndex = 91
        '
        'eplab9
        '
        Me.eplab9.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.eplab9.AutoSize = True
        Me.eplab9.BackColor = System.Drawing.Color.WhiteSmoke
        Me.eplab9.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.eplab9.ForeColor = System.Drawing.Color.DimGray
        Me.eplab9.Location = New System.Drawing.Point(14, 162)
        Me.eplab9.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.eplab9.Name = "eplab9"
        Me.eplab9.Size = New System.Drawing.Size(21, 12)
        Me.eplab9.TabIndex = 76
        Me.eplab9.Text = "4/4"
        Me.eplab9.Visible = False
        '
        'eplab8
        '
        Me.eplab8.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.eplab8.AutoSize = True
        Me.eplab8.BackColor = System.Drawing.Color.White
        Me.eplab8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.eplab8.ForeColor = System.Drawing.Color.DimGray
        Me.eplab8.Location = New System.Drawing.Point(194, 136)
        Me.eplab8.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.eplab8.Name = "eplab8"
        Me.eplab8.Size = New System.Drawing.Size(27, 13)
        Me.eplab8.TabIndex = 71
        Me.eplab8.Text = "4/4"
        Me.eplab8.Visible = False
        '
        'eplab7
        '
        Me.eplab7.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.eplab7.AutoSize = True
        Me.eplab7.BackColor = System.Drawing.Color.White
        Me.eplab7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.eplab7.ForeColor = System.Drawing.Color.DimGray
        Me.eplab7.Location = New System.Drawing.Point(194, 119)
        Me.eplab7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.eplab7.Name = "eplab7"
        Me.eplab7.Size = New System.Drawing.Size(27, 13)
        Me.eplab7.TabIndex = 70
        Me.eplab7.Text = "4/4"
        Me.eplab7.Visible = False
        '
        'BoxSname3
        '
        Me.BoxSname3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BoxSname3.BackColor = System.Drawing.Color.White
        Me.BoxSname3.Controls.Add(Me.Label26)
        Me.BoxSname3.Location = New System.Drawing.Point(19, 96)
        Me.BoxSname3.Margin = New System.Windows.Forms.Padding(1, 1, 2, 3)
        Me.BoxSname3.Name = "BoxSname3"
        Me.BoxSname3.Size = New System.Drawing.Size(70, 34)
        Me.BoxSname3.TabIndex = 69
        Me.BoxSname3.TabStop = False
        Me.BoxSname3.Text = "GroupBox5"
        Me.BoxSname3.Visible = False
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.BackColor = System.Drawing.Color.White
        Me.Label26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label26.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label26.ForeColor = System.Drawing.Color.Red
        Me.Label26.Location = New System.Drawing.Point(7, 13)
        Me.Label26.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Label26.MaximumSize = New System.Drawing.Size(200, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(29, 16)
        Me.Label26.TabIndex = 67
        Me.Label26.Text = "NC"
        '
        'BoxSname1
        '
        Me.BoxSname1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BoxSname1.BackColor = System.Drawing.Color.White
        Me.BoxSname1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.BoxSname1.Controls.Add(Me.signvalx)
        Me.BoxSname1.Controls.Add(Me.led4)
        Me.BoxSname1.Controls.Add(Me.led3)
        Me.BoxSname1.Controls.Add(Me.led2)
        Me.BoxSname1.Controls.Add(Me.led1)
        Me.BoxSname1.Location = New System.Drawing.Point(289, 140)
        Me.BoxSname1.Margin = New System.Windows.Forms.Padding(1, 1, 1, 0)
        Me.BoxSname1.Name = "BoxSname1"
        Me.BoxSname1.Size = New System.Drawing.Size(134, 30)
        Me.BoxSname1.TabIndex = 50
        Me.BoxSname1.TabStop = False
        Me.BoxSname1.Text = "GroupBox5"
        Me.BoxSname1.Visible = False
        '
        'signvalx
        '
        Me.signvalx.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.signvalx.BackColor = System.Drawing.Color.White
        Me.signvalx.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.signvalx.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.signvalx.ForeColor = System.Drawing.Color.Red
        Me.signvalx.Location = New System.Drawing.Point(6, 12)
        Me.signvalx.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.signvalx.MaximumSize = New System.Drawing.Size(200, 0)
        Me.signvalx.Name = "signvalx"
        Me.signvalx.Size = New System.Drawing.Size(56, 15)
        Me.signvalx.TabIndex = 73
        Me.signvalx.Tag = ""
        Me.signvalx.Text = "NC"
        Me.signvalx.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'led4
        '
        Me.led4.BackColor = System.Drawing.Color.White
        Me.led4.Image = My.Resources.Resources.led_piccolo_verde
        Me.led4.Location = New System.Drawing.Point(108, 11)
        Me.led4.Margin = New System.Windows.Forms.Padding(1, 0, 1, 3)
        Me.led4.Name = "led4"
        Me.led4.Size = New System.Drawing.Size(20, 17)
        Me.led4.TabIndex = 72
        Me.led4.TabStop = False
        '
        'led3
        '
        Me.led3.BackColor = System.Drawing.Color.White
        Me.led3.Image = My.Resources.Resources.led_piccolo_verde
        Me.led3.Location = New System.Drawing.Point(94, 11)
        Me.led3.Margin = New System.Windows.Forms.Padding(1, 0, 1, 3)
        Me.led3.Name = "led3"
        Me.led3.Size = New System.Drawing.Size(20, 17)
        Me.led3.TabIndex = 71
        Me.led3.TabStop = False
        '
        'led2
        '
        Me.led2.BackColor = System.Drawing.Color.White
        Me.led2.Image = My.Resources.Resources.led_piccolo_verde
        Me.led2.Location = New System.Drawing.Point(80, 11)
        Me.led2.Margin = New System.Windows.Forms.Padding(1, 0, 1, 3)
        Me.led2.Name = "led2"
        Me.led2.Size = New System.Drawing.Size(20, 17)
        Me.led2.TabIndex = 70
        Me.led2.TabStop = False
        '
        'led1
        '
        Me.led1.BackColor = System.Drawing.Color.White
        Me.led1.Image = My.Resources.Resources.led_piccolo_verde
        Me.led1.Location = New System.Drawing.Point(65, 11)
        Me.led1.Margin = New System.Windows.Forms.Padding(1, 0, 1, 3)
        Me.led1.Name = "led1"
        Me.led1.Size = New System.Drawing.Size(20, 17)
        Me.led1.TabIndex = 69
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
        Me.InitializeComponentPart5()
        Me.InitializeComponentPart6()
        Me.InitializeComponentPart7()
    End Sub
End Class

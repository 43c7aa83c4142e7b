Partial Class RentaDex_Browser
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da 'Progettazione Windows Form'
    'Può essere modificata in 'Progettazione Windows Form.
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RentaDex_Browser))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.frame_utente = New System.Windows.Forms.GroupBox()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.TreeView1 = New System.Windows.Forms.TreeView()
        Me.ListaImmagini = New System.Windows.Forms.ImageList(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.PictureBox9 = New System.Windows.Forms.PictureBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.PulsanteSetupComEx = New System.Windows.Forms.Button()
        Me.PortBox = New System.Windows.Forms.ComboBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.intxrsList = New System.Windows.Forms.ComboBox()
        Me.LabelComStatus = New System.Windows.Forms.Label()
        Me.CONNLED = New System.Windows.Forms.PictureBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.modlabel = New System.Windows.Forms.Label()
        Me.Tips = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ECULABEL = New System.Windows.Forms.Label()
        Me.Titolo = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.PictureBox10 = New System.Windows.Forms.PictureBox()
        Me.linktv = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.LinkLabel9 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel5 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel6 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel7 = New System.Windows.Forms.LinkLabel()
        Me.stbar = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.micrologobox = New System.Windows.Forms.PictureBox()
        Me.casella3 = New System.Windows.Forms.Label()
        Me.casella8 = New System.Windows.Forms.Label()
        Me.casella7 = New System.Windows.Forms.Label()
        Me.casella6 = New System.Windows.Forms.Label()
        Me.casella5 = New System.Windows.Forms.Label()
        Me.casella4 = New System.Windows.Forms.Label()
        Me.casella2 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.casella1 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox8 = New System.Windows.Forms.PictureBox()
        Me.PictureBox7 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox4 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LinkLabel3 = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LinkLabel8 = New System.Windows.Forms.LinkLabel()
        Me.PictureSystem = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Tab3 = New System.Windows.Forms.TabPage()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.ArchivesExplorer = New System.Windows.Forms.TreeView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.arcrep = New System.Windows.Forms.Label()
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer4 = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.frame_utente.SuspendLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.CONNLED, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.micrologobox, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureSystem, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Tab3.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.frame_utente)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(319, 522)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'frame_utente
        '
        Me.frame_utente.Controls.Add(Me.Button13)
        Me.frame_utente.Controls.Add(Me.Button11)
        Me.frame_utente.Controls.Add(Me.Button7)
        Me.frame_utente.Controls.Add(Me.TreeView1)
        Me.frame_utente.Controls.Add(Me.Button3)
        Me.frame_utente.Controls.Add(Me.Button2)
        Me.frame_utente.Controls.Add(Me.Button1)
        Me.frame_utente.Controls.Add(Me.Label15)
        Me.frame_utente.Controls.Add(Me.Label14)
        Me.frame_utente.Controls.Add(Me.Label10)
        Me.frame_utente.Controls.Add(Me.PictureBox9)
        Me.frame_utente.Controls.Add(Me.GroupBox3)
        Me.frame_utente.Controls.Add(Me.Label13)
        Me.frame_utente.Controls.Add(Me.ComboBox1)
        Me.frame_utente.Font = New System.Drawing.Font("BankGothic Lt BT", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.frame_utente.Location = New System.Drawing.Point(6, 7)
        Me.frame_utente.Name = "frame_utente"
        Me.frame_utente.Size = New System.Drawing.Size(307, 509)
        Me.frame_utente.TabIndex = 36
        Me.frame_utente.TabStop = False
        Me.frame_utente.Tag = "Setup"
        Me.frame_utente.Text = "NC"
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(119, 473)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(71, 33)
        Me.Button13.TabIndex = 53
        Me.Button13.Text = "MatrixInt"
        Me.Button13.UseVisualStyleBackColor = True
        Me.Button13.Visible = False
        '
        'Button11
        '
        Me.Button11.AccessibleName = "SaveFileButton"
        Me.Button11.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button11.Font = New System.Drawing.Font("BankGothic Lt BT", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.Location = New System.Drawing.Point(6, 470)
        Me.Button11.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(113, 37)
        Me.Button11.TabIndex = 52
        Me.Button11.Tag = "rdecu"
        Me.Button11.Text = "Leggi ECU"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button7
        '
        Me.Button7.AccessibleName = "SaveFileButton"
        Me.Button7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.Font = New System.Drawing.Font("BankGothic Lt BT", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.Black
        Me.Button7.Location = New System.Drawing.Point(190, 470)
        Me.Button7.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(110, 37)
        Me.Button7.TabIndex = 51
        Me.Button7.Tag = "default"
        Me.Button7.Text = "Default"
        Me.Button7.UseVisualStyleBackColor = False
        '
        'TreeView1
        '
        Me.TreeView1.BackColor = System.Drawing.Color.White
        Me.TreeView1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView1.ForeColor = System.Drawing.Color.Black
        Me.TreeView1.HotTracking = True
        Me.TreeView1.ImageIndex = 0
        Me.TreeView1.ImageList = Me.ListaImmagini
        Me.TreeView1.Indent = 27
        Me.TreeView1.ItemHeight = 22
        Me.TreeView1.Location = New System.Drawing.Point(5, 122)
        Me.TreeView1.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.SelectedImageIndex = 0
        Me.TreeView1.Size = New System.Drawing.Size(294, 274)
        Me.TreeView1.TabIndex = 45
        '
        'ListaImmagini
        '
        Me.ListaImmagini.ImageStream = CType(resources.GetObject("ListaImmagini.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ListaImmagini.TransparentColor = System.Drawing.Color.Transparent
        Me.ListaImmagini.Images.SetKeyName(0, "forw.png")
        Me.ListaImmagini.Images.SetKeyName(1, "onoff.bmp")
        Me.ListaImmagini.Images.SetKeyName(2, "rollback.png")
        Me.ListaImmagini.Images.SetKeyName(3, "bullet_ball_glass_green.png")
        Me.ListaImmagini.Images.SetKeyName(4, "bullet_ball_glass_red.png")
        Me.ListaImmagini.Images.SetKeyName(5, "ORGCHART.ICO")
        Me.ListaImmagini.Images.SetKeyName(6, "SimView.ico")
        Me.ListaImmagini.Images.SetKeyName(7, "FilesTwo.gif")
        Me.ListaImmagini.Images.SetKeyName(8, "JTAG_NanoBoard.bmp")
        Me.ListaImmagini.Images.SetKeyName(9, "ecugif.gif")
        Me.ListaImmagini.Images.SetKeyName(10, "main_cpl_Ico43_ico_Ico1.ico")
        Me.ListaImmagini.Images.SetKeyName(11, "injgen.gif")
        Me.ListaImmagini.Images.SetKeyName(12, "explorer_exe_Ico50_ico_Ico1.ico")
        Me.ListaImmagini.Images.SetKeyName(13, "shell32_dll_Ico57_ico_Ico1.bmp")
        Me.ListaImmagini.Images.SetKeyName(14, "Convert 2.ico")
        Me.ListaImmagini.Images.SetKeyName(15, "il.gif")
        Me.ListaImmagini.Images.SetKeyName(16, "22_ico_3.ico")
        Me.ListaImmagini.Images.SetKeyName(17, "int.gif")
        Me.ListaImmagini.Images.SetKeyName(18, "GMap.gif")
        Me.ListaImmagini.Images.SetKeyName(19, "sensors_icon.png")
        Me.ListaImmagini.Images.SetKeyName(20, "injpet.gif")
        Me.ListaImmagini.Images.SetKeyName(21, "injgas.gif")
        Me.ListaImmagini.Images.SetKeyName(22, "Fileopen.gif")
        Me.ListaImmagini.Images.SetKeyName(23, "ICOECU2.bmp")
        Me.ListaImmagini.Images.SetKeyName(24, "AudioHS.png")
        Me.ListaImmagini.Images.SetKeyName(25, "compareversionsHS.png")
        Me.ListaImmagini.Images.SetKeyName(26, "RAM Drive_ico_5.bmp")
        Me.ListaImmagini.Images.SetKeyName(27, "shell32_dll_Ico373_ico_Ico1.bmp")
        Me.ListaImmagini.Images.SetKeyName(28, "Rich Text Format.bmp")
        Me.ListaImmagini.Images.SetKeyName(29, "temp_int.png")
        Me.ListaImmagini.Images.SetKeyName(30, "ActualSizeHS.png")
        Me.ListaImmagini.Images.SetKeyName(31, "CPG_int.png")
        Me.ListaImmagini.Images.SetKeyName(32, "ShowRulerHS.png")
        Me.ListaImmagini.Images.SetKeyName(33, "pdf.gif")
        Me.ListaImmagini.Images.SetKeyName(34, "ActualSizeHS.png")
        Me.ListaImmagini.Images.SetKeyName(35, "map_int.png")
        Me.ListaImmagini.Images.SetKeyName(36, "rid.png")
        Me.ListaImmagini.Images.SetKeyName(37, "noz.png")
        '
        'Button3
        '
        Me.Button3.AccessibleName = "SaveFileButton"
        Me.Button3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.Image = My.Resources.Resources.wizard1
        Me.Button3.Location = New System.Drawing.Point(6, 432)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(79, 38)
        Me.Button3.TabIndex = 35
        Me.Button3.Tag = "WizButton"
        Me.ToolTip1.SetToolTip(Me.Button3, "Procedura d'installazione guidata")
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Button2
        '
        Me.Button2.AccessibleName = "SaveFileButton"
        Me.Button2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Image = My.Resources.Resources.Help
        Me.Button2.Location = New System.Drawing.Point(115, 432)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(79, 38)
        Me.Button2.TabIndex = 49
        Me.Button2.Tag = "ManualsButton"
        Me.ToolTip1.SetToolTip(Me.Button2, "Procedura d'installazione guidata")
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Button1
        '
        Me.Button1.AccessibleName = "SaveFileButton"
        Me.Button1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.Enabled = False
        Me.Button1.Image = My.Resources.Resources.Custom_Step
        Me.Button1.Location = New System.Drawing.Point(221, 432)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 0, 1, 0)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(79, 38)
        Me.Button1.TabIndex = 47
        Me.Button1.Tag = "SwitchButton"
        Me.ToolTip1.SetToolTip(Me.Button1, "Procedura d'installazione guidata")
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Navy
        Me.Label15.Location = New System.Drawing.Point(103, 393)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(98, 47)
        Me.Label15.TabIndex = 50
        Me.Label15.Tag = "Manuals"
        Me.Label15.Text = "Manuals"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.Color.Navy
        Me.Label14.Location = New System.Drawing.Point(198, 393)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 45)
        Me.Label14.TabIndex = 48
        Me.Label14.Tag = "SwitchButton"
        Me.Label14.Text = "Quick Switch"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.Navy
        Me.Label10.Location = New System.Drawing.Point(2, 393)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(99, 45)
        Me.Label10.TabIndex = 46
        Me.Label10.Tag = "WizButton"
        Me.Label10.Text = "Wizard"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox9
        '
        Me.PictureBox9.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox9.Location = New System.Drawing.Point(12, 84)
        Me.PictureBox9.Name = "PictureBox9"
        Me.PictureBox9.Size = New System.Drawing.Size(52, 35)
        Me.PictureBox9.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox9.TabIndex = 44
        Me.PictureBox9.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.PulsanteSetupComEx)
        Me.GroupBox3.Controls.Add(Me.PortBox)
        Me.GroupBox3.Controls.Add(Me.Label11)
        Me.GroupBox3.Controls.Add(Me.intxrsList)
        Me.GroupBox3.Controls.Add(Me.LabelComStatus)
        Me.GroupBox3.Controls.Add(Me.CONNLED)
        Me.GroupBox3.Font = New System.Drawing.Font("Xenotron", 8.999999!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(3, 9)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(298, 65)
        Me.GroupBox3.TabIndex = 43
        Me.GroupBox3.TabStop = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Font = New System.Drawing.Font("Xenotron", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.LightSlateGray
        Me.Label9.Location = New System.Drawing.Point(131, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(44, 9)
        Me.Label9.TabIndex = 43
        Me.Label9.Tag = "COM_port"
        Me.Label9.Text = "COM"
        '
        'PulsanteSetupComEx
        '
        Me.PulsanteSetupComEx.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PulsanteSetupComEx.Image = My.Resources.Resources.Connect
        Me.PulsanteSetupComEx.Location = New System.Drawing.Point(6, 10)
        Me.PulsanteSetupComEx.Margin = New System.Windows.Forms.Padding(3, 3, 1, 1)
        Me.PulsanteSetupComEx.Name = "PulsanteSetupComEx"
        Me.PulsanteSetupComEx.Size = New System.Drawing.Size(119, 48)
        Me.PulsanteSetupComEx.TabIndex = 42
        Me.PulsanteSetupComEx.Tag = "ConnButton"
        Me.ToolTip1.SetToolTip(Me.PulsanteSetupComEx, "Connetti/Disconnetti")
        '
        'PortBox
        '
        Me.PortBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PortBox.FormattingEnabled = True
        Me.PortBox.Location = New System.Drawing.Point(129, 33)
        Me.PortBox.Name = "PortBox"
        Me.PortBox.Size = New System.Drawing.Size(163, 24)
        Me.PortBox.TabIndex = 37
        Me.PortBox.Tag = "ComCombo"
        Me.ToolTip1.SetToolTip(Me.PortBox, "Porta COM selezionata")
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(131, 41)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(117, 8)
        Me.Label11.TabIndex = 39
        Me.Label11.Tag = "Interpreter"
        Me.Label11.Text = "Interpreter"
        Me.Label11.Visible = False
        '
        'intxrsList
        '
        Me.intxrsList.Enabled = False
        Me.intxrsList.FormattingEnabled = True
        Me.intxrsList.Location = New System.Drawing.Point(133, 38)
        Me.intxrsList.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.intxrsList.Name = "intxrsList"
        Me.intxrsList.Size = New System.Drawing.Size(105, 16)
        Me.intxrsList.TabIndex = 38
        Me.intxrsList.Text = "IMP6 1.0.1.1"
        Me.ToolTip1.SetToolTip(Me.intxrsList, "Interprete selezionato")
        Me.intxrsList.Visible = False
        '
        'LabelComStatus
        '
        Me.LabelComStatus.AutoSize = True
        Me.LabelComStatus.Location = New System.Drawing.Point(98, 31)
        Me.LabelComStatus.Name = "LabelComStatus"
        Me.LabelComStatus.Size = New System.Drawing.Size(0, 8)
        Me.LabelComStatus.TabIndex = 36
        '
        'CONNLED
        '
        Me.CONNLED.Image = My.Resources.Resources.led_medio_giallo
        Me.CONNLED.Location = New System.Drawing.Point(262, 10)
        Me.CONNLED.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.CONNLED.Name = "CONNLED"
        Me.CONNLED.Size = New System.Drawing.Size(28, 22)
        Me.CONNLED.TabIndex = 2
        Me.CONNLED.TabStop = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Enabled = False
        Me.Label13.Font = New System.Drawing.Font("Xenotron", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.LightSlateGray
        Me.Label13.Location = New System.Drawing.Point(7, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(85, 8)
        Me.Label13.TabIndex = 41
        Me.Label13.Tag = "Language"
        Me.Label13.Text = "Language"
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"Italiano", "English"})
        Me.ComboBox1.Location = New System.Drawing.Point(132, 86)
        Me.ComboBox1.Margin = New System.Windows.Forms.Padding(0, 3, 3, 3)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(163, 24)
        Me.ComboBox1.TabIndex = 40
        Me.ComboBox1.Tag = "LanguageCombo"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Fuchsia
        Me.ImageList1.Images.SetKeyName(0, "VSFolder_closed.bmp")
        Me.ImageList1.Images.SetKeyName(1, "VSFolder_open.bmp")
        Me.ImageList1.Images.SetKeyName(2, "VSObject_Properties.bmp")
        Me.ImageList1.Images.SetKeyName(3, "VSObject_Properties.bmp")
        Me.ImageList1.Images.SetKeyName(4, "VSObject_Properties.bmp")
        Me.ImageList1.Images.SetKeyName(5, "5.bmp")
        Me.ImageList1.Images.SetKeyName(6, "StatsGeneric.bmp")
        Me.ImageList1.Images.SetKeyName(7, "Targa.PNG")
        Me.ImageList1.Images.SetKeyName(8, "user.bmp")
        Me.ImageList1.Images.SetKeyName(9, "VSObject_Properties.bmp")
        Me.ImageList1.Images.SetKeyName(10, "VSObject_Properties.bmp")
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TabControl1)
        Me.GroupBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox2.Location = New System.Drawing.Point(328, -3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(586, 524)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.Tab3)
        Me.TabControl1.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabControl1.Location = New System.Drawing.Point(6, 10)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.ShowToolTips = True
        Me.TabControl1.Size = New System.Drawing.Size(576, 510)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 45
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Panel3)
        Me.TabPage1.Controls.Add(Me.Panel1)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Cursor = System.Windows.Forms.Cursors.Default
        Me.TabPage1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TabPage1.Location = New System.Drawing.Point(4, 28)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(568, 478)
        Me.TabPage1.TabIndex = 3
        Me.TabPage1.Tag = "Menu"
        Me.TabPage1.Text = "Menu"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.SlateGray
        Me.Panel3.Controls.Add(Me.modlabel)
        Me.Panel3.Controls.Add(Me.Tips)
        Me.Panel3.Location = New System.Drawing.Point(0, 54)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(568, 24)
        Me.Panel3.TabIndex = 5
        '
        'modlabel
        '
        Me.modlabel.BackColor = System.Drawing.Color.Transparent
        Me.modlabel.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.modlabel.ForeColor = System.Drawing.Color.LightGray
        Me.modlabel.Location = New System.Drawing.Point(475, 1)
        Me.modlabel.Name = "modlabel"
        Me.modlabel.Size = New System.Drawing.Size(90, 22)
        Me.modlabel.TabIndex = 4
        Me.modlabel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Tips
        '
        Me.Tips.AccessibleName = "Tips"
        Me.Tips.BackColor = System.Drawing.Color.SlateGray
        Me.Tips.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tips.ForeColor = System.Drawing.Color.FloralWhite
        Me.Tips.Location = New System.Drawing.Point(0, 2)
        Me.Tips.Name = "Tips"
        Me.Tips.Size = New System.Drawing.Size(209, 24)
        Me.Tips.TabIndex = 1
        Me.Tips.Text = "NC"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label16)
        Me.Panel1.Controls.Add(Me.ECULABEL)
        Me.Panel1.Controls.Add(Me.Titolo)
        Me.Panel1.Location = New System.Drawing.Point(0, 1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(568, 74)
        Me.Panel1.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.Color.Navy
        Me.Label16.Location = New System.Drawing.Point(397, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(169, 14)
        Me.Label16.TabIndex = 4
        Me.Label16.Text = "Platform : Unidentified"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ECULABEL
        '
        Me.ECULABEL.BackColor = System.Drawing.Color.Transparent
        Me.ECULABEL.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ECULABEL.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ECULABEL.ForeColor = System.Drawing.Color.Navy
        Me.ECULABEL.Location = New System.Drawing.Point(342, 23)
        Me.ECULABEL.Name = "ECULABEL"
        Me.ECULABEL.Size = New System.Drawing.Size(220, 22)
        Me.ECULABEL.TabIndex = 3
        Me.ECULABEL.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Titolo
        '
        Me.Titolo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Titolo.Font = New System.Drawing.Font("Xenotron", 18.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Titolo.ForeColor = System.Drawing.Color.Navy
        Me.Titolo.Location = New System.Drawing.Point(6, 7)
        Me.Titolo.Name = "Titolo"
        Me.Titolo.Size = New System.Drawing.Size(556, 48)
        Me.Titolo.TabIndex = 0
        Me.Titolo.Text = "NC"
        '
        'Panel2
        '
        Me.Panel2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Panel2.BackColor = System.Drawing.Color.LightSlateGray
        Me.Panel2.Controls.Add(Me.PictureBox10)
        Me.Panel2.Controls.Add(Me.linktv)
        Me.Panel2.Controls.Add(Me.LinkLabel1)
        Me.Panel2.Controls.Add(Me.LogoBox)
        Me.Panel2.Controls.Add(Me.LinkLabel9)
        Me.Panel2.Controls.Add(Me.LinkLabel5)
        Me.Panel2.Controls.Add(Me.LinkLabel6)
        Me.Panel2.Controls.Add(Me.LinkLabel4)
        Me.Panel2.Controls.Add(Me.LinkLabel7)
        Me.Panel2.Controls.Add(Me.stbar)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.micrologobox)
        Me.Panel2.Controls.Add(Me.casella3)
        Me.Panel2.Controls.Add(Me.casella8)
        Me.Panel2.Controls.Add(Me.casella7)
        Me.Panel2.Controls.Add(Me.casella6)
        Me.Panel2.Controls.Add(Me.casella5)
        Me.Panel2.Controls.Add(Me.casella4)
        Me.Panel2.Controls.Add(Me.casella2)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.Label6)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.casella1)
        Me.Panel2.Controls.Add(Me.LinkLabel2)
        Me.Panel2.Controls.Add(Me.PictureBox8)
        Me.Panel2.Controls.Add(Me.PictureBox7)
        Me.Panel2.Controls.Add(Me.PictureBox6)
        Me.Panel2.Controls.Add(Me.PictureBox5)
        Me.Panel2.Controls.Add(Me.PictureBox4)
        Me.Panel2.Controls.Add(Me.PictureBox3)
        Me.Panel2.Controls.Add(Me.PictureBox2)
        Me.Panel2.Controls.Add(Me.PictureBox1)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.LinkLabel3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.LinkLabel8)
        Me.Panel2.Controls.Add(Me.PictureSystem)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Location = New System.Drawing.Point(0, 64)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(568, 416)
        Me.Panel2.TabIndex = 4
        '
        'PictureBox10
        '
        Me.PictureBox10.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox10.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox10.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox10.Image = CType(resources.GetObject("PictureBox10.Image"), System.Drawing.Image)
        Me.PictureBox10.Location = New System.Drawing.Point(351, 82)
        Me.PictureBox10.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox10.Name = "PictureBox10"
        Me.PictureBox10.Padding = New System.Windows.Forms.Padding(4)
        Me.PictureBox10.Size = New System.Drawing.Size(38, 32)
        Me.PictureBox10.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox10.TabIndex = 38
        Me.PictureBox10.TabStop = False
        '
        'linktv
        '
        Me.linktv.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.linktv.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.linktv.BackColor = System.Drawing.Color.Transparent
        Me.linktv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.linktv.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.linktv.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.linktv.LinkColor = System.Drawing.Color.White
        Me.linktv.Location = New System.Drawing.Point(386, 86)
        Me.linktv.Name = "linktv"
        Me.linktv.Size = New System.Drawing.Size(190, 22)
        Me.linktv.TabIndex = 37
        Me.linktv.TabStop = True
        Me.linktv.Tag = "tvlink"
        Me.linktv.Text = "Kunden-Fernwartung"
        Me.linktv.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.linktv.UseCompatibleTextRendering = True
        '
        'LinkLabel1
        '
        Me.LinkLabel1.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.LinkLabel1.LinkColor = System.Drawing.Color.White
        Me.LinkLabel1.Location = New System.Drawing.Point(44, 32)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(37, 24)
        Me.LinkLabel1.TabIndex = 0
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Link"
        Me.LinkLabel1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel1.UseCompatibleTextRendering = True
        '
        'LogoBox
        '
        Me.LogoBox.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LogoBox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LogoBox.Location = New System.Drawing.Point(355, 16)
        Me.LogoBox.Margin = New System.Windows.Forms.Padding(0, 0, 0, 1)
        Me.LogoBox.Name = "LogoBox"
        Me.LogoBox.Padding = New System.Windows.Forms.Padding(4)
        Me.LogoBox.Size = New System.Drawing.Size(210, 69)
        Me.LogoBox.TabIndex = 33
        Me.LogoBox.TabStop = False
        Me.LogoBox.WaitOnLoad = True
        '
        'LinkLabel9
        '
        Me.LinkLabel9.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel9.AutoSize = True
        Me.LinkLabel9.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel9.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.LinkLabel9.LinkColor = System.Drawing.Color.White
        Me.LinkLabel9.Location = New System.Drawing.Point(203, 31)
        Me.LinkLabel9.Name = "LinkLabel9"
        Me.LinkLabel9.Size = New System.Drawing.Size(37, 24)
        Me.LinkLabel9.TabIndex = 36
        Me.LinkLabel9.TabStop = True
        Me.LinkLabel9.Text = "Link"
        Me.LinkLabel9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel9.UseCompatibleTextRendering = True
        '
        'LinkLabel5
        '
        Me.LinkLabel5.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel5.AutoSize = True
        Me.LinkLabel5.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel5.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.LinkLabel5.LinkColor = System.Drawing.Color.White
        Me.LinkLabel5.Location = New System.Drawing.Point(43, 224)
        Me.LinkLabel5.Name = "LinkLabel5"
        Me.LinkLabel5.Size = New System.Drawing.Size(37, 24)
        Me.LinkLabel5.TabIndex = 12
        Me.LinkLabel5.TabStop = True
        Me.LinkLabel5.Text = "Link"
        Me.LinkLabel5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel5.UseCompatibleTextRendering = True
        '
        'LinkLabel6
        '
        Me.LinkLabel6.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel6.AutoSize = True
        Me.LinkLabel6.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel6.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.LinkLabel6.LinkColor = System.Drawing.Color.White
        Me.LinkLabel6.Location = New System.Drawing.Point(43, 276)
        Me.LinkLabel6.Name = "LinkLabel6"
        Me.LinkLabel6.Size = New System.Drawing.Size(37, 24)
        Me.LinkLabel6.TabIndex = 13
        Me.LinkLabel6.TabStop = True
        Me.LinkLabel6.Text = "Link"
        Me.LinkLabel6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel6.UseCompatibleTextRendering = True
        '
        'LinkLabel4
        '
        Me.LinkLabel4.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel4.AutoSize = True
        Me.LinkLabel4.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel4.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.LinkLabel4.LinkColor = System.Drawing.Color.White
        Me.LinkLabel4.Location = New System.Drawing.Point(43, 176)
        Me.LinkLabel4.Name = "LinkLabel4"
        Me.LinkLabel4.Size = New System.Drawing.Size(37, 24)
        Me.LinkLabel4.TabIndex = 11
        Me.LinkLabel4.TabStop = True
        Me.LinkLabel4.Text = "Link"
        Me.LinkLabel4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel4.UseCompatibleTextRendering = True
        '
        'LinkLabel7
        '
        Me.LinkLabel7.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel7.AutoSize = True
        Me.LinkLabel7.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel7.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.LinkLabel7.LinkColor = System.Drawing.Color.White
        Me.LinkLabel7.Location = New System.Drawing.Point(42, 320)
        Me.LinkLabel7.Name = "LinkLabel7"
        Me.LinkLabel7.Size = New System.Drawing.Size(37, 24)
        Me.LinkLabel7.TabIndex = 14
        Me.LinkLabel7.TabStop = True
        Me.LinkLabel7.Text = "Link"
        Me.LinkLabel7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel7.UseCompatibleTextRendering = True
        '
        'stbar
        '
        Me.stbar.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.stbar.BackColor = System.Drawing.Color.Transparent
        Me.stbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.stbar.ForeColor = System.Drawing.Color.White
        Me.stbar.Location = New System.Drawing.Point(290, 131)
        Me.stbar.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.stbar.Name = "stbar"
        Me.stbar.Size = New System.Drawing.Size(273, 102)
        Me.stbar.TabIndex = 17
        Me.stbar.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.White
        Me.Label12.Location = New System.Drawing.Point(506, 378)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(62, 12)
        Me.Label12.TabIndex = 35
        Me.Label12.Tag = "Developed by"
        Me.Label12.Text = "Developed by"
        '
        'micrologobox
        '
        Me.micrologobox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.micrologobox.Cursor = System.Windows.Forms.Cursors.Hand
        Me.micrologobox.Image = My.Resources.grafica_menu.MicroLogo
        Me.micrologobox.Location = New System.Drawing.Point(491, 390)
        Me.micrologobox.Margin = New System.Windows.Forms.Padding(0, 1, 0, 0)
        Me.micrologobox.Name = "micrologobox"
        Me.micrologobox.Padding = New System.Windows.Forms.Padding(4)
        Me.micrologobox.Size = New System.Drawing.Size(77, 26)
        Me.micrologobox.TabIndex = 34
        Me.micrologobox.TabStop = False
        Me.micrologobox.WaitOnLoad = True
        '
        'casella3
        '
        Me.casella3.AccessibleName = "casella3"
        Me.casella3.BackColor = System.Drawing.Color.White
        Me.casella3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.casella3.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.casella3.ForeColor = System.Drawing.Color.Black
        Me.casella3.Location = New System.Drawing.Point(312, 128)
        Me.casella3.Name = "casella3"
        Me.casella3.Size = New System.Drawing.Size(232, 32)
        Me.casella3.TabIndex = 26
        Me.casella3.Text = "-"
        Me.casella3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'casella8
        '
        Me.casella8.AccessibleName = "casella8"
        Me.casella8.BackColor = System.Drawing.Color.White
        Me.casella8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.casella8.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.casella8.ForeColor = System.Drawing.Color.Black
        Me.casella8.Location = New System.Drawing.Point(312, 368)
        Me.casella8.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.casella8.Name = "casella8"
        Me.casella8.Size = New System.Drawing.Size(232, 32)
        Me.casella8.TabIndex = 31
        Me.casella8.Text = "-"
        Me.casella8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'casella7
        '
        Me.casella7.AccessibleName = "casella7"
        Me.casella7.BackColor = System.Drawing.Color.White
        Me.casella7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.casella7.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.casella7.ForeColor = System.Drawing.Color.Black
        Me.casella7.Location = New System.Drawing.Point(312, 320)
        Me.casella7.Name = "casella7"
        Me.casella7.Size = New System.Drawing.Size(232, 32)
        Me.casella7.TabIndex = 30
        Me.casella7.Text = "-"
        Me.casella7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'casella6
        '
        Me.casella6.AccessibleName = "casella6"
        Me.casella6.BackColor = System.Drawing.Color.White
        Me.casella6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.casella6.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.casella6.ForeColor = System.Drawing.Color.Black
        Me.casella6.Location = New System.Drawing.Point(312, 272)
        Me.casella6.Name = "casella6"
        Me.casella6.Size = New System.Drawing.Size(232, 32)
        Me.casella6.TabIndex = 29
        Me.casella6.Text = "-"
        Me.casella6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'casella5
        '
        Me.casella5.AccessibleName = "casella5"
        Me.casella5.BackColor = System.Drawing.Color.White
        Me.casella5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.casella5.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.casella5.ForeColor = System.Drawing.Color.Black
        Me.casella5.Location = New System.Drawing.Point(312, 224)
        Me.casella5.Name = "casella5"
        Me.casella5.Size = New System.Drawing.Size(232, 32)
        Me.casella5.TabIndex = 28
        Me.casella5.Text = "-"
        Me.casella5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'casella4
        '
        Me.casella4.AccessibleName = "casella4"
        Me.casella4.BackColor = System.Drawing.Color.White
        Me.casella4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.casella4.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.casella4.ForeColor = System.Drawing.Color.Black
        Me.casella4.Location = New System.Drawing.Point(312, 176)
        Me.casella4.Name = "casella4"
        Me.casella4.Size = New System.Drawing.Size(232, 32)
        Me.casella4.TabIndex = 27
        Me.casella4.Text = "-"
        Me.casella4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'casella2
        '
        Me.casella2.AccessibleName = "casella2"
        Me.casella2.BackColor = System.Drawing.Color.White
        Me.casella2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.casella2.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.casella2.ForeColor = System.Drawing.Color.Black
        Me.casella2.Location = New System.Drawing.Point(312, 80)
        Me.casella2.Name = "casella2"
        Me.casella2.Size = New System.Drawing.Size(232, 32)
        Me.casella2.TabIndex = 25
        Me.casella2.Text = "-"
        Me.casella2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.White
        Me.Label7.Location = New System.Drawing.Point(199, 320)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(345, 32)
        Me.Label7.TabIndex = 23
        Me.Label7.Text = "Label7"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(199, 272)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(345, 32)
        Me.Label6.TabIndex = 22
        Me.Label6.Text = "Label6"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(199, 224)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(345, 32)
        Me.Label5.TabIndex = 21
        Me.Label5.Text = "Label5"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(199, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(341, 32)
        Me.Label2.TabIndex = 18
        Me.Label2.Text = "Label2"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'casella1
        '
        Me.casella1.AccessibleName = "casella1"
        Me.casella1.BackColor = System.Drawing.Color.White
        Me.casella1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.casella1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.casella1.ForeColor = System.Drawing.Color.Black
        Me.casella1.Location = New System.Drawing.Point(312, 32)
        Me.casella1.Name = "casella1"
        Me.casella1.Size = New System.Drawing.Size(232, 32)
        Me.casella1.TabIndex = 17
        Me.casella1.Text = "-"
        Me.casella1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LinkLabel2
        '
        Me.LinkLabel2.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.LinkLabel2.LinkColor = System.Drawing.Color.White
        Me.LinkLabel2.Location = New System.Drawing.Point(44, 80)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(37, 24)
        Me.LinkLabel2.TabIndex = 9
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Link"
        Me.LinkLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel2.UseCompatibleTextRendering = True
        '
        'PictureBox8
        '
        Me.PictureBox8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox8.Location = New System.Drawing.Point(4, 370)
        Me.PictureBox8.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox8.Name = "PictureBox8"
        Me.PictureBox8.Padding = New System.Windows.Forms.Padding(4)
        Me.PictureBox8.Size = New System.Drawing.Size(38, 32)
        Me.PictureBox8.TabIndex = 8
        Me.PictureBox8.TabStop = False
        '
        'PictureBox7
        '
        Me.PictureBox7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox7.Location = New System.Drawing.Point(4, 322)
        Me.PictureBox7.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox7.Name = "PictureBox7"
        Me.PictureBox7.Padding = New System.Windows.Forms.Padding(4)
        Me.PictureBox7.Size = New System.Drawing.Size(38, 32)
        Me.PictureBox7.TabIndex = 7
        Me.PictureBox7.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox6.Location = New System.Drawing.Point(3, 274)
        Me.PictureBox6.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Padding = New System.Windows.Forms.Padding(4)
        Me.PictureBox6.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox6.TabIndex = 6
        Me.PictureBox6.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox5.Location = New System.Drawing.Point(4, 226)
        Me.PictureBox5.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Padding = New System.Windows.Forms.Padding(4)
        Me.PictureBox5.Size = New System.Drawing.Size(38, 32)
        Me.PictureBox5.TabIndex = 5
        Me.PictureBox5.TabStop = False
        '
        'PictureBox4
        '
        Me.PictureBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox4.Location = New System.Drawing.Point(3, 178)
        Me.PictureBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox4.Name = "PictureBox4"
        Me.PictureBox4.Padding = New System.Windows.Forms.Padding(4)
        Me.PictureBox4.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox4.TabIndex = 4
        Me.PictureBox4.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox3.Location = New System.Drawing.Point(3, 130)
        Me.PictureBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Padding = New System.Windows.Forms.Padding(4)
        Me.PictureBox3.Size = New System.Drawing.Size(38, 32)
        Me.PictureBox3.TabIndex = 3
        Me.PictureBox3.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox2.Location = New System.Drawing.Point(3, 82)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Padding = New System.Windows.Forms.Padding(4)
        Me.PictureBox2.Size = New System.Drawing.Size(38, 32)
        Me.PictureBox2.TabIndex = 2
        Me.PictureBox2.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.PictureBox1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Location = New System.Drawing.Point(3, 32)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Padding = New System.Windows.Forms.Padding(4)
        Me.PictureBox1.Size = New System.Drawing.Size(39, 32)
        Me.PictureBox1.TabIndex = 1
        Me.PictureBox1.TabStop = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(199, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(102, 32)
        Me.Label3.TabIndex = 19
        Me.Label3.Text = "Label3"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel3
        '
        Me.LinkLabel3.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel3.AutoSize = True
        Me.LinkLabel3.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel3.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.LinkLabel3.LinkColor = System.Drawing.Color.White
        Me.LinkLabel3.Location = New System.Drawing.Point(44, 128)
        Me.LinkLabel3.Name = "LinkLabel3"
        Me.LinkLabel3.Size = New System.Drawing.Size(37, 24)
        Me.LinkLabel3.TabIndex = 10
        Me.LinkLabel3.TabStop = True
        Me.LinkLabel3.Text = "Link"
        Me.LinkLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel3.UseCompatibleTextRendering = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.White
        Me.Label4.Location = New System.Drawing.Point(199, 176)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(345, 32)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Label4"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.White
        Me.Label8.Location = New System.Drawing.Point(199, 368)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(345, 32)
        Me.Label8.TabIndex = 24
        Me.Label8.Text = "Label8"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LinkLabel8
        '
        Me.LinkLabel8.ActiveLinkColor = System.Drawing.Color.LightGray
        Me.LinkLabel8.AutoSize = True
        Me.LinkLabel8.BackColor = System.Drawing.Color.Transparent
        Me.LinkLabel8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel8.LinkArea = New System.Windows.Forms.LinkArea(0, 100)
        Me.LinkLabel8.LinkColor = System.Drawing.Color.White
        Me.LinkLabel8.Location = New System.Drawing.Point(42, 367)
        Me.LinkLabel8.Name = "LinkLabel8"
        Me.LinkLabel8.Size = New System.Drawing.Size(37, 24)
        Me.LinkLabel8.TabIndex = 15
        Me.LinkLabel8.TabStop = True
        Me.LinkLabel8.Text = "Link"
        Me.LinkLabel8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.LinkLabel8.UseCompatibleTextRendering = True
        '
        'PictureSystem
        '
        Me.PictureSystem.BackColor = System.Drawing.Color.Transparent
        Me.PictureSystem.BackgroundImage = MyResources.A4
        Me.PictureSystem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.PictureSystem.Location = New System.Drawing.Point(296, 224)
        Me.PictureSystem.Margin = New System.Windows.Forms.Padding(0)
        Me.PictureSystem.Name = "PictureSystem"
        Me.PictureSystem.Size = New System.Drawing.Size(299, 205)
        Me.PictureSystem.TabIndex = 32
        Me.PictureSystem.TabStop = False
        Me.PictureSystem.WaitOnLoad = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(15, 82)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(420, 200)
        Me.Label1.TabIndex = 16
        Me.Label1.Text = "Label1"
        '
        'Tab3
        '
        Me.Tab3.Controls.Add(Me.GroupBox6)
        Me.Tab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tab3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Tab3.Location = New System.Drawing.Point(4, 28)
        Me.Tab3.Margin = New System.Windows.Forms.Padding(5)
        Me.Tab3.Name = "Tab3"
        Me.Tab3.Padding = New System.Windows.Forms.Padding(3)
        Me.Tab3.Size = New System.Drawing.Size(568, 478)
        Me.Tab3.TabIndex = 2
        Me.Tab3.Tag = "Archive"
        Me.Tab3.Text = "Archive"
        Me.Tab3.UseVisualStyleBackColor = True
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox6.Controls.Add(Me.Button12)
        Me.GroupBox6.Controls.Add(Me.Button9)
        Me.GroupBox6.Controls.Add(Me.Button10)
        Me.GroupBox6.Controls.Add(Me.Button8)
        Me.GroupBox6.Controls.Add(Me.RadioButton3)
        Me.GroupBox6.Controls.Add(Me.RadioButton2)
        Me.GroupBox6.Controls.Add(Me.RadioButton1)
        Me.GroupBox6.Controls.Add(Me.ArchivesExplorer)
        Me.GroupBox6.Controls.Add(Me.Button5)
        Me.GroupBox6.Controls.Add(Me.Button4)
        Me.GroupBox6.Controls.Add(Me.Button6)
        Me.GroupBox6.Controls.Add(Me.GroupBox4)
        Me.GroupBox6.Location = New System.Drawing.Point(2, -6)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(566, 481)
        Me.GroupBox6.TabIndex = 12
        Me.GroupBox6.TabStop = False
        '
        'Button12
        '
        Me.Button12.Image = CType(resources.GetObject("Button12.Image"), System.Drawing.Image)
        Me.Button12.Location = New System.Drawing.Point(296, 383)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(71, 41)
        Me.Button12.TabIndex = 43
        Me.Button12.Tag = "refresh"
        Me.ToolTip1.SetToolTip(Me.Button12, "Leggi configurazione")
        '
        'Button9
        '
        Me.Button9.Image = My.Resources.Resources.Readecu
        Me.Button9.Location = New System.Drawing.Point(341, 382)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(71, 41)
        Me.Button9.TabIndex = 41
        Me.Button9.Tag = "rdconfigbutt"
        Me.ToolTip1.SetToolTip(Me.Button9, "Leggi configurazione")
        Me.Button9.Visible = False
        '
        'Button10
        '
        Me.Button10.Image = My.Resources.Resources.Writeecu2
        Me.Button10.Location = New System.Drawing.Point(477, 382)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(71, 41)
        Me.Button10.TabIndex = 42
        Me.Button10.Tag = "wrconfigbutt"
        Me.ToolTip1.SetToolTip(Me.Button10, "Scrivi configurazione")
        Me.Button10.Visible = False
        '
        'Button8
        '
        Me.Button8.Image = My.Resources.Resources.Fileopen
        Me.Button8.Location = New System.Drawing.Point(21, 383)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(71, 41)
        Me.Button8.TabIndex = 40
        Me.Button8.Tag = "openconfigbutt"
        Me.ToolTip1.SetToolTip(Me.Button8, "Aprif file di configurazione")
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton3.ForeColor = System.Drawing.Color.LightSlateGray
        Me.RadioButton3.Location = New System.Drawing.Point(5, 458)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(119, 20)
        Me.RadioButton3.TabIndex = 38
        Me.RadioButton3.TabStop = True
        Me.RadioButton3.Tag = "byowner"
        Me.RadioButton3.Text = "RadioButton3"
        Me.RadioButton3.UseVisualStyleBackColor = True
        Me.RadioButton3.Visible = False
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton2.ForeColor = System.Drawing.Color.LightSlateGray
        Me.RadioButton2.Location = New System.Drawing.Point(5, 440)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(56, 20)
        Me.RadioButton2.TabIndex = 37
        Me.RadioButton2.Tag = "all"
        Me.RadioButton2.Text = "Tutti"
        Me.RadioButton2.UseVisualStyleBackColor = True
        Me.RadioButton2.Visible = False
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Checked = True
        Me.RadioButton1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButton1.ForeColor = System.Drawing.Color.LightSlateGray
        Me.RadioButton1.Location = New System.Drawing.Point(5, 422)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(119, 20)
        Me.RadioButton1.TabIndex = 36
        Me.RadioButton1.TabStop = True
        Me.RadioButton1.Tag = "bybrand"
        Me.RadioButton1.Text = "RadioButton1"
        Me.RadioButton1.UseVisualStyleBackColor = True
        Me.RadioButton1.Visible = False
        '
        'ArchivesExplorer
        '
        Me.ArchivesExplorer.BackColor = System.Drawing.Color.White
        Me.ArchivesExplorer.ContextMenuStrip = Me.ContextMenuStrip1
        Me.ArchivesExplorer.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ArchivesExplorer.ForeColor = System.Drawing.Color.Black
        Me.ArchivesExplorer.HotTracking = True
        Me.ArchivesExplorer.ImageIndex = 0
        Me.ArchivesExplorer.ImageList = Me.ImageList1
        Me.ArchivesExplorer.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.ArchivesExplorer.Indent = 26
        Me.ArchivesExplorer.ItemHeight = 20
        Me.ArchivesExplorer.Location = New System.Drawing.Point(5, 14)
        Me.ArchivesExplorer.Margin = New System.Windows.Forms.Padding(3, 3, 10, 3)
        Me.ArchivesExplorer.Name = "ArchivesExplorer"
        Me.ArchivesExplorer.SelectedImageIndex = 0
        Me.ArchivesExplorer.Size = New System.Drawing.Size(556, 364)
        Me.ArchivesExplorer.TabIndex = 2
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem3})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(68, 48)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Image = My.Resources.Resources.Fileopen
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripMenuItem1.Tag = "OpenConfButton"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Image = My.Resources.Resources.DeleteFolderHS
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(67, 22)
        Me.ToolStripMenuItem3.Tag = "DeleteConfButton"
        Me.ToolStripMenuItem3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button5
        '
        Me.Button5.AccessibleName = "OpenFileButton"
        Me.Button5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button5.Image = My.Resources.grafica_bottoni.filesave
        Me.Button5.Location = New System.Drawing.Point(156, 383)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(71, 41)
        Me.Button5.TabIndex = 5
        Me.Button5.Tag = "SaveConfButton"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button5, "Salva file di settaggio")
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Button4
        '
        Me.Button4.AccessibleName = "OpenFileButton"
        Me.Button4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button4.Enabled = False
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(529, 426)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(68, 33)
        Me.Button4.TabIndex = 4
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button4, "Apri file di settaggio")
        Me.Button4.UseVisualStyleBackColor = False
        Me.Button4.Visible = False
        '
        'Button6
        '
        Me.Button6.AccessibleName = "OpenFileButton"
        Me.Button6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button6.Image = My.Resources.Resources.DeleteFolderHS
        Me.Button6.Location = New System.Drawing.Point(529, 427)
        Me.Button6.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(71, 47)
        Me.Button6.TabIndex = 6
        Me.Button6.Tag = "DeleteConfButton"
        Me.Button6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.Button6, "Elimina file di settaggio")
        Me.Button6.UseVisualStyleBackColor = False
        Me.Button6.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.arcrep)
        Me.GroupBox4.Location = New System.Drawing.Point(160, 421)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(394, 54)
        Me.GroupBox4.TabIndex = 39
        Me.GroupBox4.TabStop = False
        '
        'arcrep
        '
        Me.arcrep.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.arcrep.ForeColor = System.Drawing.Color.Black
        Me.arcrep.Location = New System.Drawing.Point(6, 11)
        Me.arcrep.Name = "arcrep"
        Me.arcrep.Size = New System.Drawing.Size(382, 41)
        Me.arcrep.TabIndex = 49
        Me.arcrep.Tag = ""
        Me.arcrep.Text = "-"
        '
        'ToolTip1
        '
        Me.ToolTip1.BackColor = System.Drawing.Color.LightYellow
        Me.ToolTip1.ToolTipIcon = System.Windows.Forms.ToolTipIcon.Info
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'Timer2
        '
        Me.Timer2.Interval = 1000
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'Timer3
        '
        Me.Timer3.Interval = 2000
        '
        'Timer4
        '
        Me.Timer4.Interval = 50
        '
        'RentaDex_Browser
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(915, 527)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "RentaDex_Browser"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "DEC2001 - IMPX PCInt"
        Me.GroupBox1.ResumeLayout(False)
        Me.frame_utente.ResumeLayout(False)
        Me.frame_utente.PerformLayout()
        CType(Me.PictureBox9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.CONNLED, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.PictureBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.micrologobox, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureSystem, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Tab3.ResumeLayout(False)
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

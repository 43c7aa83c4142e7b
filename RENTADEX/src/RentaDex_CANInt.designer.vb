Partial Class RentaDex_CANInt
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in uso Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ContSend = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.Lbl_status = New System.Windows.Forms.Label()
        Me.Lbl_stat = New System.Windows.Forms.Label()
        Me.Lbl_version = New System.Windows.Forms.Label()
        Me.Lbl_vers = New System.Windows.Forms.Label()
        Me.Lbl_speed = New System.Windows.Forms.Label()
        Me.Cmb_speed = New System.Windows.Forms.ComboBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Lbl_freq = New System.Windows.Forms.Label()
        Me.Cmb_freq = New System.Windows.Forms.ComboBox()
        Me.Chb_timer = New System.Windows.Forms.CheckBox()
        Me.TextBox8 = New System.Windows.Forms.TextBox()
        Me.TextBox7 = New System.Windows.Forms.TextBox()
        Me.TextBox6 = New System.Windows.Forms.TextBox()
        Me.TextBox5 = New System.Windows.Forms.TextBox()
        Me.TextBox4 = New System.Windows.Forms.TextBox()
        Me.TextBox3 = New System.Windows.Forms.TextBox()
        Me.TextBox2 = New System.Windows.Forms.TextBox()
        Me.Btn_send = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Cmb_len = New System.Windows.Forms.ComboBox()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.Mask_dec_tx = New System.Windows.Forms.TextBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Mask_hex_tx = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Txt_offsetB = New System.Windows.Forms.TextBox()
        Me.Txt_offsetA = New System.Windows.Forms.TextBox()
        Me.VBBcb = New System.Windows.Forms.ComboBox()
        Me.VBAcb = New System.Windows.Forms.ComboBox()
        Me.VBBlbl = New System.Windows.Forms.Label()
        Me.VBAlbl = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.dispB = New System.Windows.Forms.Label()
        Me.dispA = New System.Windows.Forms.Label()
        Me.Msg_ID_stk = New System.Windows.Forms.GroupBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Lbl_dec = New System.Windows.Forms.Label()
        Me.Mask_dec_rx = New System.Windows.Forms.TextBox()
        Me.Btn_apply = New System.Windows.Forms.Button()
        Me.Lbl_hex = New System.Windows.Forms.Label()
        Me.Mask_hex_rx = New System.Windows.Forms.TextBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Lbl_length = New System.Windows.Forms.Label()
        Me.Lbl_len = New System.Windows.Forms.Label()
        Me.Rx_mask = New System.Windows.Forms.Label()
        Me.ComboBox8 = New System.Windows.Forms.ComboBox()
        Me.ComboBox7 = New System.Windows.Forms.ComboBox()
        Me.ComboBox6 = New System.Windows.Forms.ComboBox()
        Me.ComboBox5 = New System.Windows.Forms.ComboBox()
        Me.ComboBox4 = New System.Windows.Forms.ComboBox()
        Me.ComboBox3 = New System.Windows.Forms.ComboBox()
        Me.ComboBox2 = New System.Windows.Forms.ComboBox()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Lbl_B8 = New System.Windows.Forms.Label()
        Me.Lbl_B7 = New System.Windows.Forms.Label()
        Me.Lbl_B6 = New System.Windows.Forms.Label()
        Me.Lbl_B5 = New System.Windows.Forms.Label()
        Me.Lbl_B4 = New System.Windows.Forms.Label()
        Me.Lbl_B3 = New System.Windows.Forms.Label()
        Me.Lbl_B2 = New System.Windows.Forms.Label()
        Me.Lbl_B1 = New System.Windows.Forms.Label()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Lbl_corr2_len = New System.Windows.Forms.RichTextBox()
        Me.Lbl_corr2_vel = New System.Windows.Forms.RichTextBox()
        Me.Lbl_corr1_len = New System.Windows.Forms.RichTextBox()
        Me.Lbl_corr1_vel = New System.Windows.Forms.RichTextBox()
        Me.Lbl_flusso = New System.Windows.Forms.RichTextBox()
        Me.Lbl_temp_aria = New System.Windows.Forms.RichTextBox()
        Me.Lbl_carico = New System.Windows.Forms.RichTextBox()
        Me.Lbl_vel = New System.Windows.Forms.RichTextBox()
        Me.Lbl_conf = New System.Windows.Forms.RichTextBox()
        Me.Lbl_sys = New System.Windows.Forms.RichTextBox()
        Me.Lbl_temp = New System.Windows.Forms.RichTextBox()
        Me.Lbl_RPM = New System.Windows.Forms.RichTextBox()
        Me.Lbl_corr2_lenS = New System.Windows.Forms.Label()
        Me.Lbl_corr2_vels = New System.Windows.Forms.Label()
        Me.Lbl_corr1_lenS = New System.Windows.Forms.Label()
        Me.Lbl_corr1_vels = New System.Windows.Forms.Label()
        Me.Chb12 = New System.Windows.Forms.CheckBox()
        Me.Chb11 = New System.Windows.Forms.CheckBox()
        Me.Chb10 = New System.Windows.Forms.CheckBox()
        Me.Chb9 = New System.Windows.Forms.CheckBox()
        Me.Lbl_flussos = New System.Windows.Forms.Label()
        Me.Chb8 = New System.Windows.Forms.CheckBox()
        Me.Lbl_temp_arias = New System.Windows.Forms.Label()
        Me.Chb7 = New System.Windows.Forms.CheckBox()
        Me.Lbl_caricos = New System.Windows.Forms.Label()
        Me.Chb6 = New System.Windows.Forms.CheckBox()
        Me.Lbl_vels = New System.Windows.Forms.Label()
        Me.Chb5 = New System.Windows.Forms.CheckBox()
        Me.Lbl_confs = New System.Windows.Forms.Label()
        Me.Chb4 = New System.Windows.Forms.CheckBox()
        Me.Lbl_syss = New System.Windows.Forms.Label()
        Me.Chb3 = New System.Windows.Forms.CheckBox()
        Me.Lbl_temps = New System.Windows.Forms.Label()
        Me.Lbl_RPMs = New System.Windows.Forms.Label()
        Me.Chb2 = New System.Windows.Forms.CheckBox()
        Me.Chb1 = New System.Windows.Forms.CheckBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.Msg_ID_stk.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ContSend
        '
        Me.ContSend.Interval = 200
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(781, 664)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox9)
        Me.TabPage1.Controls.Add(Me.GroupBox6)
        Me.TabPage1.Controls.Add(Me.GroupBox4)
        Me.TabPage1.Controls.Add(Me.GroupBox8)
        Me.TabPage1.Controls.Add(Me.Msg_ID_stk)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(773, 638)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "CAN"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.Lbl_status)
        Me.GroupBox9.Controls.Add(Me.Lbl_stat)
        Me.GroupBox9.Controls.Add(Me.Lbl_version)
        Me.GroupBox9.Controls.Add(Me.Lbl_vers)
        Me.GroupBox9.Controls.Add(Me.Lbl_speed)
        Me.GroupBox9.Controls.Add(Me.Cmb_speed)
        Me.GroupBox9.Location = New System.Drawing.Point(18, 528)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(201, 100)
        Me.GroupBox9.TabIndex = 54
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Text = "CAN Info"
        '
        'Lbl_status
        '
        Me.Lbl_status.AutoSize = True
        Me.Lbl_status.Location = New System.Drawing.Point(116, 19)
        Me.Lbl_status.Name = "Lbl_status"
        Me.Lbl_status.Size = New System.Drawing.Size(62, 13)
        Me.Lbl_status.TabIndex = 40
        Me.Lbl_status.Text = "CAN Status"
        '
        'Lbl_stat
        '
        Me.Lbl_stat.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_stat.Location = New System.Drawing.Point(34, 19)
        Me.Lbl_stat.Name = "Lbl_stat"
        Me.Lbl_stat.Size = New System.Drawing.Size(76, 21)
        Me.Lbl_stat.TabIndex = 39
        Me.Lbl_stat.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_version
        '
        Me.Lbl_version.AutoSize = True
        Me.Lbl_version.Location = New System.Drawing.Point(116, 43)
        Me.Lbl_version.Name = "Lbl_version"
        Me.Lbl_version.Size = New System.Drawing.Size(67, 13)
        Me.Lbl_version.TabIndex = 38
        Me.Lbl_version.Text = "CAN Version"
        '
        'Lbl_vers
        '
        Me.Lbl_vers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_vers.Location = New System.Drawing.Point(34, 43)
        Me.Lbl_vers.Name = "Lbl_vers"
        Me.Lbl_vers.Size = New System.Drawing.Size(76, 21)
        Me.Lbl_vers.TabIndex = 37
        Me.Lbl_vers.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_speed
        '
        Me.Lbl_speed.AutoSize = True
        Me.Lbl_speed.Location = New System.Drawing.Point(116, 67)
        Me.Lbl_speed.Name = "Lbl_speed"
        Me.Lbl_speed.Size = New System.Drawing.Size(38, 13)
        Me.Lbl_speed.TabIndex = 33
        Me.Lbl_speed.Text = "Speed"
        '
        'Cmb_speed
        '
        Me.Cmb_speed.FormattingEnabled = True
        Me.Cmb_speed.Items.AddRange(New Object() {"125", "250", "500", "1000"})
        Me.Cmb_speed.Location = New System.Drawing.Point(34, 67)
        Me.Cmb_speed.Name = "Cmb_speed"
        Me.Cmb_speed.Size = New System.Drawing.Size(76, 21)
        Me.Cmb_speed.TabIndex = 0
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.Lbl_freq)
        Me.GroupBox6.Controls.Add(Me.Cmb_freq)
        Me.GroupBox6.Controls.Add(Me.Chb_timer)
        Me.GroupBox6.Controls.Add(Me.TextBox8)
        Me.GroupBox6.Controls.Add(Me.TextBox7)
        Me.GroupBox6.Controls.Add(Me.TextBox6)
        Me.GroupBox6.Controls.Add(Me.TextBox5)
        Me.GroupBox6.Controls.Add(Me.TextBox4)
        Me.GroupBox6.Controls.Add(Me.TextBox3)
        Me.GroupBox6.Controls.Add(Me.TextBox2)
        Me.GroupBox6.Controls.Add(Me.Btn_send)
        Me.GroupBox6.Controls.Add(Me.TextBox1)
        Me.GroupBox6.Controls.Add(Me.Cmb_len)
        Me.GroupBox6.Controls.Add(Me.GroupBox7)
        Me.GroupBox6.Controls.Add(Me.Label29)
        Me.GroupBox6.Controls.Add(Me.Label40)
        Me.GroupBox6.Controls.Add(Me.Label41)
        Me.GroupBox6.Controls.Add(Me.Label42)
        Me.GroupBox6.Controls.Add(Me.Label43)
        Me.GroupBox6.Controls.Add(Me.Label44)
        Me.GroupBox6.Controls.Add(Me.Label45)
        Me.GroupBox6.Controls.Add(Me.Label46)
        Me.GroupBox6.Controls.Add(Me.Label47)
        Me.GroupBox6.Location = New System.Drawing.Point(542, 7)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(209, 614)
        Me.GroupBox6.TabIndex = 53
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Tx Node"
        '
        'Lbl_freq
        '
        Me.Lbl_freq.AutoSize = True
        Me.Lbl_freq.Location = New System.Drawing.Point(123, 451)
        Me.Lbl_freq.Name = "Lbl_freq"
        Me.Lbl_freq.Size = New System.Drawing.Size(72, 13)
        Me.Lbl_freq.TabIndex = 7
        Me.Lbl_freq.Text = "Intervallo (ms)"
        '
        'Cmb_freq
        '
        Me.Cmb_freq.FormattingEnabled = True
        Me.Cmb_freq.Items.AddRange(New Object() {"100", "200", "300", "400", "500"})
        Me.Cmb_freq.Location = New System.Drawing.Point(62, 448)
        Me.Cmb_freq.Name = "Cmb_freq"
        Me.Cmb_freq.Size = New System.Drawing.Size(56, 21)
        Me.Cmb_freq.TabIndex = 15
        '
        'Chb_timer
        '
        Me.Chb_timer.AutoSize = True
        Me.Chb_timer.Location = New System.Drawing.Point(62, 424)
        Me.Chb_timer.Name = "Chb_timer"
        Me.Chb_timer.Size = New System.Drawing.Size(102, 17)
        Me.Chb_timer.TabIndex = 14
        Me.Chb_timer.Text = "Automatic send "
        Me.Chb_timer.UseVisualStyleBackColor = True
        '
        'TextBox8
        '
        Me.TextBox8.Location = New System.Drawing.Point(62, 346)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(76, 20)
        Me.TextBox8.TabIndex = 12
        Me.TextBox8.Text = "0"
        '
        'TextBox7
        '
        Me.TextBox7.Location = New System.Drawing.Point(62, 318)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(76, 20)
        Me.TextBox7.TabIndex = 11
        Me.TextBox7.Text = "0"
        '
        'TextBox6
        '
        Me.TextBox6.Location = New System.Drawing.Point(62, 290)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(76, 20)
        Me.TextBox6.TabIndex = 10
        Me.TextBox6.Text = "0"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(62, 262)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(76, 20)
        Me.TextBox5.TabIndex = 9
        Me.TextBox5.Text = "0"
        '
        'TextBox4
        '
        Me.TextBox4.Location = New System.Drawing.Point(62, 234)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(76, 20)
        Me.TextBox4.TabIndex = 8
        Me.TextBox4.Text = "0"
        '
        'TextBox3
        '
        Me.TextBox3.Location = New System.Drawing.Point(62, 206)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(76, 20)
        Me.TextBox3.TabIndex = 7
        Me.TextBox3.Text = "0"
        '
        'TextBox2
        '
        Me.TextBox2.Location = New System.Drawing.Point(62, 178)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(76, 20)
        Me.TextBox2.TabIndex = 6
        Me.TextBox2.Text = "0"
        '
        'Btn_send
        '
        Me.Btn_send.Location = New System.Drawing.Point(62, 383)
        Me.Btn_send.Name = "Btn_send"
        Me.Btn_send.Size = New System.Drawing.Size(76, 23)
        Me.Btn_send.TabIndex = 13
        Me.Btn_send.Text = "Invia"
        Me.Btn_send.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(62, 150)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(76, 20)
        Me.TextBox1.TabIndex = 5
        Me.TextBox1.Text = "0"
        '
        'Cmb_len
        '
        Me.Cmb_len.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Cmb_len.FormattingEnabled = True
        Me.Cmb_len.Items.AddRange(New Object() {"0", "1", "2", "3", "4", "5", "6", "7", "8"})
        Me.Cmb_len.Location = New System.Drawing.Point(62, 114)
        Me.Cmb_len.Name = "Cmb_len"
        Me.Cmb_len.Size = New System.Drawing.Size(56, 21)
        Me.Cmb_len.TabIndex = 4
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Label48)
        Me.GroupBox7.Controls.Add(Me.Mask_dec_tx)
        Me.GroupBox7.Controls.Add(Me.Label49)
        Me.GroupBox7.Controls.Add(Me.Mask_hex_tx)
        Me.GroupBox7.Location = New System.Drawing.Point(9, 19)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(193, 78)
        Me.GroupBox7.TabIndex = 33
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "CAN Message ID mask"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(88, 48)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(62, 13)
        Me.Label48.TabIndex = 6
        Me.Label48.Text = "Mask (Dec)"
        '
        'Mask_dec_tx
        '
        Me.Mask_dec_tx.Location = New System.Drawing.Point(25, 45)
        Me.Mask_dec_tx.Name = "Mask_dec_tx"
        Me.Mask_dec_tx.Size = New System.Drawing.Size(57, 20)
        Me.Mask_dec_tx.TabIndex = 3
        Me.Mask_dec_tx.Text = "0"
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(88, 24)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(61, 13)
        Me.Label49.TabIndex = 2
        Me.Label49.Text = "Mask (Hex)"
        '
        'Mask_hex_tx
        '
        Me.Mask_hex_tx.Location = New System.Drawing.Point(25, 21)
        Me.Mask_hex_tx.Name = "Mask_hex_tx"
        Me.Mask_hex_tx.Size = New System.Drawing.Size(57, 20)
        Me.Mask_hex_tx.TabIndex = 2
        Me.Mask_hex_tx.Text = "0"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(124, 117)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(40, 13)
        Me.Label29.TabIndex = 32
        Me.Label29.Text = "Length"
        '
        'Label40
        '
        Me.Label40.Location = New System.Drawing.Point(32, 347)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(28, 17)
        Me.Label40.TabIndex = 12
        Me.Label40.Text = "B8"
        Me.Label40.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label41
        '
        Me.Label41.Location = New System.Drawing.Point(32, 319)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(28, 17)
        Me.Label41.TabIndex = 11
        Me.Label41.Text = "B7"
        Me.Label41.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(31, 291)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(28, 17)
        Me.Label42.TabIndex = 10
        Me.Label42.Text = "B6"
        Me.Label42.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label43
        '
        Me.Label43.Location = New System.Drawing.Point(32, 263)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(28, 17)
        Me.Label43.TabIndex = 9
        Me.Label43.Text = "B5"
        Me.Label43.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label44
        '
        Me.Label44.Location = New System.Drawing.Point(32, 235)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(28, 17)
        Me.Label44.TabIndex = 8
        Me.Label44.Text = "B4"
        Me.Label44.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label45
        '
        Me.Label45.Location = New System.Drawing.Point(31, 207)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(28, 17)
        Me.Label45.TabIndex = 7
        Me.Label45.Text = "B3"
        Me.Label45.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label46
        '
        Me.Label46.Location = New System.Drawing.Point(32, 179)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(28, 17)
        Me.Label46.TabIndex = 6
        Me.Label46.Text = "B2"
        Me.Label46.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label47
        '
        Me.Label47.Location = New System.Drawing.Point(32, 151)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(28, 17)
        Me.Label47.TabIndex = 5
        Me.Label47.Text = "B1"
        Me.Label47.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.Txt_offsetB)
        Me.GroupBox4.Controls.Add(Me.Txt_offsetA)
        Me.GroupBox4.Controls.Add(Me.VBBcb)
        Me.GroupBox4.Controls.Add(Me.VBAcb)
        Me.GroupBox4.Controls.Add(Me.VBBlbl)
        Me.GroupBox4.Controls.Add(Me.VBAlbl)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label10)
        Me.GroupBox4.Location = New System.Drawing.Point(18, 441)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(314, 81)
        Me.GroupBox4.TabIndex = 52
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Value Builder"
        '
        'Txt_offsetB
        '
        Me.Txt_offsetB.Location = New System.Drawing.Point(240, 47)
        Me.Txt_offsetB.Name = "Txt_offsetB"
        Me.Txt_offsetB.Size = New System.Drawing.Size(57, 20)
        Me.Txt_offsetB.TabIndex = 33
        Me.Txt_offsetB.Text = "0"
        '
        'Txt_offsetA
        '
        Me.Txt_offsetA.Location = New System.Drawing.Point(240, 19)
        Me.Txt_offsetA.Name = "Txt_offsetA"
        Me.Txt_offsetA.Size = New System.Drawing.Size(57, 20)
        Me.Txt_offsetA.TabIndex = 7
        Me.Txt_offsetA.Text = "0"
        '
        'VBBcb
        '
        Me.VBBcb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VBBcb.FormattingEnabled = True
        Me.VBBcb.Items.AddRange(New Object() {"0,001", "0,01", "0,1", "0,125", "0,25", "0,5", "1", "10", "100", "1000"})
        Me.VBBcb.Location = New System.Drawing.Point(169, 46)
        Me.VBBcb.Name = "VBBcb"
        Me.VBBcb.Size = New System.Drawing.Size(65, 21)
        Me.VBBcb.TabIndex = 32
        '
        'VBAcb
        '
        Me.VBAcb.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.VBAcb.FormattingEnabled = True
        Me.VBAcb.Items.AddRange(New Object() {"0,001", "0,01", "0,1", "0,125", "0,25", "0,5", "1", "10", "100", "1000"})
        Me.VBAcb.Location = New System.Drawing.Point(169, 19)
        Me.VBAcb.Name = "VBAcb"
        Me.VBAcb.Size = New System.Drawing.Size(65, 21)
        Me.VBAcb.TabIndex = 29
        '
        'VBBlbl
        '
        Me.VBBlbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VBBlbl.Location = New System.Drawing.Point(35, 46)
        Me.VBBlbl.Name = "VBBlbl"
        Me.VBBlbl.Size = New System.Drawing.Size(128, 21)
        Me.VBBlbl.TabIndex = 31
        Me.VBBlbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'VBAlbl
        '
        Me.VBAlbl.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.VBAlbl.Location = New System.Drawing.Point(35, 19)
        Me.VBAlbl.Name = "VBAlbl"
        Me.VBAlbl.Size = New System.Drawing.Size(128, 21)
        Me.VBAlbl.TabIndex = 29
        Me.VBAlbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(7, 50)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(28, 17)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "B"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(7, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 17)
        Me.Label10.TabIndex = 29
        Me.Label10.Text = "A"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.Label32)
        Me.GroupBox8.Controls.Add(Me.Label31)
        Me.GroupBox8.Controls.Add(Me.dispB)
        Me.GroupBox8.Controls.Add(Me.dispA)
        Me.GroupBox8.Location = New System.Drawing.Point(338, 441)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(158, 180)
        Me.GroupBox8.TabIndex = 51
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Parameters"
        '
        'Label32
        '
        Me.Label32.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label32.Location = New System.Drawing.Point(16, 95)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(28, 17)
        Me.Label32.TabIndex = 31
        Me.Label32.Text = "B"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label31
        '
        Me.Label31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.Location = New System.Drawing.Point(16, 19)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(28, 17)
        Me.Label31.TabIndex = 30
        Me.Label31.Text = "A"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'dispB
        '
        Me.dispB.BackColor = System.Drawing.Color.LawnGreen
        Me.dispB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dispB.Font = New System.Drawing.Font("LCD", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dispB.Location = New System.Drawing.Point(19, 115)
        Me.dispB.Name = "dispB"
        Me.dispB.Size = New System.Drawing.Size(121, 46)
        Me.dispB.TabIndex = 1
        Me.dispB.Text = "0000"
        Me.dispB.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'dispA
        '
        Me.dispA.BackColor = System.Drawing.Color.LawnGreen
        Me.dispA.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.dispA.Font = New System.Drawing.Font("LCD", 36.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dispA.Location = New System.Drawing.Point(19, 41)
        Me.dispA.Name = "dispA"
        Me.dispA.Size = New System.Drawing.Size(121, 46)
        Me.dispA.TabIndex = 0
        Me.dispA.Text = "0000"
        Me.dispA.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Msg_ID_stk
        '
        Me.Msg_ID_stk.Controls.Add(Me.Label12)
        Me.Msg_ID_stk.Controls.Add(Me.Label13)
        Me.Msg_ID_stk.Controls.Add(Me.Label14)
        Me.Msg_ID_stk.Controls.Add(Me.Label15)
        Me.Msg_ID_stk.Controls.Add(Me.Label16)
        Me.Msg_ID_stk.Controls.Add(Me.Label17)
        Me.Msg_ID_stk.Controls.Add(Me.Label18)
        Me.Msg_ID_stk.Controls.Add(Me.Label19)
        Me.Msg_ID_stk.Controls.Add(Me.Label20)
        Me.Msg_ID_stk.Controls.Add(Me.Label21)
        Me.Msg_ID_stk.Controls.Add(Me.Label22)
        Me.Msg_ID_stk.Controls.Add(Me.Label23)
        Me.Msg_ID_stk.Controls.Add(Me.Label24)
        Me.Msg_ID_stk.Controls.Add(Me.Label25)
        Me.Msg_ID_stk.Controls.Add(Me.Label26)
        Me.Msg_ID_stk.Controls.Add(Me.Label27)
        Me.Msg_ID_stk.Enabled = False
        Me.Msg_ID_stk.Location = New System.Drawing.Point(338, 7)
        Me.Msg_ID_stk.Name = "Msg_ID_stk"
        Me.Msg_ID_stk.Size = New System.Drawing.Size(158, 242)
        Me.Msg_ID_stk.TabIndex = 49
        Me.Msg_ID_stk.TabStop = False
        Me.Msg_ID_stk.Text = "Message ID stack"
        '
        'Label12
        '
        Me.Label12.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label12.Location = New System.Drawing.Point(63, 209)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(76, 21)
        Me.Label12.TabIndex = 36
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label13
        '
        Me.Label13.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label13.Location = New System.Drawing.Point(63, 181)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(76, 21)
        Me.Label13.TabIndex = 35
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label14.Location = New System.Drawing.Point(63, 153)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(76, 21)
        Me.Label14.TabIndex = 34
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label15.Location = New System.Drawing.Point(63, 125)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(76, 21)
        Me.Label15.TabIndex = 33
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label16.Location = New System.Drawing.Point(63, 97)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(76, 21)
        Me.Label16.TabIndex = 32
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label17.Location = New System.Drawing.Point(63, 69)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(76, 21)
        Me.Label17.TabIndex = 31
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label18
        '
        Me.Label18.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label18.Location = New System.Drawing.Point(63, 41)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(76, 21)
        Me.Label18.TabIndex = 30
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(63, 13)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 21)
        Me.Label19.TabIndex = 29
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(20, 209)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(28, 17)
        Me.Label20.TabIndex = 28
        Me.Label20.Text = "B8"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(20, 181)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(28, 17)
        Me.Label21.TabIndex = 27
        Me.Label21.Text = "B7"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(20, 153)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(28, 17)
        Me.Label22.TabIndex = 26
        Me.Label22.Text = "B6"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.Location = New System.Drawing.Point(20, 125)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(28, 17)
        Me.Label23.TabIndex = 25
        Me.Label23.Text = "B5"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(20, 97)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(28, 17)
        Me.Label24.TabIndex = 24
        Me.Label24.Text = "B4"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label25
        '
        Me.Label25.Location = New System.Drawing.Point(20, 69)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(28, 17)
        Me.Label25.TabIndex = 23
        Me.Label25.Text = "B3"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(20, 41)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(28, 17)
        Me.Label26.TabIndex = 22
        Me.Label26.Text = "B2"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label27
        '
        Me.Label27.Location = New System.Drawing.Point(20, 15)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(28, 17)
        Me.Label27.TabIndex = 21
        Me.Label27.Text = "B1"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.GroupBox2)
        Me.GroupBox1.Controls.Add(Me.GroupBox5)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 7)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(273, 428)
        Me.GroupBox1.TabIndex = 32
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Rx Node"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Lbl_dec)
        Me.GroupBox2.Controls.Add(Me.Mask_dec_rx)
        Me.GroupBox2.Controls.Add(Me.Btn_apply)
        Me.GroupBox2.Controls.Add(Me.Lbl_hex)
        Me.GroupBox2.Controls.Add(Me.Mask_hex_rx)
        Me.GroupBox2.Location = New System.Drawing.Point(9, 19)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(163, 98)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "CAN Message ID mask"
        '
        'Lbl_dec
        '
        Me.Lbl_dec.AutoSize = True
        Me.Lbl_dec.Location = New System.Drawing.Point(88, 48)
        Me.Lbl_dec.Name = "Lbl_dec"
        Me.Lbl_dec.Size = New System.Drawing.Size(62, 13)
        Me.Lbl_dec.TabIndex = 6
        Me.Lbl_dec.Text = "Mask (Dec)"
        '
        'Mask_dec_rx
        '
        Me.Mask_dec_rx.Location = New System.Drawing.Point(25, 45)
        Me.Mask_dec_rx.Name = "Mask_dec_rx"
        Me.Mask_dec_rx.Size = New System.Drawing.Size(57, 20)
        Me.Mask_dec_rx.TabIndex = 1
        Me.Mask_dec_rx.Text = "0"
        '
        'Btn_apply
        '
        Me.Btn_apply.Location = New System.Drawing.Point(25, 69)
        Me.Btn_apply.Name = "Btn_apply"
        Me.Btn_apply.Size = New System.Drawing.Size(96, 23)
        Me.Btn_apply.TabIndex = 4
        Me.Btn_apply.Text = "Applica"
        Me.Btn_apply.UseVisualStyleBackColor = True
        '
        'Lbl_hex
        '
        Me.Lbl_hex.AutoSize = True
        Me.Lbl_hex.Location = New System.Drawing.Point(88, 24)
        Me.Lbl_hex.Name = "Lbl_hex"
        Me.Lbl_hex.Size = New System.Drawing.Size(61, 13)
        Me.Lbl_hex.TabIndex = 2
        Me.Lbl_hex.Text = "Mask (Hex)"
        '
        'Mask_hex_rx
        '
        Me.Mask_hex_rx.Location = New System.Drawing.Point(25, 21)
        Me.Mask_hex_rx.Name = "Mask_hex_rx"
        Me.Mask_hex_rx.Size = New System.Drawing.Size(57, 20)
        Me.Mask_hex_rx.TabIndex = 0
        Me.Mask_hex_rx.Text = "0"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.CheckBox1)
        Me.GroupBox5.Location = New System.Drawing.Point(178, 19)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(86, 98)
        Me.GroupBox5.TabIndex = 5
        Me.GroupBox5.TabStop = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Checked = True
        Me.CheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox1.Location = New System.Drawing.Point(15, 41)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(59, 17)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Enable"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Lbl_length)
        Me.GroupBox3.Controls.Add(Me.Lbl_len)
        Me.GroupBox3.Controls.Add(Me.Rx_mask)
        Me.GroupBox3.Controls.Add(Me.ComboBox8)
        Me.GroupBox3.Controls.Add(Me.ComboBox7)
        Me.GroupBox3.Controls.Add(Me.ComboBox6)
        Me.GroupBox3.Controls.Add(Me.ComboBox5)
        Me.GroupBox3.Controls.Add(Me.ComboBox4)
        Me.GroupBox3.Controls.Add(Me.ComboBox3)
        Me.GroupBox3.Controls.Add(Me.ComboBox2)
        Me.GroupBox3.Controls.Add(Me.ComboBox1)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Lbl_B8)
        Me.GroupBox3.Controls.Add(Me.Lbl_B7)
        Me.GroupBox3.Controls.Add(Me.Lbl_B6)
        Me.GroupBox3.Controls.Add(Me.Lbl_B5)
        Me.GroupBox3.Controls.Add(Me.Lbl_B4)
        Me.GroupBox3.Controls.Add(Me.Lbl_B3)
        Me.GroupBox3.Controls.Add(Me.Lbl_B2)
        Me.GroupBox3.Controls.Add(Me.Lbl_B1)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 123)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(255, 297)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "CAN Watch"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(7, 34)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(28, 17)
        Me.Label9.TabIndex = 32
        Me.Label9.Text = "ID"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_length
        '
        Me.Lbl_length.AutoSize = True
        Me.Lbl_length.Location = New System.Drawing.Point(189, 36)
        Me.Lbl_length.Name = "Lbl_length"
        Me.Lbl_length.Size = New System.Drawing.Size(40, 13)
        Me.Lbl_length.TabIndex = 32
        Me.Lbl_length.Text = "Length"
        '
        'Lbl_len
        '
        Me.Lbl_len.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Lbl_len.Location = New System.Drawing.Point(139, 32)
        Me.Lbl_len.Name = "Lbl_len"
        Me.Lbl_len.Size = New System.Drawing.Size(44, 21)
        Me.Lbl_len.TabIndex = 30
        Me.Lbl_len.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Rx_mask
        '
        Me.Rx_mask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Rx_mask.Location = New System.Drawing.Point(50, 32)
        Me.Rx_mask.Name = "Rx_mask"
        Me.Rx_mask.Size = New System.Drawing.Size(76, 21)
        Me.Rx_mask.TabIndex = 29
        Me.Rx_mask.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ComboBox8
        '
        Me.ComboBox8.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox8.FormattingEnabled = True
        Me.ComboBox8.Items.AddRange(New Object() {"", "AH", "AL", "BH", "BL"})
        Me.ComboBox8.Location = New System.Drawing.Point(139, 268)
        Me.ComboBox8.Name = "ComboBox8"
        Me.ComboBox8.Size = New System.Drawing.Size(44, 21)
        Me.ComboBox8.TabIndex = 28
        '
        'ComboBox7
        '
        Me.ComboBox7.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox7.FormattingEnabled = True
        Me.ComboBox7.Items.AddRange(New Object() {"", "AH", "AL", "BH", "BL"})
        Me.ComboBox7.Location = New System.Drawing.Point(139, 240)
        Me.ComboBox7.Name = "ComboBox7"
        Me.ComboBox7.Size = New System.Drawing.Size(44, 21)
        Me.ComboBox7.TabIndex = 27
        '
        'ComboBox6
        '
        Me.ComboBox6.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox6.FormattingEnabled = True
        Me.ComboBox6.Items.AddRange(New Object() {"", "AH", "AL", "BH", "BL"})
        Me.ComboBox6.Location = New System.Drawing.Point(139, 212)
        Me.ComboBox6.Name = "ComboBox6"
        Me.ComboBox6.Size = New System.Drawing.Size(44, 21)
        Me.ComboBox6.TabIndex = 26
        '
        'ComboBox5
        '
        Me.ComboBox5.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox5.FormattingEnabled = True
        Me.ComboBox5.Items.AddRange(New Object() {"", "AH", "AL", "BH", "BL"})
        Me.ComboBox5.Location = New System.Drawing.Point(139, 184)
        Me.ComboBox5.Name = "ComboBox5"
        Me.ComboBox5.Size = New System.Drawing.Size(44, 21)
        Me.ComboBox5.TabIndex = 25
        '
        'ComboBox4
        '
        Me.ComboBox4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"", "AH", "AL", "BH", "BL"})
        Me.ComboBox4.Location = New System.Drawing.Point(139, 156)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(44, 21)
        Me.ComboBox4.TabIndex = 24
        '
        'ComboBox3
        '
        Me.ComboBox3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Items.AddRange(New Object() {"", "AH", "AL", "BH", "BL"})
        Me.ComboBox3.Location = New System.Drawing.Point(139, 128)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(44, 21)
        Me.ComboBox3.TabIndex = 23
        '
        'ComboBox2
        '
        Me.ComboBox2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"", "AH", "AL", "BH", "BL"})
        Me.ComboBox2.Location = New System.Drawing.Point(139, 100)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(44, 21)
        Me.ComboBox2.TabIndex = 22
        '
        'ComboBox1
        '
        Me.ComboBox1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"", "AH", "AL", "BH", "BL"})
        Me.ComboBox1.Location = New System.Drawing.Point(139, 72)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(44, 21)
        Me.ComboBox1.TabIndex = 21
        '
        'Label8
        '
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label8.Location = New System.Drawing.Point(50, 268)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 21)
        Me.Label8.TabIndex = 20
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label7
        '
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label7.Location = New System.Drawing.Point(50, 240)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(76, 21)
        Me.Label7.TabIndex = 19
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label6.Location = New System.Drawing.Point(50, 212)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(76, 21)
        Me.Label6.TabIndex = 18
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label5
        '
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(50, 184)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 21)
        Me.Label5.TabIndex = 17
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(50, 156)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(76, 21)
        Me.Label4.TabIndex = 16
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label3.Location = New System.Drawing.Point(50, 128)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 21)
        Me.Label3.TabIndex = 15
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Location = New System.Drawing.Point(50, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 21)
        Me.Label2.TabIndex = 14
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label1.Location = New System.Drawing.Point(50, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(76, 21)
        Me.Label1.TabIndex = 13
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_B8
        '
        Me.Lbl_B8.Location = New System.Drawing.Point(7, 268)
        Me.Lbl_B8.Name = "Lbl_B8"
        Me.Lbl_B8.Size = New System.Drawing.Size(28, 17)
        Me.Lbl_B8.TabIndex = 12
        Me.Lbl_B8.Text = "B8"
        Me.Lbl_B8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_B7
        '
        Me.Lbl_B7.Location = New System.Drawing.Point(7, 240)
        Me.Lbl_B7.Name = "Lbl_B7"
        Me.Lbl_B7.Size = New System.Drawing.Size(28, 17)
        Me.Lbl_B7.TabIndex = 11
        Me.Lbl_B7.Text = "B7"
        Me.Lbl_B7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_B6
        '
        Me.Lbl_B6.Location = New System.Drawing.Point(7, 212)
        Me.Lbl_B6.Name = "Lbl_B6"
        Me.Lbl_B6.Size = New System.Drawing.Size(28, 17)
        Me.Lbl_B6.TabIndex = 10
        Me.Lbl_B6.Text = "B6"
        Me.Lbl_B6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_B5
        '
        Me.Lbl_B5.Location = New System.Drawing.Point(7, 184)
        Me.Lbl_B5.Name = "Lbl_B5"
        Me.Lbl_B5.Size = New System.Drawing.Size(28, 17)
        Me.Lbl_B5.TabIndex = 9
        Me.Lbl_B5.Text = "B5"
        Me.Lbl_B5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_B4
        '
        Me.Lbl_B4.Location = New System.Drawing.Point(7, 156)
        Me.Lbl_B4.Name = "Lbl_B4"
        Me.Lbl_B4.Size = New System.Drawing.Size(28, 17)
        Me.Lbl_B4.TabIndex = 8
        Me.Lbl_B4.Text = "B4"
        Me.Lbl_B4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_B3
        '
        Me.Lbl_B3.Location = New System.Drawing.Point(7, 128)
        Me.Lbl_B3.Name = "Lbl_B3"
        Me.Lbl_B3.Size = New System.Drawing.Size(28, 17)
        Me.Lbl_B3.TabIndex = 7
        Me.Lbl_B3.Text = "B3"
        Me.Lbl_B3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_B2
        '
        Me.Lbl_B2.Location = New System.Drawing.Point(7, 100)
        Me.Lbl_B2.Name = "Lbl_B2"
        Me.Lbl_B2.Size = New System.Drawing.Size(28, 17)
        Me.Lbl_B2.TabIndex = 6
        Me.Lbl_B2.Text = "B2"
        Me.Lbl_B2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl_B1
        '
        Me.Lbl_B1.Location = New System.Drawing.Point(7, 74)
        Me.Lbl_B1.Name = "Lbl_B1"
        Me.Lbl_B1.Size = New System.Drawing.Size(28, 17)
        Me.Lbl_B1.TabIndex = 5
        Me.Lbl_B1.Text = "B1"
        Me.Lbl_B1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Lbl_corr2_len)
        Me.TabPage2.Controls.Add(Me.Lbl_corr2_vel)
        Me.TabPage2.Controls.Add(Me.Lbl_corr1_len)
        Me.TabPage2.Controls.Add(Me.Lbl_corr1_vel)
        Me.TabPage2.Controls.Add(Me.Lbl_flusso)
        Me.TabPage2.Controls.Add(Me.Lbl_temp_aria)
        Me.TabPage2.Controls.Add(Me.Lbl_carico)
        Me.TabPage2.Controls.Add(Me.Lbl_vel)
        Me.TabPage2.Controls.Add(Me.Lbl_conf)
        Me.TabPage2.Controls.Add(Me.Lbl_sys)
        Me.TabPage2.Controls.Add(Me.Lbl_temp)
        Me.TabPage2.Controls.Add(Me.Lbl_RPM)
        Me.TabPage2.Controls.Add(Me.Lbl_corr2_lenS)
        Me.TabPage2.Controls.Add(Me.Lbl_corr2_vels)
        Me.TabPage2.Controls.Add(Me.Lbl_corr1_lenS)
        Me.TabPage2.Controls.Add(Me.Lbl_corr1_vels)
        Me.TabPage2.Controls.Add(Me.Chb12)
        Me.TabPage2.Controls.Add(Me.Chb11)
        Me.TabPage2.Controls.Add(Me.Chb10)
        Me.TabPage2.Controls.Add(Me.Chb9)
        Me.TabPage2.Controls.Add(Me.Lbl_flussos)
        Me.TabPage2.Controls.Add(Me.Chb8)
        Me.TabPage2.Controls.Add(Me.Lbl_temp_arias)
        Me.TabPage2.Controls.Add(Me.Chb7)
        Me.TabPage2.Controls.Add(Me.Lbl_caricos)
        Me.TabPage2.Controls.Add(Me.Chb6)
        Me.TabPage2.Controls.Add(Me.Lbl_vels)
        Me.TabPage2.Controls.Add(Me.Chb5)
        Me.TabPage2.Controls.Add(Me.Lbl_confs)
        Me.TabPage2.Controls.Add(Me.Chb4)
        Me.TabPage2.Controls.Add(Me.Lbl_syss)
        Me.TabPage2.Controls.Add(Me.Chb3)
        Me.TabPage2.Controls.Add(Me.Lbl_temps)
        Me.TabPage2.Controls.Add(Me.Lbl_RPMs)
        Me.TabPage2.Controls.Add(Me.Chb2)
        Me.TabPage2.Controls.Add(Me.Chb1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(773, 638)
        Me.TabPage2.TabIndex = 0
        Me.TabPage2.Text = "OBD"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Lbl_corr2_len
        '
        Me.Lbl_corr2_len.AcceptsTab = True
        Me.Lbl_corr2_len.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_corr2_len.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_corr2_len.DetectUrls = False
        Me.Lbl_corr2_len.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_corr2_len.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_corr2_len.Location = New System.Drawing.Point(60, 575)
        Me.Lbl_corr2_len.Multiline = False
        Me.Lbl_corr2_len.Name = "Lbl_corr2_len"
        Me.Lbl_corr2_len.ReadOnly = True
        Me.Lbl_corr2_len.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_corr2_len.TabIndex = 47
        Me.Lbl_corr2_len.Text = "8888"
        '
        'Lbl_corr2_vel
        '
        Me.Lbl_corr2_vel.AcceptsTab = True
        Me.Lbl_corr2_vel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_corr2_vel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_corr2_vel.DetectUrls = False
        Me.Lbl_corr2_vel.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_corr2_vel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_corr2_vel.Location = New System.Drawing.Point(60, 525)
        Me.Lbl_corr2_vel.Multiline = False
        Me.Lbl_corr2_vel.Name = "Lbl_corr2_vel"
        Me.Lbl_corr2_vel.ReadOnly = True
        Me.Lbl_corr2_vel.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_corr2_vel.TabIndex = 46
        Me.Lbl_corr2_vel.Text = "8888"
        '
        'Lbl_corr1_len
        '
        Me.Lbl_corr1_len.AcceptsTab = True
        Me.Lbl_corr1_len.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_corr1_len.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_corr1_len.DetectUrls = False
        Me.Lbl_corr1_len.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_corr1_len.ForeColor = System.Drawing.Color.Lime
        Me.Lbl_corr1_len.Location = New System.Drawing.Point(60, 275)
        Me.Lbl_corr1_len.Multiline = False
        Me.Lbl_corr1_len.Name = "Lbl_corr1_len"
        Me.Lbl_corr1_len.ReadOnly = True
        Me.Lbl_corr1_len.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_corr1_len.TabIndex = 45
        Me.Lbl_corr1_len.Text = ""
        '
        'Lbl_corr1_vel
        '
        Me.Lbl_corr1_vel.AcceptsTab = True
        Me.Lbl_corr1_vel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_corr1_vel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_corr1_vel.DetectUrls = False
        Me.Lbl_corr1_vel.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_corr1_vel.ForeColor = System.Drawing.Color.Lime
        Me.Lbl_corr1_vel.Location = New System.Drawing.Point(60, 225)
        Me.Lbl_corr1_vel.Multiline = False
        Me.Lbl_corr1_vel.Name = "Lbl_corr1_vel"
        Me.Lbl_corr1_vel.ReadOnly = True
        Me.Lbl_corr1_vel.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_corr1_vel.TabIndex = 44
        Me.Lbl_corr1_vel.Text = ""
        '
        'Lbl_flusso
        '
        Me.Lbl_flusso.AcceptsTab = True
        Me.Lbl_flusso.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_flusso.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_flusso.DetectUrls = False
        Me.Lbl_flusso.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_flusso.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_flusso.Location = New System.Drawing.Point(60, 425)
        Me.Lbl_flusso.Multiline = False
        Me.Lbl_flusso.Name = "Lbl_flusso"
        Me.Lbl_flusso.ReadOnly = True
        Me.Lbl_flusso.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_flusso.TabIndex = 43
        Me.Lbl_flusso.Text = "8888"
        '
        'Lbl_temp_aria
        '
        Me.Lbl_temp_aria.AcceptsTab = True
        Me.Lbl_temp_aria.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_temp_aria.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_temp_aria.DetectUrls = False
        Me.Lbl_temp_aria.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_temp_aria.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_temp_aria.Location = New System.Drawing.Point(60, 476)
        Me.Lbl_temp_aria.Multiline = False
        Me.Lbl_temp_aria.Name = "Lbl_temp_aria"
        Me.Lbl_temp_aria.ReadOnly = True
        Me.Lbl_temp_aria.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_temp_aria.TabIndex = 42
        Me.Lbl_temp_aria.Text = "8888"
        '
        'Lbl_carico
        '
        Me.Lbl_carico.AcceptsTab = True
        Me.Lbl_carico.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_carico.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_carico.DetectUrls = False
        Me.Lbl_carico.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_carico.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_carico.Location = New System.Drawing.Point(60, 125)
        Me.Lbl_carico.Multiline = False
        Me.Lbl_carico.Name = "Lbl_carico"
        Me.Lbl_carico.ReadOnly = True
        Me.Lbl_carico.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_carico.TabIndex = 41
        Me.Lbl_carico.Text = ""
        '
        'Lbl_vel
        '
        Me.Lbl_vel.AcceptsTab = True
        Me.Lbl_vel.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_vel.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_vel.DetectUrls = False
        Me.Lbl_vel.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_vel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_vel.Location = New System.Drawing.Point(60, 375)
        Me.Lbl_vel.Multiline = False
        Me.Lbl_vel.Name = "Lbl_vel"
        Me.Lbl_vel.ReadOnly = True
        Me.Lbl_vel.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_vel.TabIndex = 40
        Me.Lbl_vel.Text = "8888"
        '
        'Lbl_conf
        '
        Me.Lbl_conf.AcceptsTab = True
        Me.Lbl_conf.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_conf.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_conf.DetectUrls = False
        Me.Lbl_conf.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_conf.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_conf.Location = New System.Drawing.Point(60, 175)
        Me.Lbl_conf.Multiline = False
        Me.Lbl_conf.Name = "Lbl_conf"
        Me.Lbl_conf.ReadOnly = True
        Me.Lbl_conf.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_conf.TabIndex = 39
        Me.Lbl_conf.Text = "8888"
        '
        'Lbl_sys
        '
        Me.Lbl_sys.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_sys.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_sys.DetectUrls = False
        Me.Lbl_sys.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_sys.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_sys.Location = New System.Drawing.Point(60, 325)
        Me.Lbl_sys.Multiline = False
        Me.Lbl_sys.Name = "Lbl_sys"
        Me.Lbl_sys.ReadOnly = True
        Me.Lbl_sys.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_sys.TabIndex = 38
        Me.Lbl_sys.Text = "8888"
        '
        'Lbl_temp
        '
        Me.Lbl_temp.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_temp.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_temp.DetectUrls = False
        Me.Lbl_temp.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_temp.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_temp.Location = New System.Drawing.Point(60, 75)
        Me.Lbl_temp.Multiline = False
        Me.Lbl_temp.Name = "Lbl_temp"
        Me.Lbl_temp.ReadOnly = True
        Me.Lbl_temp.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_temp.TabIndex = 37
        Me.Lbl_temp.Text = "8888"
        '
        'Lbl_RPM
        '
        Me.Lbl_RPM.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(99, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_RPM.Cursor = System.Windows.Forms.Cursors.Default
        Me.Lbl_RPM.DetectUrls = False
        Me.Lbl_RPM.Font = New System.Drawing.Font("LCD", 27.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RPM.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Lbl_RPM.Location = New System.Drawing.Point(60, 25)
        Me.Lbl_RPM.Multiline = False
        Me.Lbl_RPM.Name = "Lbl_RPM"
        Me.Lbl_RPM.ReadOnly = True
        Me.Lbl_RPM.Size = New System.Drawing.Size(140, 40)
        Me.Lbl_RPM.TabIndex = 36
        Me.Lbl_RPM.Text = "8888 "
        '
        'Lbl_corr2_lenS
        '
        Me.Lbl_corr2_lenS.AutoSize = True
        Me.Lbl_corr2_lenS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_corr2_lenS.Location = New System.Drawing.Point(206, 575)
        Me.Lbl_corr2_lenS.Name = "Lbl_corr2_lenS"
        Me.Lbl_corr2_lenS.Size = New System.Drawing.Size(203, 16)
        Me.Lbl_corr2_lenS.TabIndex = 35
        Me.Lbl_corr2_lenS.Text = "CORRETTORE BANCO 2 LENTO"
        '
        'Lbl_corr2_vels
        '
        Me.Lbl_corr2_vels.AutoSize = True
        Me.Lbl_corr2_vels.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_corr2_vels.Location = New System.Drawing.Point(206, 525)
        Me.Lbl_corr2_vels.Name = "Lbl_corr2_vels"
        Me.Lbl_corr2_vels.Size = New System.Drawing.Size(214, 16)
        Me.Lbl_corr2_vels.TabIndex = 34
        Me.Lbl_corr2_vels.Text = "CORRETTORE BANCO 2 VELOCE"
        '
        'Lbl_corr1_lenS
        '
        Me.Lbl_corr1_lenS.AutoSize = True
        Me.Lbl_corr1_lenS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_corr1_lenS.Location = New System.Drawing.Point(206, 275)
        Me.Lbl_corr1_lenS.Name = "Lbl_corr1_lenS"
        Me.Lbl_corr1_lenS.Size = New System.Drawing.Size(203, 16)
        Me.Lbl_corr1_lenS.TabIndex = 33
        Me.Lbl_corr1_lenS.Text = "CORRETTORE BANCO 1 LENTO"
        '
        'Lbl_corr1_vels
        '
        Me.Lbl_corr1_vels.AutoSize = True
        Me.Lbl_corr1_vels.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_corr1_vels.Location = New System.Drawing.Point(206, 225)
        Me.Lbl_corr1_vels.Name = "Lbl_corr1_vels"
        Me.Lbl_corr1_vels.Size = New System.Drawing.Size(214, 16)
        Me.Lbl_corr1_vels.TabIndex = 32
        Me.Lbl_corr1_vels.Text = "CORRETTORE BANCO 1 VELOCE"
        '
        'Chb12
        '
        Me.Chb12.AutoSize = True
        Me.Chb12.Location = New System.Drawing.Point(39, 575)
        Me.Chb12.Name = "Chb12"
        Me.Chb12.Size = New System.Drawing.Size(15, 14)
        Me.Chb12.TabIndex = 31
        Me.Chb12.UseVisualStyleBackColor = True
        '
        'Chb11
        '
        Me.Chb11.AutoSize = True
        Me.Chb11.Location = New System.Drawing.Point(39, 525)
        Me.Chb11.Name = "Chb11"
        Me.Chb11.Size = New System.Drawing.Size(15, 14)
        Me.Chb11.TabIndex = 30
        Me.Chb11.UseVisualStyleBackColor = True
        '
        'Chb10
        '
        Me.Chb10.AutoSize = True
        Me.Chb10.Location = New System.Drawing.Point(39, 476)
        Me.Chb10.Name = "Chb10"
        Me.Chb10.Size = New System.Drawing.Size(15, 14)
        Me.Chb10.TabIndex = 29
        Me.Chb10.UseVisualStyleBackColor = True
        '
        'Chb9
        '
        Me.Chb9.AutoSize = True
        Me.Chb9.Location = New System.Drawing.Point(39, 425)
        Me.Chb9.Name = "Chb9"
        Me.Chb9.Size = New System.Drawing.Size(15, 14)
        Me.Chb9.TabIndex = 24
        Me.Chb9.UseVisualStyleBackColor = True
        '
        'Lbl_flussos
        '
        Me.Lbl_flussos.AutoSize = True
        Me.Lbl_flussos.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_flussos.Location = New System.Drawing.Point(206, 425)
        Me.Lbl_flussos.Name = "Lbl_flussos"
        Me.Lbl_flussos.Size = New System.Drawing.Size(150, 16)
        Me.Lbl_flussos.TabIndex = 23
        Me.Lbl_flussos.Text = "FLUSSO ASPIRAZIONE"
        '
        'Chb8
        '
        Me.Chb8.AutoSize = True
        Me.Chb8.Checked = True
        Me.Chb8.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chb8.Location = New System.Drawing.Point(39, 375)
        Me.Chb8.Name = "Chb8"
        Me.Chb8.Size = New System.Drawing.Size(15, 14)
        Me.Chb8.TabIndex = 21
        Me.Chb8.UseVisualStyleBackColor = True
        '
        'Lbl_temp_arias
        '
        Me.Lbl_temp_arias.AutoSize = True
        Me.Lbl_temp_arias.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_temp_arias.Location = New System.Drawing.Point(206, 476)
        Me.Lbl_temp_arias.Name = "Lbl_temp_arias"
        Me.Lbl_temp_arias.Size = New System.Drawing.Size(207, 16)
        Me.Lbl_temp_arias.TabIndex = 20
        Me.Lbl_temp_arias.Text = "TEMPERATURA ARIA ASPIRATA"
        '
        'Chb7
        '
        Me.Chb7.AutoSize = True
        Me.Chb7.Checked = True
        Me.Chb7.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chb7.Location = New System.Drawing.Point(39, 325)
        Me.Chb7.Name = "Chb7"
        Me.Chb7.Size = New System.Drawing.Size(15, 14)
        Me.Chb7.TabIndex = 18
        Me.Chb7.UseVisualStyleBackColor = True
        '
        'Lbl_caricos
        '
        Me.Lbl_caricos.AutoSize = True
        Me.Lbl_caricos.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_caricos.Location = New System.Drawing.Point(206, 125)
        Me.Lbl_caricos.Name = "Lbl_caricos"
        Me.Lbl_caricos.Size = New System.Drawing.Size(138, 16)
        Me.Lbl_caricos.TabIndex = 17
        Me.Lbl_caricos.Text = "CARICO CALCOLATO"
        '
        'Chb6
        '
        Me.Chb6.AutoSize = True
        Me.Chb6.Checked = True
        Me.Chb6.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chb6.Location = New System.Drawing.Point(39, 275)
        Me.Chb6.Name = "Chb6"
        Me.Chb6.Size = New System.Drawing.Size(15, 14)
        Me.Chb6.TabIndex = 15
        Me.Chb6.UseVisualStyleBackColor = True
        '
        'Lbl_vels
        '
        Me.Lbl_vels.AutoSize = True
        Me.Lbl_vels.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_vels.Location = New System.Drawing.Point(206, 375)
        Me.Lbl_vels.Name = "Lbl_vels"
        Me.Lbl_vels.Size = New System.Drawing.Size(134, 16)
        Me.Lbl_vels.TabIndex = 14
        Me.Lbl_vels.Text = "VELOCITA' VEICOLO"
        '
        'Chb5
        '
        Me.Chb5.AutoSize = True
        Me.Chb5.Checked = True
        Me.Chb5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chb5.Location = New System.Drawing.Point(39, 225)
        Me.Chb5.Name = "Chb5"
        Me.Chb5.Size = New System.Drawing.Size(15, 14)
        Me.Chb5.TabIndex = 12
        Me.Chb5.UseVisualStyleBackColor = True
        '
        'Lbl_confs
        '
        Me.Lbl_confs.AutoSize = True
        Me.Lbl_confs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_confs.Location = New System.Drawing.Point(206, 175)
        Me.Lbl_confs.Name = "Lbl_confs"
        Me.Lbl_confs.Size = New System.Drawing.Size(75, 16)
        Me.Lbl_confs.TabIndex = 11
        Me.Lbl_confs.Text = "CAN CONF"
        '
        'Chb4
        '
        Me.Chb4.AutoSize = True
        Me.Chb4.Checked = True
        Me.Chb4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chb4.Location = New System.Drawing.Point(39, 175)
        Me.Chb4.Name = "Chb4"
        Me.Chb4.Size = New System.Drawing.Size(15, 14)
        Me.Chb4.TabIndex = 9
        Me.Chb4.UseVisualStyleBackColor = True
        '
        'Lbl_syss
        '
        Me.Lbl_syss.AutoSize = True
        Me.Lbl_syss.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_syss.Location = New System.Drawing.Point(206, 325)
        Me.Lbl_syss.Name = "Lbl_syss"
        Me.Lbl_syss.Size = New System.Drawing.Size(65, 16)
        Me.Lbl_syss.TabIndex = 8
        Me.Lbl_syss.Text = "SISTEMA"
        '
        'Chb3
        '
        Me.Chb3.AutoSize = True
        Me.Chb3.Checked = True
        Me.Chb3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chb3.Location = New System.Drawing.Point(39, 125)
        Me.Chb3.Name = "Chb3"
        Me.Chb3.Size = New System.Drawing.Size(15, 14)
        Me.Chb3.TabIndex = 7
        Me.Chb3.UseVisualStyleBackColor = True
        '
        'Lbl_temps
        '
        Me.Lbl_temps.AutoSize = True
        Me.Lbl_temps.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_temps.Location = New System.Drawing.Point(206, 75)
        Me.Lbl_temps.Name = "Lbl_temps"
        Me.Lbl_temps.Size = New System.Drawing.Size(109, 16)
        Me.Lbl_temps.TabIndex = 5
        Me.Lbl_temps.Text = "TEMPERATURA "
        '
        'Lbl_RPMs
        '
        Me.Lbl_RPMs.AutoSize = True
        Me.Lbl_RPMs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_RPMs.Location = New System.Drawing.Point(206, 25)
        Me.Lbl_RPMs.Name = "Lbl_RPMs"
        Me.Lbl_RPMs.Size = New System.Drawing.Size(37, 16)
        Me.Lbl_RPMs.TabIndex = 3
        Me.Lbl_RPMs.Text = "RPM"
        '
        'Chb2
        '
        Me.Chb2.AutoSize = True
        Me.Chb2.Checked = True
        Me.Chb2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chb2.Location = New System.Drawing.Point(41, 75)
        Me.Chb2.Name = "Chb2"
        Me.Chb2.Size = New System.Drawing.Size(15, 14)
        Me.Chb2.TabIndex = 2
        Me.Chb2.UseVisualStyleBackColor = True
        '
        'Chb1
        '
        Me.Chb1.AutoSize = True
        Me.Chb1.Checked = True
        Me.Chb1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.Chb1.Location = New System.Drawing.Point(41, 25)
        Me.Chb1.Name = "Chb1"
        Me.Chb1.Size = New System.Drawing.Size(15, 14)
        Me.Chb1.TabIndex = 0
        Me.Chb1.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'RentaDex_CANInt
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(778, 662)
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "RentaDex_CANInt"
        Me.Text = "RentaDex_CANInt"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox9.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.Msg_ID_stk.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
End Class

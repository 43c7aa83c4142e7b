Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart4()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RentaDex_Setwin))
        '
        'label_TSU
        '
        Me.label_TSU.Size = New System.Drawing.Size(111, 20)
        Me.label_TSU.TabIndex = 34
        Me.label_TSU.Tag = "SpeedUpTime"
        Me.label_TSU.Text = "Tempo Speed-up"
        '
        'Label_Duty_Cycle
        '
        Me.Label_Duty_Cycle.AccessibleName = "Duty Cycle"
        Me.Label_Duty_Cycle.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_Duty_Cycle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label_Duty_Cycle.ForeColor = System.Drawing.Color.DimGray
        Me.Label_Duty_Cycle.Location = New System.Drawing.Point(5, 76)
        Me.Label_Duty_Cycle.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.Label_Duty_Cycle.Name = "Label_Duty_Cycle"
        Me.Label_Duty_Cycle.Size = New System.Drawing.Size(111, 14)
        Me.Label_Duty_Cycle.TabIndex = 33
        Me.Label_Duty_Cycle.Tag = "dcycle"
        Me.Label_Duty_Cycle.Text = "Duty Cycle"
        '
        'Label_Frequenza
        '
        Me.Label_Frequenza.AccessibleName = "Frequenza"
        Me.Label_Frequenza.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_Frequenza.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label_Frequenza.ForeColor = System.Drawing.Color.DimGray
        Me.Label_Frequenza.Location = New System.Drawing.Point(4, 49)
        Me.Label_Frequenza.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Me.Label_Frequenza.Name = "Label_Frequenza"
        Me.Label_Frequenza.Size = New System.Drawing.Size(111, 18)
        Me.Label_Frequenza.TabIndex = 32
        Me.Label_Frequenza.Tag = "frq"
        Me.Label_Frequenza.Text = "Frequenza"
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.Color.DimGray
        Me.Label3.Location = New System.Drawing.Point(200, 77)
        Me.Label3.Margin = New System.Windows.Forms.Padding(0, 3, 1, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 19)
        Me.Label3.TabIndex = 30
        Me.Label3.Text = "%"
        '
        'DC
        '
        Me.DC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DC.BackColor = System.Drawing.Color.White
        Me.DC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DC.Enabled = False
        Me.DC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DC.ForeColor = System.Drawing.Color.Navy
        Me.DC.FormattingEnabled = True
        Me.DC.Items.AddRange(New Object() {"0", "10", "15", "20", "25", "30", "35", "40", "45", "50", "55", "60", "65", "70", "75", "80", "85", "90"})
        Me.DC.Location = New System.Drawing.Point(135, 72)
        Me.DC.Margin = New System.Windows.Forms.Padding(2, 1, 1, 1)
        Me.DC.Name = "DC"
        Me.DC.Size = New System.Drawing.Size(64, 24)
        Me.DC.TabIndex = 25
        '
        'FRQ
        '
        Me.FRQ.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.FRQ.BackColor = System.Drawing.Color.White
        Me.FRQ.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FRQ.Enabled = False
        Me.FRQ.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FRQ.ForeColor = System.Drawing.Color.Navy
        Me.FRQ.FormattingEnabled = True
        Me.FRQ.Items.AddRange(New Object() {"5", "10", "15", "20", "25", "30", "35", "40", "45", "50", "60", "70", "80", "90"})
        Me.FRQ.Location = New System.Drawing.Point(135, 46)
        Me.FRQ.Margin = New System.Windows.Forms.Padding(2, 3, 1, 1)
        Me.FRQ.Name = "FRQ"
        Me.FRQ.Size = New System.Drawing.Size(64, 24)
        Me.FRQ.TabIndex = 24
        '
        'inj_PWM
        '
        Me.inj_PWM.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.inj_PWM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.inj_PWM.ForeColor = System.Drawing.Color.DimGray
        Me.inj_PWM.Location = New System.Drawing.Point(6, 19)
        Me.inj_PWM.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.inj_PWM.Name = "inj_PWM"
        Me.inj_PWM.Size = New System.Drawing.Size(108, 20)
        Me.inj_PWM.TabIndex = 19
        Me.inj_PWM.Text = "P&&H"
        Me.inj_PWM.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label38
        '
        Me.Label38.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label38.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label38.ForeColor = System.Drawing.Color.DimGray
        Me.Label38.Location = New System.Drawing.Point(373, 48)
        Me.Label38.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(31, 22)
        Me.Label38.TabIndex = 52
        Me.Label38.Text = "ohm"
        '
        'Label39
        '
        Me.Label39.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label39.ForeColor = System.Drawing.Color.DimGray
        Me.Label39.Location = New System.Drawing.Point(373, 75)
        Me.Label39.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(30, 26)
        Me.Label39.TabIndex = 53
        Me.Label39.Text = "ohm"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label2.ForeColor = System.Drawing.Color.DimGray
        Me.Label2.Location = New System.Drawing.Point(199, 50)
        Me.Label2.Margin = New System.Windows.Forms.Padding(0, 3, 1, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 17)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "KHz"
        '
        'Box_ecuparam
        '
        Me.Box_ecuparam.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Box_ecuparam.Controls.Add(Me.GroupBox3)
        Me.Box_ecuparam.Controls.Add(Me.Label18)
        Me.Box_ecuparam.Controls.Add(Me.Label15)
        Me.Box_ecuparam.Controls.Add(Me.Label10)
        Me.Box_ecuparam.Controls.Add(Me.Label5)
        Me.Box_ecuparam.Controls.Add(Me.Label4)
        Me.Box_ecuparam.Controls.Add(Me.Label1)
        Me.Box_ecuparam.Controls.Add(Me.TextBox6)
        Me.Box_ecuparam.Controls.Add(Me.TextBox5)
        Me.Box_ecuparam.Controls.Add(Me.TextBox4)
        Me.Box_ecuparam.Controls.Add(Me.TextBox3)
        Me.Box_ecuparam.Controls.Add(Me.TextBox2)
        Me.Box_ecuparam.Controls.Add(Me.TextBox1)
        Me.Box_ecuparam.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_ecuparam.Location = New System.Drawing.Point(16, 213)
        Me.Box_ecuparam.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.Box_ecuparam.Name = "Box_ecuparam"
        Me.Box_ecuparam.Size = New System.Drawing.Size(416, 234)
        Me.Box_ecuparam.TabIndex = 58
        Me.Box_ecuparam.TabStop = False
        Me.Box_ecuparam.Tag = "ecuparam"
        Me.Box_ecuparam.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button6)
        Me.GroupBox3.Controls.Add(Me.Button5)
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Location = New System.Drawing.Point(322, 29)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(88, 166)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Visible = False
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(3, 66)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(81, 20)
        Me.Button6.TabIndex = 2
        Me.Button6.Text = "Reset Inst."
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(3, 41)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(81, 20)
        Me.Button5.TabIndex = 1
        Me.Button5.Text = "Reset Coll."
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(3, 16)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(81, 20)
        Me.Button4.TabIndex = 0
        Me.Button4.Text = "Reset Tot."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(4, 173)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(58, 13)
        Me.Label18.TabIndex = 11
        Me.Label18.Tag = "Fitter"
        Me.Label18.Text = "Installatore"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(4, 146)
        Me.Label15.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(90, 13)
        Me.Label15.TabIndex = 10
        Me.Label15.Tag = "fittdata"
        Me.Label15.Text = "Data installazione"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(4, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(48, 13)
        Me.Label10.TabIndex = 9
        Me.Label10.Tag = "vers"
        Me.Label10.Text = "Versione"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(4, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(66, 13)
        Me.Label5.TabIndex = 8
        Me.Label5.Tag = "collaudat"
        Me.Label5.Text = "Collaudatore"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(4, 71)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Tag = "datacoll"
        Me.Label4.Text = "Data collaudo"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(4, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(43, 13)
        Me.Label1.TabIndex = 6
        Me.Label1.Tag = "idecu"
        Me.Label1.Text = "ID ECU"
        '
        'TextBox6
        '
        Me.TextBox6.BackColor = System.Drawing.Color.White
        Me.TextBox6.Location = New System.Drawing.Point(139, 170)
        Me.TextBox6.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.TextBox6.MaxLength = 32
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(177, 20)
        Me.TextBox6.TabIndex = 5
        '
        'TextBox5
        '
        Me.TextBox5.BackColor = System.Drawing.Color.White
        Me.TextBox5.Location = New System.Drawing.Point(139, 145)
        Me.TextBox5.Margin = New System.Windows.Forms.Padding(2, 3, 3, 1)
        Me.TextBox5.MaxLength = 6
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(177, 20)
        Me.TextBox5.TabIndex = 4
        '
        'TextBox4
        '
        Me.TextBox4.BackColor = System.Drawing.Color.White
        Me.TextBox4.Location = New System.Drawing.Point(139, 119)
        Me.TextBox4.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Me.TextBox4.MaxLength = 8
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(177, 20)
        Me.TextBox4.TabIndex = 3
        '
        'TextBox3
        '
        Me.TextBox3.BackColor = System.Drawing.Color.White
        Me.TextBox3.Location = New System.Drawing.Point(139, 93)
        Me.TextBox3.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TextBox3.MaxLength = 16
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(177, 20)
        Me.TextBox3.TabIndex = 2
        '
        'TextBox2
        '
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Location = New System.Drawing.Point(139, 68)
        Me.TextBox2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.TextBox2.MaxLength = 6
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(177, 20)
        Me.TextBox2.TabIndex = 1
        '
        'TextBox1
        '
        Me.TextBox1.BackColor = System.Drawing.Color.White
        Me.TextBox1.Location = New System.Drawing.Point(139, 42)
        Me.TextBox1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.TextBox1.MaxLength = 16
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(177, 20)
        Me.TextBox1.TabIndex = 0
        '
        'BoxDatInst
        '
        Me.BoxDatInst.Controls.Add(Me.Label55)
        Me.BoxDatInst.Controls.Add(Me.TextBox13)
        Me.BoxDatInst.Controls.Add(Me.Label49)
        Me.BoxDatInst.Controls.Add(Me.TextBox11)
        Me.BoxDatInst.Controls.Add(Me.TextBox10)
        Me.BoxDatInst.Controls.Add(Me.Label48)
        Me.BoxDatInst.Controls.Add(Me.Label47)
        Me.BoxDatInst.Controls.Add(Me.Label46)
        Me.BoxDatInst.Controls.Add(Me.TextBox9)
        Me.BoxDatInst.Controls.Add(Me.TextBox8)
        Me.BoxDatInst.Controls.Add(Me.Label45)
        Me.BoxDatInst.Controls.Add(Me.TextBox7)
        Me.BoxDatInst.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxDatInst.Location = New System.Drawing.Point(16, 204)
        Me.BoxDatInst.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.BoxDatInst.Name = "BoxDatInst"
        Me.BoxDatInst.Size = New System.Drawing.Size(416, 244)
        Me.BoxDatInst.TabIndex = 80
        Me.BoxDatInst.TabStop = False
        Me.BoxDatInst.Tag = "FittingData"
        Me.BoxDatInst.Text = "Dati InstallazioneX"
        Me.BoxDatInst.Visible = False
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(10, 96)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(22, 13)
        Me.Label55.TabIndex = 17
        Me.Label55.Tag = "Km"
        Me.Label55.Text = "Km"
        '
        'TextBox13
        '
        Me.TextBox13.BackColor = System.Drawing.Color.White
        Me.TextBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.TextBox13.Location = New System.Drawing.Point(124, 92)
        Me.TextBox13.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.TextBox13.MaxLength = 32
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.Size = New System.Drawing.Size(280, 22)
        Me.TextBox13.TabIndex = 16
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Location = New System.Drawing.Point(10, 182)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(30, 13)
        Me.Label49.TabIndex = 15
        Me.Label49.Tag = "Data"
        Me.Label49.Text = "Data"
        '
        'TextBox11
        '
        Me.TextBox11.BackColor = System.Drawing.Color.White
        Me.TextBox11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox11.Location = New System.Drawing.Point(124, 180)
        Me.TextBox11.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.TextBox11.MaxLength = 16
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.ReadOnly = True
        Me.TextBox11.Size = New System.Drawing.Size(280, 22)
        Me.TextBox11.TabIndex = 14
        '
        'TextBox10
        '
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(124, 152)
        Me.TextBox10.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.TextBox10.MaxLength = 16
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.ReadOnly = True
        Me.TextBox10.Size = New System.Drawing.Size(280, 22)
        Me.TextBox10.TabIndex = 13
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(10, 155)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(58, 13)
        Me.Label48.TabIndex = 12
        Me.Label48.Tag = "Fitter"
        Me.Label48.Text = "Installatore"
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(9, 128)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(89, 13)
        Me.Label47.TabIndex = 11
        Me.Label47.Tag = "PCused"
        Me.Label47.Text = "Sistema Utilizzato"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Location = New System.Drawing.Point(10, 64)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(35, 13)
        Me.Label46.TabIndex = 10
        Me.Label46.Tag = "Plaque"
        Me.Label46.Text = "Targa"
        '
        'TextBox9
        '
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(124, 123)
        Me.TextBox9.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.TextBox9.MaxLength = 16
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.ReadOnly = True
        Me.TextBox9.Size = New System.Drawing.Size(280, 22)
        Me.TextBox9.TabIndex = 9
        '
        'TextBox8
        '
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(125, 62)
        Me.TextBox8.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.TextBox8.MaxLength = 8
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(280, 22)
        Me.TextBox8.TabIndex = 8
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(10, 36)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(29, 13)
        Me.Label45.TabIndex = 7
        Me.Label45.Tag = "Car"
        Me.Label45.Text = "Auto"
        '
        'TextBox7
        '
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(125, 33)
        Me.TextBox7.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.TextBox7.MaxLength = 32
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(280, 22)
        Me.TextBox7.TabIndex = 1
        '
        'Box_livello
        '
        Me.Box_livello.Controls.Add(Me.GroupBox29)
        Me.Box_livello.Controls.Add(Me.Directorysetbutton)
        Me.Box_livello.Controls.Add(Me.SaveFileLevelButton)
        Me.Box_livello.Controls.Add(Me.OpenFileLevelButton)
        Me.Box_livello.Controls.Add(Me.CB_segnale_impostato)
        Me.Box_livello.Controls.Add(Me.ComboSliv)
        Me.Box_livello.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_livello.Location = New System.Drawing.Point(16, 210)
        Me.Box_livello.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Box_livello.Name = "Box_livello"
        Me.Box_livello.Size = New System.Drawing.Size(416, 243)
        Me.Box_livello.TabIndex = 43
        Me.Box_livello.TabStop = False
        Me.Box_livello.Tag = "LevelSensor"
        Me.Box_livello.Text = "Sensore di livelloX"
        Me.Box_livello.Visible = False
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.Label127)
        Me.GroupBox29.Controls.Add(Me.velox_sign)
        Me.GroupBox29.Controls.Add(Me.Centpu)
        Me.GroupBox29.Controls.Add(Me.Normpu)
        Me.GroupBox29.Controls.Add(Me.Label14)
        Me.GroupBox29.Controls.Add(Me.Label13)
        Me.GroupBox29.Controls.Add(Me.Label12)
        Me.GroupBox29.Controls.Add(Me.Label11)
        Me.GroupBox29.Controls.Add(Me.Label9)
        Me.GroupBox29.Controls.Add(Me.Label8)
        Me.GroupBox29.Controls.Add(Me.Label7)
        Me.GroupBox29.Controls.Add(Me.Label6)
        Me.GroupBox29.Controls.Add(Me.Sliv1)
        Me.GroupBox29.Controls.Add(Me.Sliv2)
        Me.GroupBox29.Controls.Add(Me.Sliv3)
        Me.GroupBox29.Controls.Add(Me.Sliv4)
        Me.GroupBox29.Location = New System.Drawing.Point(11, 73)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(393, 150)
        Me.GroupBox29.TabIndex = 48
        Me.GroupBox29.TabStop = False
        '
        'Label127
        '
        Me.Label127.AutoSize = True
        Me.Label127.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label127.ForeColor = System.Drawing.Color.DimGray
        Me.Label127.Location = New System.Drawing.Point(285, 42)
        Me.Label127.Name = "Label127"
        Me.Label127.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label127.Size = New System.Drawing.Size(101, 13)
        Me.Label127.TabIndex = 49
        Me.Label127.Tag = "SignalSpeed"
        Me.Label127.Text = "Velocita segnale"
        '
        'velox_sign
        '
        Me.velox_sign.BackColor = System.Drawing.Color.White
        Me.velox_sign.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.velox_sign.ForeColor = System.Drawing.Color.Navy
        Me.velox_sign.Location = New System.Drawing.Point(311, 77)
        Me.velox_sign.Maximum = New Decimal(New Integer() {5, 0, 0, 0})
        Me.velox_sign.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.velox_sign.Name = "velox_sign"
        Me.velox_sign.Size = New System.Drawing.Size(54, 24)
        Me.velox_sign.TabIndex = 48
        Me.velox_sign.TabStop = False
        Me.velox_sign.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.velox_sign.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Centpu
        '
        Me.Centpu.AutoSize = True
        Me.Centpu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Centpu.ForeColor = System.Drawing.Color.DimGray
        Me.Centpu.Location = New System.Drawing.Point(8, 34)
        Me.Centpu.Margin = New System.Windows.Forms.Padding(3, 1, 3, 0)
        Me.Centpu.Name = "Centpu"
        Me.Centpu.Size = New System.Drawing.Size(117, 17)
        Me.Centpu.TabIndex = 47
        Me.Centpu.Tag = "HighImped"
        Me.Centpu.Text = "High Impedance"
        '
        'Normpu
        '
        Me.Normpu.AutoSize = True
        Me.Normpu.Checked = True
        Me.Normpu.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Normpu.ForeColor = System.Drawing.Color.DimGray
        Me.Normpu.Location = New System.Drawing.Point(8, 68)
        Me.Normpu.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Normpu.Name = "Normpu"
        Me.Normpu.Size = New System.Drawing.Size(130, 17)
        Me.Normpu.TabIndex = 46
        Me.Normpu.TabStop = True
        Me.Normpu.Tag = "NormImped"
        Me.Normpu.Text = "Normal Impedance"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.Color.DimGray
        Me.Label14.Location = New System.Drawing.Point(257, 112)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(15, 13)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "V"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label13.ForeColor = System.Drawing.Color.DimGray
        Me.Label13.Location = New System.Drawing.Point(257, 84)
        Me.Label13.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(15, 13)
        Me.Label13.TabIndex = 37
        Me.Label13.Text = "V"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label12.ForeColor = System.Drawing.Color.DimGray
        Me.Label12.Location = New System.Drawing.Point(257, 55)
        Me.Label12.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(15, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "V"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.Color.DimGray
        Me.Label11.Location = New System.Drawing.Point(258, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(15, 13)
        Me.Label11.TabIndex = 35
        Me.Label11.Text = "V"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.Color.DimGray
        Me.Label9.Location = New System.Drawing.Point(151, 112)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(27, 13)
        Me.Label9.TabIndex = 33
        Me.Label9.Text = "1/4"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label8.ForeColor = System.Drawing.Color.DimGray
        Me.Label8.Location = New System.Drawing.Point(151, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 32
        Me.Label8.Tag = "2/4"
        Me.Label8.Text = "2/4"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label7.ForeColor = System.Drawing.Color.DimGray
        Me.Label7.Location = New System.Drawing.Point(151, 55)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(27, 13)
        Me.Label7.TabIndex = 31
        Me.Label7.Tag = ""
        Me.Label7.Text = "3/4"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label6.ForeColor = System.Drawing.Color.DimGray
        Me.Label6.Location = New System.Drawing.Point(151, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(27, 13)
        Me.Label6.TabIndex = 30
        Me.Label6.Text = "4/4"
        '
        'Sliv1
        '
        Me.Sliv1.AutoCompleteCustomSource.AddRange(New String() {"0,1", "0,2", "0,3", "0,4", "0,5", "0,6", "0,7", "0,8", "0,9", "1,0", "1,1", "1,2", "1,3", "1,4", "1,5", "1,6", "1,7", "1,8", "1,9", "2,0", "2,0", "2,1", "2,2", "2,3", "2,4", "2,5", "2,6", "2,7", "2,8", "2,9", "3,0", "4,0", "4,1", "4,2", "4,3", "4,4", "4,5", "4,6", "4,7", "4,8", "4,9", "5,0"})
        Me.Sliv1.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.Sliv1.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Sliv1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sliv1.ForeColor = System.Drawing.Color.Navy
        Me.Sliv1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Sliv1.Location = New System.Drawing.Point(187, 107)
        Me.Sliv1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Sliv1.MaxLength = 4
        Me.Sliv1.Name = "Sliv1"
        Me.Sliv1.Size = New System.Drawing.Size(63, 22)
        Me.Sliv1.TabIndex = 3
        Me.Sliv1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Sliv2
        '
        Me.Sliv2.AutoCompleteCustomSource.AddRange(New String() {"0,1", "0,2", "0,3", "0,4", "0,5", "0,6", "0,7", "0,8", "0,9", "1,0", "1,1", "1,2", "1,3", "1,4", "1,5", "1,6", "1,7", "1,8", "1,9", "2,0", "2,0", "2,1", "2,2", "2,3", "2,4", "2,5", "2,6", "2,7", "2,8", "2,9", "3,0", "4,0", "4,1", "4,2", "4,3", "4,4", "4,5", "4,6", "4,7", "4,8", "4,9", "5,0"})
        Me.Sliv2.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.Sliv2.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Sliv2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sliv2.ForeColor = System.Drawing.Color.Navy
        Me.Sliv2.Location = New System.Drawing.Point(187, 79)
        Me.Sliv2.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.Sliv2.MaxLength = 4
        Me.Sliv2.Name = "Sliv2"
        Me.Sliv2.Size = New System.Drawing.Size(63, 22)
        Me.Sliv2.TabIndex = 2
        Me.Sliv2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Sliv3
        '
        Me.Sliv3.AutoCompleteCustomSource.AddRange(New String() {"0,1", "0,2", "0,3", "0,4", "0,5", "0,6", "0,7", "0,8", "0,9", "1,0", "1,1", "1,2", "1,3", "1,4", "1,5", "1,6", "1,7", "1,8", "1,9", "2,0", "2,0", "2,1", "2,2", "2,3", "2,4", "2,5", "2,6", "2,7", "2,8", "2,9", "3,0", "4,0", "4,1", "4,2", "4,3", "4,4", "4,5", "4,6", "4,7", "4,8", "4,9", "5,0"})
        Me.Sliv3.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.Sliv3.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Sliv3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sliv3.ForeColor = System.Drawing.Color.Navy
        Me.Sliv3.Location = New System.Drawing.Point(187, 51)
        Me.Sliv3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Sliv3.MaxLength = 4
        Me.Sliv3.Name = "Sliv3"
        Me.Sliv3.Size = New System.Drawing.Size(63, 22)
        Me.Sliv3.TabIndex = 1
        Me.Sliv3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Sliv4
        '
        Me.Sliv4.AutoCompleteCustomSource.AddRange(New String() {"0,1", "0,2", "0,3", "0,4", "0,5", "0,6", "0,7", "0,8", "0,9", "1,0", "1,1", "1,2", "1,3", "1,4", "1,5", "1,6", "1,7", "1,8", "1,9", "2,0", "2,0", "2,1", "2,2", "2,3", "2,4", "2,5", "2,6", "2,7", "2,8", "2,9", "3,0", "4,0", "4,1", "4,2", "4,3", "4,4", "4,5", "4,6", "4,7", "4,8", "4,9", "5,0"})
        Me.Sliv4.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Append
        Me.Sliv4.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.Sliv4.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.Sliv4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Sliv4.ForeColor = System.Drawing.Color.Navy
        Me.Sliv4.Location = New System.Drawing.Point(187, 23)
        Me.Sliv4.MaxLength = 4
        Me.Sliv4.Name = "Sliv4"
        Me.Sliv4.Size = New System.Drawing.Size(63, 22)
        Me.Sliv4.TabIndex = 0
        Me.Sliv4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Directorysetbutton
        '
        Me.Directorysetbutton.AccessibleName = "Directorysetbutton"
        Me.Directorysetbutton.Image = My.Resources.grafica_bottoni.Explore
        Me.Directorysetbutton.Location = New System.Drawing.Point(107, 38)
        Me.Directorysetbutton.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.Directorysetbutton.Name = "Directorysetbutton"
        Me.Directorysetbutton.Size = New System.Drawing.Size(43, 27)
        Me.Directorysetbutton.TabIndex = 45
        Me.Directorysetbutton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Directorysetbutton.Visible = False
        '
        'SaveFileLevelButton
        '
        Me.SaveFileLevelButton.AccessibleName = "SaveFileLevelButton"
        Me.SaveFileLevelButton.Image = CType(resources.GetObject("SaveFileLevelButton.Image"), System.Drawing.Image)
        Me.SaveFileLevelButton.Location = New System.Drawing.Point(59, 35)
        Me.SaveFileLevelButton.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.SaveFileLevelButton.Name = "SaveFileLevelButton"
        Me.SaveFileLevelButton.Size = New System.Drawing.Size(42, 32)
        Me.SaveFileLevelButton.TabIndex = 42
        '
        'OpenFileLevelButton
        '
        Me.OpenFileLevelButton.AccessibleName = "OpenFileLevelButton"
        Me.OpenFileLevelButton.Image = CType(resources.GetObject("OpenFileLevelButton.Image"), System.Drawing.Image)
        Me.OpenFileLevelButton.Location = New System.Drawing.Point(12, 35)
        Me.OpenFileLevelButton.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.OpenFileLevelButton.Name = "OpenFileLevelButton"
        Me.OpenFileLevelButton.Size = New System.Drawing.Size(43, 32)
        Me.OpenFileLevelButton.TabIndex = 41
        Me.OpenFileLevelButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CB_segnale_impostato
        '
        Me.CB_segnale_impostato.AutoSize = True
        Me.CB_segnale_impostato.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.CB_segnale_impostato.ForeColor = System.Drawing.Color.DimGray
        Me.CB_segnale_impostato.Location = New System.Drawing.Point(170, 23)
        Me.CB_segnale_impostato.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.CB_segnale_impostato.Name = "CB_segnale_impostato"
        Me.CB_segnale_impostato.Size = New System.Drawing.Size(119, 13)
        Me.CB_segnale_impostato.TabIndex = 29
        Me.CB_segnale_impostato.Tag = "Setsign"
        Me.CB_segnale_impostato.Text = "Segnale impostatoX"
        '
        'ComboSliv
        '
        Me.ComboSliv.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboSliv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboSliv.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboSliv.ForeColor = System.Drawing.Color.Navy
        Me.ComboSliv.FormattingEnabled = True
        Me.ComboSliv.Location = New System.Drawing.Point(170, 41)
        Me.ComboSliv.Margin = New System.Windows.Forms.Padding(3, 1, 3, 2)
        Me.ComboSliv.MaxLength = 32
        Me.ComboSliv.Name = "ComboSliv"
        Me.ComboSliv.Size = New System.Drawing.Size(234, 24)
        Me.ComboSliv.TabIndex = 28
        '
        'boxrid
        '
        Me.boxrid.Controls.Add(Me.CheckBox14)
        Me.boxrid.Controls.Add(Me.GroupBox42)
        Me.boxrid.Controls.Add(Me.GroupBox11)
        Me.boxrid.Controls.Add(Me.GroupBox10)
        Me.boxrid.Controls.Add(Me.GroupBox12)
        Me.boxrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxrid.Location = New System.Drawing.Point(16, 204)
        Me.boxrid.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.boxrid.Name = "boxrid"
        Me.boxrid.Size = New System.Drawing.Size(419, 243)
        Me.boxrid.TabIndex = 75
        Me.boxrid.TabStop = False
        Me.boxrid.Tag = "Reducer"
        Me.boxrid.Text = "Riduttore"
        Me.boxrid.Visible = False
        '
        'CheckBox14
        '
        Me.CheckBox14.Appearance = System.Windows.Forms.Appearance.Button
        Me.CheckBox14.Checked = True
        Me.CheckBox14.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CheckBox14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox14.ForeColor = System.Drawing.Color.Black
        Me.CheckBox14.Image = My.Resources.Resources.led_piccolo_verde
        Me.CheckBox14.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.CheckBox14.Location = New System.Drawing.Point(7, 15)
        Me.CheckBox14.Name = "CheckBox14"
        Me.CheckBox14.Size = New System.Drawing.Size(109, 34)
        Me.CheckBox14.TabIndex = 85
        Me.CheckBox14.Tag = ""
        Me.CheckBox14.Text = "ON/OFF"
        Me.CheckBox14.UseVisualStyleBackColor = True
        Me.CheckBox14.Visible = False
        '
        'GroupBox42
        '
        Me.GroupBox42.Controls.Add(Me.CheckBox17)
        Me.GroupBox42.Location = New System.Drawing.Point(7, 191)
        Me.GroupBox42.Name = "GroupBox42"
        Me.GroupBox42.Size = New System.Drawing.Size(407, 47)
        Me.GroupBox42.TabIndex = 4
        Me.GroupBox42.TabStop = False
        Me.GroupBox42.Tag = "GCOPEF"
        Me.GroupBox42.Text = "Gas Cut-off overpressure emptyer function"
        '
        'CheckBox17
        '
        Me.CheckBox17.AutoSize = True
        Me.CheckBox17.Location = New System.Drawing.Point(11, 20)
        Me.CheckBox17.Name = "CheckBox17"
        Me.CheckBox17.Size = New System.Drawing.Size(65, 17)
        Me.CheckBox17.TabIndex = 87
        Me.CheckBox17.Tag = "Enabled"
        Me.CheckBox17.Text = "Enabled"
        Me.CheckBox17.UseVisualStyleBackColor = True
        '
        'GroupBox11
        '
        Me.GroupBox11.Controls.Add(Me.Label34)
        Me.GroupBox11.Controls.Add(Me.Label33)
        Me.GroupBox11.Controls.Add(Me.Label30)
        Me.GroupBox11.Controls.Add(Me.Label29)
        Me.GroupBox11.Controls.Add(Me.pgasmin)
        Me.GroupBox11.Controls.Add(Me.pgasmax)
        Me.GroupBox11.Location = New System.Drawing.Point(7, 121)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(109, 70)
        Me.GroupBox11.TabIndex = 2
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Tag = "Gas"
        Me.GroupBox11.Text = "Gas"
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(82, 46)
        Me.Label34.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(22, 13)
        Me.Label34.TabIndex = 12
        Me.Label34.Text = "bar"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(82, 21)
        Me.Label33.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(22, 13)
        Me.Label33.TabIndex = 11
        Me.Label33.Text = "bar"
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(5, 21)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(26, 13)
        Me.Label30.TabIndex = 10
        Me.Label30.Text = "max"
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(6, 45)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(23, 13)
        Me.Label29.TabIndex = 9
        Me.Label29.Text = "min"
        '
        'pgasmin
        '
        Me.pgasmin.Location = New System.Drawing.Point(35, 43)
        Me.pgasmin.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.pgasmin.Name = "pgasmin"
        Me.pgasmin.Size = New System.Drawing.Size(44, 20)
        Me.pgasmin.TabIndex = 2
        '
        'pgasmax
        '
        Me.pgasmax.Location = New System.Drawing.Point(35, 18)
        Me.pgasmax.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.pgasmax.Name = "pgasmax"
        Me.pgasmax.Size = New System.Drawing.Size(44, 20)
        Me.pgasmax.TabIndex = 1
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.Label32)
        Me.GroupBox10.Controls.Add(Me.Label31)
        Me.GroupBox10.Controls.Add(Me.Label28)
        Me.GroupBox10.Controls.Add(Me.Label27)
        Me.GroupBox10.Controls.Add(Me.mapmin)
        Me.GroupBox10.Controls.Add(Me.mapmax)
        Me.GroupBox10.Location = New System.Drawing.Point(7, 50)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(109, 70)
        Me.GroupBox10.TabIndex = 1
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Tag = "MAP"
        Me.GroupBox10.Text = "MAP"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(82, 46)
        Me.Label32.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(22, 13)
        Me.Label32.TabIndex = 10
        Me.Label32.Text = "bar"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(82, 20)
        Me.Label31.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(22, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "bar"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(6, 46)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(23, 13)
        Me.Label28.TabIndex = 8
        Me.Label28.Text = "min"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(5, 20)
        Me.Label27.Name = "Label27"
    End Sub

End Class

Partial Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Me.Label27.Size = New System.Drawing.Size(26, 13)
        Me.Label27.TabIndex = 7
        Me.Label27.Text = "max"
        '
        'mapmin
        '
        Me.mapmin.Location = New System.Drawing.Point(35, 43)
        Me.mapmin.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.mapmin.Name = "mapmin"
        Me.mapmin.Size = New System.Drawing.Size(44, 20)
        Me.mapmin.TabIndex = 2
        '
        'mapmax
        '
        Me.mapmax.Location = New System.Drawing.Point(35, 18)
        Me.mapmax.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.mapmax.Name = "mapmax"
        Me.mapmax.Size = New System.Drawing.Size(44, 20)
        Me.mapmax.TabIndex = 1
        '
        'GroupBox12
        '
        Me.GroupBox12.Controls.Add(Me.GroupBox28)
        Me.GroupBox12.Controls.Add(Me.GroupBox27)
        Me.GroupBox12.Location = New System.Drawing.Point(122, 10)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(292, 181)
        Me.GroupBox12.TabIndex = 4
        Me.GroupBox12.TabStop = False
        Me.GroupBox12.Tag = "CurrValues"
        Me.GroupBox12.Text = "Valori correnti"
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.Label141)
        Me.GroupBox28.Controls.Add(Me.Label142)
        Me.GroupBox28.Controls.Add(Me.Label143)
        Me.GroupBox28.Controls.Add(Me.Label144)
        Me.GroupBox28.Controls.Add(Me.Label145)
        Me.GroupBox28.Controls.Add(Me.Label146)
        Me.GroupBox28.Controls.Add(Me.Label147)
        Me.GroupBox28.Controls.Add(Me.Label148)
        Me.GroupBox28.Location = New System.Drawing.Point(148, 14)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(136, 160)
        Me.GroupBox28.TabIndex = 1
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Tag = "ReducerPress"
        Me.GroupBox28.Text = "Pressioni (bar)"
        '
        'Label141
        '
        Me.Label141.BackColor = System.Drawing.Color.YellowGreen
        Me.Label141.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label141.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label141.Location = New System.Drawing.Point(6, 32)
        Me.Label141.Name = "Label141"
        Me.Label141.Size = New System.Drawing.Size(124, 18)
        Me.Label141.TabIndex = 1
        Me.Label141.Text = "-"
        Me.Label141.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label142
        '
        Me.Label142.AutoSize = True
        Me.Label142.ForeColor = System.Drawing.Color.DimGray
        Me.Label142.Location = New System.Drawing.Point(6, 18)
        Me.Label142.Name = "Label142"
        Me.Label142.Size = New System.Drawing.Size(80, 13)
        Me.Label142.TabIndex = 0
        Me.Label142.Text = "MAP"
        '
        'Label143
        '
        Me.Label143.BackColor = System.Drawing.Color.YellowGreen
        Me.Label143.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label143.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label143.Location = New System.Drawing.Point(6, 128)
        Me.Label143.Name = "Label143"
        Me.Label143.Size = New System.Drawing.Size(124, 18)
        Me.Label143.TabIndex = 7
        Me.Label143.Text = "-"
        Me.Label143.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label144
        '
        Me.Label144.AutoSize = True
        Me.Label144.ForeColor = System.Drawing.Color.DimGray
        Me.Label144.Location = New System.Drawing.Point(6, 114)
        Me.Label144.Name = "Label144"
        Me.Label144.Size = New System.Drawing.Size(80, 13)
        Me.Label144.TabIndex = 6
        Me.Label144.Text = "Scompenso pressione"
        '
        'Label145
        '
        Me.Label145.BackColor = System.Drawing.Color.YellowGreen
        Me.Label145.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label145.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label145.Location = New System.Drawing.Point(6, 96)
        Me.Label145.Name = "Label145"
        Me.Label145.Size = New System.Drawing.Size(124, 18)
        Me.Label145.TabIndex = 5
        Me.Label145.Text = "-"
        Me.Label145.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label146
        '
        Me.Label146.AutoSize = True
        Me.Label146.ForeColor = System.Drawing.Color.DimGray
        Me.Label146.Location = New System.Drawing.Point(6, 82)
        Me.Label146.Name = "Label146"
        Me.Label146.Size = New System.Drawing.Size(80, 13)
        Me.Label146.TabIndex = 4
        Me.Label146.Text = "Pressione teorica"
        '
        'Label147
        '
        Me.Label147.BackColor = System.Drawing.Color.YellowGreen
        Me.Label147.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label147.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label147.Location = New System.Drawing.Point(6, 64)
        Me.Label147.Name = "Label147"
        Me.Label147.Size = New System.Drawing.Size(124, 18)
        Me.Label147.TabIndex = 3
        Me.Label147.Text = "-"
        Me.Label147.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label148
        '
        Me.Label148.AutoSize = True
        Me.Label148.ForeColor = System.Drawing.Color.DimGray
        Me.Label148.Location = New System.Drawing.Point(6, 50)
        Me.Label148.Name = "Label148"
        Me.Label148.Size = New System.Drawing.Size(80, 13)
        Me.Label148.TabIndex = 2
        Me.Label148.Text = "Pressione gas"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.Label135)
        Me.GroupBox27.Controls.Add(Me.Label133)
        Me.GroupBox27.Controls.Add(Me.Label139)
        Me.GroupBox27.Controls.Add(Me.Label140)
        Me.GroupBox27.Controls.Add(Me.Label137)
        Me.GroupBox27.Controls.Add(Me.Label138)
        Me.GroupBox27.Controls.Add(Me.Label136)
        Me.GroupBox27.Controls.Add(Me.Label134)
        Me.GroupBox27.Location = New System.Drawing.Point(8, 14)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(136, 160)
        Me.GroupBox27.TabIndex = 0
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Tag = "ReducerTemps"
        Me.GroupBox27.Text = "Temperature"
        '
        'Label135
        '
        Me.Label135.BackColor = System.Drawing.Color.YellowGreen
        Me.Label135.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label135.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label135.Location = New System.Drawing.Point(6, 64)
        Me.Label135.Name = "Label135"
        Me.Label135.Size = New System.Drawing.Size(124, 18)
        Me.Label135.TabIndex = 3
        Me.Label135.Text = "-"
        Me.Label135.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label133
        '
        Me.Label133.BackColor = System.Drawing.Color.YellowGreen
        Me.Label133.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label133.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label133.Location = New System.Drawing.Point(6, 32)
        Me.Label133.Name = "Label133"
        Me.Label133.Size = New System.Drawing.Size(124, 18)
        Me.Label133.TabIndex = 1
        Me.Label133.Text = "-"
        Me.Label133.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label139
        '
        Me.Label139.BackColor = System.Drawing.Color.YellowGreen
        Me.Label139.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label139.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label139.Location = New System.Drawing.Point(6, 128)
        Me.Label139.Name = "Label139"
        Me.Label139.Size = New System.Drawing.Size(124, 18)
        Me.Label139.TabIndex = 7
        Me.Label139.Text = "-"
        Me.Label139.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label140
        '
        Me.Label140.AutoSize = True
        Me.Label140.ForeColor = System.Drawing.Color.DimGray
        Me.Label140.Location = New System.Drawing.Point(6, 114)
        Me.Label140.Name = "Label140"
        Me.Label140.Size = New System.Drawing.Size(80, 13)
        Me.Label140.TabIndex = 6
        Me.Label140.Text = "Rapporto gas/riduttore"
        '
        'Label137
        '
        Me.Label137.BackColor = System.Drawing.Color.YellowGreen
        Me.Label137.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label137.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label137.Location = New System.Drawing.Point(6, 96)
        Me.Label137.Name = "Label137"
        Me.Label137.Size = New System.Drawing.Size(124, 18)
        Me.Label137.TabIndex = 5
        Me.Label137.Text = "-"
        Me.Label137.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label138
        '
        Me.Label138.AutoSize = True
        Me.Label138.ForeColor = System.Drawing.Color.DimGray
        Me.Label138.Location = New System.Drawing.Point(6, 82)
        Me.Label138.Name = "Label138"
        Me.Label138.Size = New System.Drawing.Size(80, 13)
        Me.Label138.TabIndex = 4
        Me.Label138.Text = "Differenza"
        '
        'Label136
        '
        Me.Label136.AutoSize = True
        Me.Label136.ForeColor = System.Drawing.Color.DimGray
        Me.Label136.Location = New System.Drawing.Point(6, 50)
        Me.Label136.Name = "Label136"
        Me.Label136.Size = New System.Drawing.Size(80, 13)
        Me.Label136.TabIndex = 2
        Me.Label136.Text = "Temperatura riduttore"
        '
        'Label134
        '
        Me.Label134.AutoSize = True
        Me.Label134.ForeColor = System.Drawing.Color.DimGray
        Me.Label134.Location = New System.Drawing.Point(6, 18)
        Me.Label134.Name = "Label134"
        Me.Label134.Size = New System.Drawing.Size(80, 13)
        Me.Label134.TabIndex = 0
        Me.Label134.Text = "Temperatura gas"
        '
        'Box_tempi
        '
        Me.Box_tempi.Controls.Add(Me.CheckBox15)
        Me.Box_tempi.Controls.Add(Me.ComboF2)
        Me.Box_tempi.Controls.Add(Me.ComboF4)
        Me.Box_tempi.Controls.Add(Me.Label43)
        Me.Box_tempi.Controls.Add(Me.ComboF3)
        Me.Box_tempi.Controls.Add(Me.Label42)
        Me.Box_tempi.Controls.Add(Me.Label41)
        Me.Box_tempi.Controls.Add(Me.Label40)
        Me.Box_tempi.Controls.Add(Me.ComboF1)
        Me.Box_tempi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_tempi.Location = New System.Drawing.Point(16, 346)
        Me.Box_tempi.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.Box_tempi.Name = "Box_tempi"
        Me.Box_tempi.Size = New System.Drawing.Size(420, 104)
        Me.Box_tempi.TabIndex = 88
        Me.Box_tempi.TabStop = False
        Me.Box_tempi.Tag = "SwitchTimes"
        Me.Box_tempi.Text = "Tempi di commutazione"
        Me.Box_tempi.Visible = False
        '
        'CheckBox15
        '
        Me.CheckBox15.AutoSize = True
        Me.CheckBox15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox15.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox15.Location = New System.Drawing.Point(18, 78)
        Me.CheckBox15.Name = "CheckBox15"
        Me.CheckBox15.Size = New System.Drawing.Size(250, 17)
        Me.CheckBox15.TabIndex = 8
        Me.CheckBox15.Tag = "PressComContr"
        Me.CheckBox15.Text = "Commutazione a pressione controllata"
        Me.CheckBox15.UseVisualStyleBackColor = True
        '
        'ComboF2
        '
        Me.ComboF2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboF2.ForeColor = System.Drawing.Color.Navy
        Me.ComboF2.FormattingEnabled = True
        Me.ComboF2.Location = New System.Drawing.Point(122, 46)
        Me.ComboF2.Name = "ComboF2"
        Me.ComboF2.Size = New System.Drawing.Size(68, 21)
        Me.ComboF2.TabIndex = 3
        '
        'ComboF4
        '
        Me.ComboF4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboF4.ForeColor = System.Drawing.Color.Navy
        Me.ComboF4.FormattingEnabled = True
        Me.ComboF4.Location = New System.Drawing.Point(330, 46)
        Me.ComboF4.Name = "ComboF4"
        Me.ComboF4.Size = New System.Drawing.Size(68, 21)
        Me.ComboF4.TabIndex = 7
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.ForeColor = System.Drawing.Color.DimGray
        Me.Label43.Location = New System.Drawing.Point(218, 50)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(90, 13)
        Me.Label43.TabIndex = 6
        Me.Label43.Tag = "Phase4"
        Me.Label43.Text = "Durata fase 4 (s)"
        '
        'ComboF3
        '
        Me.ComboF3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboF3.ForeColor = System.Drawing.Color.Navy
        Me.ComboF3.FormattingEnabled = True
        Me.ComboF3.Location = New System.Drawing.Point(330, 18)
        Me.ComboF3.Name = "ComboF3"
        Me.ComboF3.Size = New System.Drawing.Size(68, 21)
        Me.ComboF3.TabIndex = 5
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.ForeColor = System.Drawing.Color.DimGray
        Me.Label42.Location = New System.Drawing.Point(218, 22)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(90, 13)
        Me.Label42.TabIndex = 4
        Me.Label42.Tag = "Phase3"
        Me.Label42.Text = "Durata fase 3 (s)"
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.ForeColor = System.Drawing.Color.DimGray
        Me.Label41.Location = New System.Drawing.Point(18, 50)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(90, 13)
        Me.Label41.TabIndex = 2
        Me.Label41.Tag = "Phase2"
        Me.Label41.Text = "Durata fase 2 (s)"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.DimGray
        Me.Label40.Location = New System.Drawing.Point(18, 22)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(90, 13)
        Me.Label40.TabIndex = 0
        Me.Label40.Tag = "Phase1"
        Me.Label40.Text = "Durata fase 1 (s)"
        '
        'ComboF1
        '
        Me.ComboF1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboF1.ForeColor = System.Drawing.Color.Navy
        Me.ComboF1.FormattingEnabled = True
        Me.ComboF1.Location = New System.Drawing.Point(122, 18)
        Me.ComboF1.Name = "ComboF1"
        Me.ComboF1.Size = New System.Drawing.Size(68, 21)
        Me.ComboF1.TabIndex = 1
        '
        'BoxCanalizz
        '
        Me.BoxCanalizz.Controls.Add(Me.GroupBox21)
        Me.BoxCanalizz.Controls.Add(Me.GroupBox9)
        Me.BoxCanalizz.Controls.Add(Me.Configurazione)
        Me.BoxCanalizz.Controls.Add(Me.GroupBox8)
        Me.BoxCanalizz.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxCanalizz.Location = New System.Drawing.Point(16, 197)
        Me.BoxCanalizz.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.BoxCanalizz.Name = "BoxCanalizz"
        Me.BoxCanalizz.Size = New System.Drawing.Size(416, 255)
        Me.BoxCanalizz.TabIndex = 89
        Me.BoxCanalizz.TabStop = False
        Me.BoxCanalizz.Tag = "Channels"
        Me.BoxCanalizz.Text = "Canalizzazione"
        Me.BoxCanalizz.Visible = False
        '
        'GroupBox21
        '
        Me.GroupBox21.Controls.Add(Me.Label95)
        Me.GroupBox21.Controls.Add(Me.ComboBox1)
        Me.GroupBox21.Controls.Add(Me.Label71)
        Me.GroupBox21.Controls.Add(Me.XPTRES)
        Me.GroupBox21.Controls.Add(Me.Label70)
        Me.GroupBox21.Controls.Add(Me.RPMSOURCE)
        Me.GroupBox21.Location = New System.Drawing.Point(6, 160)
        Me.GroupBox21.Name = "GroupBox21"
        Me.GroupBox21.Size = New System.Drawing.Size(258, 90)
        Me.GroupBox21.TabIndex = 2
        Me.GroupBox21.TabStop = False
        Me.GroupBox21.Tag = "RPMSetup"
        Me.GroupBox21.Text = "Giri motore"
        '
        'Label95
        '
        Me.Label95.AutoSize = True
        Me.Label95.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label95.ForeColor = System.Drawing.Color.DimGray
        Me.Label95.Location = New System.Drawing.Point(8, 20)
        Me.Label95.Name = "Label95"
        Me.Label95.Size = New System.Drawing.Size(90, 13)
        Me.Label95.TabIndex = 0
        Me.Label95.Tag = "Cylinders"
        Me.Label95.Text = "Numero cilindri"
        '
        'ComboBox1
        '
        Me.ComboBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox1.ForeColor = System.Drawing.Color.Navy
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(176, 16)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(60, 21)
        Me.ComboBox1.TabIndex = 1
        Me.ComboBox1.Items.AddRange(New Object() {"1", "2", "4", "6", "8"})
        '
        'Label71
        '
        Me.Label71.AutoSize = True
        Me.Label71.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label71.ForeColor = System.Drawing.Color.DimGray
        Me.Label71.Location = New System.Drawing.Point(8, 44)
        Me.Label71.Name = "Label71"
        Me.Label71.Size = New System.Drawing.Size(90, 13)
        Me.Label71.TabIndex = 2
        Me.Label71.Tag = "XPtres"
        Me.Label71.Text = "Soglia XtraPulse (ms)"
        '
        'XPTRES
        '
        Me.XPTRES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XPTRES.ForeColor = System.Drawing.Color.Navy
        Me.XPTRES.Location = New System.Drawing.Point(176, 40)
        Me.XPTRES.Name = "XPTRES"
        Me.XPTRES.Size = New System.Drawing.Size(60, 20)
        Me.XPTRES.TabIndex = 3
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.DimGray
        Me.Label70.Location = New System.Drawing.Point(8, 68)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(90, 13)
        Me.Label70.TabIndex = 4
        Me.Label70.Tag = "RPMSource"
        Me.Label70.Text = "Canale RPM"
        '
        'RPMSOURCE
        '
        Me.RPMSOURCE.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.RPMSOURCE.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPMSOURCE.ForeColor = System.Drawing.Color.Navy
        Me.RPMSOURCE.FormattingEnabled = True
        Me.RPMSOURCE.Location = New System.Drawing.Point(176, 64)
        Me.RPMSOURCE.Name = "RPMSOURCE"
        Me.RPMSOURCE.Size = New System.Drawing.Size(60, 21)
        Me.RPMSOURCE.TabIndex = 5
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox41)
        Me.GroupBox9.Controls.Add(Me.BIS8)
        Me.GroupBox9.Controls.Add(Me.BIS7)
        Me.GroupBox9.Controls.Add(Me.BIS6)
        Me.GroupBox9.Controls.Add(Me.BIS5)
        Me.GroupBox9.Controls.Add(Me.BIS4)
        Me.GroupBox9.Controls.Add(Me.BIS3)
        Me.GroupBox9.Controls.Add(Me.BIS2)
        Me.GroupBox9.Controls.Add(Me.BIS1)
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
        Me.GroupBox9.Location = New System.Drawing.Point(6, 74)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(404, 84)
        Me.GroupBox9.TabIndex = 1
        Me.GroupBox9.TabStop = False
        Me.GroupBox9.Tag = "GasInjectors"
        Me.GroupBox9.Text = "Iniettori gas"
        '
        'GroupBox41
        '
        Me.GroupBox41.Controls.Add(Me.Label98)
        Me.GroupBox41.Controls.Add(Me.Label97)
        Me.GroupBox41.Controls.Add(Me.bt1)
        Me.GroupBox41.Controls.Add(Me.bt2)
        Me.GroupBox41.Location = New System.Drawing.Point(345, 6)
        Me.GroupBox41.Name = "GroupBox41"
        Me.GroupBox41.Size = New System.Drawing.Size(55, 74)
        Me.GroupBox41.TabIndex = 24
        Me.GroupBox41.TabStop = False
        Me.GroupBox41.Tag = "BankTrim"
        Me.GroupBox41.Text = "Trim"
        '
        'Label98
        '
        Me.Label98.AutoSize = True
        Me.Label98.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label98.ForeColor = System.Drawing.Color.DimGray
        Me.Label98.Location = New System.Drawing.Point(3, 22)
        Me.Label98.Name = "Label98"
        Me.Label98.Size = New System.Drawing.Size(21, 13)
        Me.Label98.TabIndex = 0
        Me.Label98.Text = "B1"
        '
        'Label97
        '
        Me.Label97.AutoSize = True
        Me.Label97.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label97.ForeColor = System.Drawing.Color.DimGray
        Me.Label97.Location = New System.Drawing.Point(3, 48)
        Me.Label97.Name = "Label97"
        Me.Label97.Size = New System.Drawing.Size(21, 13)
        Me.Label97.TabIndex = 2
        Me.Label97.Text = "B2"
        '
        'bt1
        '
        Me.bt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt1.Location = New System.Drawing.Point(24, 18)
        Me.bt1.Name = "bt1"
        Me.bt1.Size = New System.Drawing.Size(28, 20)
        Me.bt1.TabIndex = 1
        Me.bt1.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'bt2
        '
        Me.bt2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bt2.Location = New System.Drawing.Point(24, 44)
        Me.bt2.Name = "bt2"
        Me.bt2.Size = New System.Drawing.Size(28, 20)
        Me.bt2.TabIndex = 3
        Me.bt2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BIS8
        '
        Me.BIS8.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIS8.Location = New System.Drawing.Point(300, 52)
        Me.BIS8.Margin = New System.Windows.Forms.Padding(1)
        Me.BIS8.Name = "BIS8"
        Me.BIS8.Size = New System.Drawing.Size(37, 22)
        Me.BIS8.TabIndex = 23
        Me.BIS8.Text = "Test"
        Me.BIS8.UseVisualStyleBackColor = True
        Me.BIS8.Visible = False
        '
        'BIS7
        '
        Me.BIS7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIS7.Location = New System.Drawing.Point(258, 52)
        Me.BIS7.Margin = New System.Windows.Forms.Padding(1)
        Me.BIS7.Name = "BIS7"
        Me.BIS7.Size = New System.Drawing.Size(37, 22)
        Me.BIS7.TabIndex = 22
        Me.BIS7.Text = "Test"
        Me.BIS7.UseVisualStyleBackColor = True
        Me.BIS7.Visible = False
        '
        'BIS6
        '
        Me.BIS6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIS6.Location = New System.Drawing.Point(216, 52)
        Me.BIS6.Margin = New System.Windows.Forms.Padding(1)
        Me.BIS6.Name = "BIS6"
        Me.BIS6.Size = New System.Drawing.Size(37, 22)
        Me.BIS6.TabIndex = 21
        Me.BIS6.Text = "Test"
        Me.BIS6.UseVisualStyleBackColor = True
        Me.BIS6.Visible = False
        '
        'BIS5
        '
        Me.BIS5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIS5.Location = New System.Drawing.Point(172, 52)
        Me.BIS5.Margin = New System.Windows.Forms.Padding(1)
        Me.BIS5.Name = "BIS5"
        Me.BIS5.Size = New System.Drawing.Size(37, 22)
        Me.BIS5.TabIndex = 20
        Me.BIS5.Text = "Test"
        Me.BIS5.UseVisualStyleBackColor = True
        Me.BIS5.Visible = False
        '
        'BIS4
        '
        Me.BIS4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIS4.Location = New System.Drawing.Point(133, 52)
        Me.BIS4.Margin = New System.Windows.Forms.Padding(1)
        Me.BIS4.Name = "BIS4"
        Me.BIS4.Size = New System.Drawing.Size(37, 22)
        Me.BIS4.TabIndex = 19
        Me.BIS4.Text = "Test"
        Me.BIS4.UseVisualStyleBackColor = True
        Me.BIS4.Visible = False
        '
        'BIS3
        '
        Me.BIS3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIS3.Location = New System.Drawing.Point(90, 52)
        Me.BIS3.Margin = New System.Windows.Forms.Padding(1)
        Me.BIS3.Name = "BIS3"
        Me.BIS3.Size = New System.Drawing.Size(37, 22)
        Me.BIS3.TabIndex = 18
        Me.BIS3.Text = "Test"
        Me.BIS3.UseVisualStyleBackColor = True
        Me.BIS3.Visible = False
        '
        'BIS2
        '
        Me.BIS2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIS2.Location = New System.Drawing.Point(47, 52)
        Me.BIS2.Margin = New System.Windows.Forms.Padding(1)
        Me.BIS2.Name = "BIS2"
        Me.BIS2.Size = New System.Drawing.Size(37, 22)
        Me.BIS2.TabIndex = 17
        Me.BIS2.Text = "Test"
        Me.BIS2.UseVisualStyleBackColor = True
        Me.BIS2.Visible = False
        '
        'BIS1
        '
        Me.BIS1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BIS1.Location = New System.Drawing.Point(5, 52)
        Me.BIS1.Margin = New System.Windows.Forms.Padding(1)
        Me.BIS1.Name = "BIS1"
        Me.BIS1.Size = New System.Drawing.Size(37, 22)
        Me.BIS1.TabIndex = 16
        Me.BIS1.Text = "Test"
        Me.BIS1.UseVisualStyleBackColor = True
        Me.BIS1.Visible = False
        '
        'LCHG8
        '
        Me.LCHG8.AutoSize = True
        Me.LCHG8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG8.Location = New System.Drawing.Point(303, 13)
        Me.LCHG8.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG8.Name = "LCHG8"
        Me.LCHG8.Size = New System.Drawing.Size(22, 13)
        Me.LCHG8.TabIndex = 15
        Me.LCHG8.Text = "C8"
        Me.LCHG8.Visible = False
        '
        'LCHG7
        '
        Me.LCHG7.AutoSize = True
        Me.LCHG7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG7.Location = New System.Drawing.Point(261, 13)
        Me.LCHG7.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG7.Name = "LCHG7"
        Me.LCHG7.Size = New System.Drawing.Size(22, 13)
        Me.LCHG7.TabIndex = 14
        Me.LCHG7.Text = "C7"
        Me.LCHG7.Visible = False
        '
        'LCHG6
        '
        Me.LCHG6.AutoSize = True
        Me.LCHG6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG6.Location = New System.Drawing.Point(219, 13)
        Me.LCHG6.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG6.Name = "LCHG6"
        Me.LCHG6.Size = New System.Drawing.Size(22, 13)
        Me.LCHG6.TabIndex = 13
        Me.LCHG6.Text = "C6"
        Me.LCHG6.Visible = False
        '
        'LCHG5
        '
        Me.LCHG5.AutoSize = True
        Me.LCHG5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG5.Location = New System.Drawing.Point(177, 13)
        Me.LCHG5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG5.Name = "LCHG5"
        Me.LCHG5.Size = New System.Drawing.Size(22, 13)
        Me.LCHG5.TabIndex = 12
        Me.LCHG5.Text = "C5"
        Me.LCHG5.Visible = False
        '
        'LCHG4
        '
        Me.LCHG4.AutoSize = True
        Me.LCHG4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG4.Location = New System.Drawing.Point(136, 13)
        Me.LCHG4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG4.Name = "LCHG4"
        Me.LCHG4.Size = New System.Drawing.Size(22, 13)
        Me.LCHG4.TabIndex = 11
        Me.LCHG4.Text = "C4"
        Me.LCHG4.Visible = False
        '
        'LCHG3
        '
        Me.LCHG3.AutoSize = True
        Me.LCHG3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG3.Location = New System.Drawing.Point(94, 13)
        Me.LCHG3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG3.Name = "LCHG3"
        Me.LCHG3.Size = New System.Drawing.Size(22, 13)
        Me.LCHG3.TabIndex = 10
        Me.LCHG3.Text = "C3"
        Me.LCHG3.Visible = False
        '
        'LCHG2
        '
        Me.LCHG2.AutoSize = True
        Me.LCHG2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG2.Location = New System.Drawing.Point(50, 13)
        Me.LCHG2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG2.Name = "LCHG2"
        Me.LCHG2.Size = New System.Drawing.Size(22, 13)
        Me.LCHG2.TabIndex = 9
        Me.LCHG2.Text = "C2"
        Me.LCHG2.Visible = False
        '
        'LCHG1
        '
        Me.LCHG1.AutoSize = True
        Me.LCHG1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LCHG1.Location = New System.Drawing.Point(7, 13)
        Me.LCHG1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LCHG1.Name = "LCHG1"
        Me.LCHG1.Size = New System.Drawing.Size(22, 13)
        Me.LCHG1.TabIndex = 8
        Me.LCHG1.Text = "C1"
        Me.LCHG1.Visible = False
        '
        'BCHG8
        '
        Me.BCHG8.FormattingEnabled = True
        Me.BCHG8.Location = New System.Drawing.Point(300, 28)
        Me.BCHG8.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHG8.MaxLength = 1
        Me.BCHG8.Name = "BCHG8"
        Me.BCHG8.Size = New System.Drawing.Size(37, 21)
        Me.BCHG8.TabIndex = 7
        Me.BCHG8.Visible = False
        '
        'BCHG7
        '
        Me.BCHG7.FormattingEnabled = True
        Me.BCHG7.Location = New System.Drawing.Point(258, 28)
        Me.BCHG7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHG7.MaxLength = 1
        Me.BCHG7.Name = "BCHG7"
        Me.BCHG7.Size = New System.Drawing.Size(37, 21)
        Me.BCHG7.TabIndex = 6
        Me.BCHG7.Visible = False
        '
        'BCHG6
        '
        Me.BCHG6.FormattingEnabled = True
        Me.BCHG6.Location = New System.Drawing.Point(216, 28)
        Me.BCHG6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHG6.MaxLength = 1
        Me.BCHG6.Name = "BCHG6"
        Me.BCHG6.Size = New System.Drawing.Size(37, 21)
        Me.BCHG6.TabIndex = 5
        Me.BCHG6.Visible = False
        '
        'BCHG5
        '
        Me.BCHG5.FormattingEnabled = True
        Me.BCHG5.Location = New System.Drawing.Point(172, 28)
        Me.BCHG5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHG5.MaxLength = 1
        Me.BCHG5.Name = "BCHG5"
        Me.BCHG5.Size = New System.Drawing.Size(37, 21)
        Me.BCHG5.TabIndex = 4
        Me.BCHG5.Visible = False
        '
        'BCHG4
        '
        Me.BCHG4.FormattingEnabled = True
        Me.BCHG4.Location = New System.Drawing.Point(133, 28)
        Me.BCHG4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHG4.MaxLength = 1
        Me.BCHG4.Name = "BCHG4"
        Me.BCHG4.Size = New System.Drawing.Size(37, 21)
        Me.BCHG4.TabIndex = 3
        Me.BCHG4.Visible = False
        '
        'BCHG3
        '
        Me.BCHG3.FormattingEnabled = True
        Me.BCHG3.Location = New System.Drawing.Point(90, 28)
        Me.BCHG3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHG3.MaxLength = 1
        Me.BCHG3.Name = "BCHG3"
        Me.BCHG3.Size = New System.Drawing.Size(37, 21)
        Me.BCHG3.TabIndex = 2
        Me.BCHG3.Visible = False
        '
        'BCHG2
        '
        Me.BCHG2.FormattingEnabled = True
        Me.BCHG2.Location = New System.Drawing.Point(47, 28)
        Me.BCHG2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHG2.MaxLength = 1
        Me.BCHG2.Name = "BCHG2"
        Me.BCHG2.Size = New System.Drawing.Size(37, 21)
        Me.BCHG2.TabIndex = 1
        Me.BCHG2.Visible = False
        '
        'BCHG1
        '
        Me.BCHG1.FormattingEnabled = True
        Me.BCHG1.Location = New System.Drawing.Point(5, 28)
        Me.BCHG1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHG1.MaxLength = 1
        Me.BCHG1.Name = "BCHG1"
        Me.BCHG1.Size = New System.Drawing.Size(37, 21)
        Me.BCHG1.TabIndex = 0
        Me.BCHG1.Visible = False
        '
        'Configurazione
        '
        Me.Configurazione.Controls.Add(Me.CHPRES)
        Me.Configurazione.Controls.Add(Me.BCHEN)
        Me.Configurazione.Controls.Add(Me.Label35)
        Me.Configurazione.Controls.Add(Me.Label25)
        Me.Configurazione.Location = New System.Drawing.Point(270, 160)
        Me.Configurazione.Name = "Configurazione"
        Me.Configurazione.Size = New System.Drawing.Size(140, 90)
        Me.Configurazione.TabIndex = 3
        Me.Configurazione.TabStop = False
        Me.Configurazione.Tag = "ChannelsConf"
        Me.Configurazione.Text = "Canali"
        '
        'CHPRES
        '
        Me.CHPRES.BackColor = System.Drawing.Color.White
        Me.CHPRES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CHPRES.Location = New System.Drawing.Point(88, 16)
        Me.CHPRES.Name = "CHPRES"
        Me.CHPRES.ReadOnly = True
        Me.CHPRES.Size = New System.Drawing.Size(44, 20)
        Me.CHPRES.TabIndex = 1
        Me.CHPRES.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'BCHEN
        '
        Me.BCHEN.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BCHEN.ForeColor = System.Drawing.Color.Navy
        Me.BCHEN.FormattingEnabled = True
        Me.BCHEN.Location = New System.Drawing.Point(88, 44)
        Me.BCHEN.Name = "BCHEN"
        Me.BCHEN.Size = New System.Drawing.Size(44, 21)
        Me.BCHEN.TabIndex = 3
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.ForeColor = System.Drawing.Color.DimGray
        Me.Label35.Location = New System.Drawing.Point(8, 20)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(60, 13)
        Me.Label35.TabIndex = 0
        Me.Label35.Tag = "ChPresent"
        Me.Label35.Text = "Presenti"
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.ForeColor = System.Drawing.Color.DimGray
        Me.Label25.Location = New System.Drawing.Point(8, 48)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(60, 13)
        Me.Label25.TabIndex = 2
        Me.Label25.Tag = "ChEnabled"
        Me.Label25.Text = "Attivi"
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.LBKA)
        Me.GroupBox8.Controls.Add(Me.LBKB)
        Me.GroupBox8.Controls.Add(Me.LPCH8)
        Me.GroupBox8.Controls.Add(Me.LPCH7)
        Me.GroupBox8.Controls.Add(Me.LPCH6)
        Me.GroupBox8.Controls.Add(Me.LPCH5)
        Me.GroupBox8.Controls.Add(Me.LPCH4)
        Me.GroupBox8.Controls.Add(Me.LPCH3)
        Me.GroupBox8.Controls.Add(Me.LPCH2)
        Me.GroupBox8.Controls.Add(Me.LPCH1)
        Me.GroupBox8.Controls.Add(Me.BCHP8)
        Me.GroupBox8.Controls.Add(Me.BCHP7)
        Me.GroupBox8.Controls.Add(Me.BCHP6)
        Me.GroupBox8.Controls.Add(Me.BCHP5)
        Me.GroupBox8.Controls.Add(Me.BCHP4)
        Me.GroupBox8.Controls.Add(Me.BCHP3)
        Me.GroupBox8.Controls.Add(Me.BCHP2)
        Me.GroupBox8.Controls.Add(Me.BCHP1)
        Me.GroupBox8.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(404, 56)
        Me.GroupBox8.TabIndex = 0
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Tag = "PetInjectors"
        Me.GroupBox8.Text = "Iniettori benzina"
        '
        'LBKA
        '
        Me.LBKA.AutoSize = True
        Me.LBKA.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBKA.ForeColor = System.Drawing.Color.DimGray
        Me.LBKA.Location = New System.Drawing.Point(343, 14)
        Me.LBKA.Name = "LBKA"
        Me.LBKA.Size = New System.Drawing.Size(46, 12)
        Me.LBKA.TabIndex = 17
        Me.LBKA.Tag = "Injector"
        Me.LBKA.Text = "Iniettore"
        '
        'LBKB
        '
        Me.LBKB.AutoSize = True
        Me.LBKB.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LBKB.ForeColor = System.Drawing.Color.DimGray
        Me.LBKB.Location = New System.Drawing.Point(343, 32)
        Me.LBKB.Name = "LBKB"
        Me.LBKB.Size = New System.Drawing.Size(40, 12)
        Me.LBKB.TabIndex = 16
        Me.LBKB.Tag = "Channel"
        Me.LBKB.Text = "Canale"
        '
        'LPCH8
        '
        Me.LPCH8.AutoSize = True
        Me.LPCH8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPCH8.Location = New System.Drawing.Point(303, 13)
        Me.LPCH8.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LPCH8.Name = "LPCH8"
        Me.LPCH8.Size = New System.Drawing.Size(22, 13)
        Me.LPCH8.TabIndex = 46
        Me.LPCH8.Text = "C8"
        Me.LPCH8.Visible = False
        '
        'LPCH7
        '
        Me.LPCH7.AutoSize = True
        Me.LPCH7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPCH7.Location = New System.Drawing.Point(261, 13)
        Me.LPCH7.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LPCH7.Name = "LPCH7"
        Me.LPCH7.Size = New System.Drawing.Size(22, 13)
        Me.LPCH7.TabIndex = 45
        Me.LPCH7.Text = "C7"
        Me.LPCH7.Visible = False
        '
        'LPCH6
        '
        Me.LPCH6.AutoSize = True
        Me.LPCH6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPCH6.Location = New System.Drawing.Point(219, 13)
        Me.LPCH6.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LPCH6.Name = "LPCH6"
        Me.LPCH6.Size = New System.Drawing.Size(22, 13)
        Me.LPCH6.TabIndex = 44
        Me.LPCH6.Text = "C6"

    End Sub

End Class

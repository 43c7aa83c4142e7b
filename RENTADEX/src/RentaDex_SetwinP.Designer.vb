Imports System.Runtime.CompilerServices
Imports System.ComponentModel
Imports KineticaRT.Controls.Dial

Partial Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RentaDex_Setwin))
        '
        'pcommdo
        '
        Me.pcommdo.ForeColor = System.Drawing.Color.Navy
        Me.pcommdo.FormatString = "#.###,;#.###,"
        Me.pcommdo.FormattingEnabled = True
        Me.pcommdo.Location = New System.Drawing.Point(267, 35)
        Me.pcommdo.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.pcommdo.MaxLength = 3
        Me.pcommdo.Name = "pcommdo"
        Me.pcommdo.Size = New System.Drawing.Size(68, 21)
        Me.pcommdo.TabIndex = 33
        '
        'pressunit2
        '
        Me.pressunit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.pressunit2.ForeColor = System.Drawing.Color.DimGray
        Me.pressunit2.Location = New System.Drawing.Point(353, 38)
        Me.pressunit2.Name = "pressunit2"
        Me.pressunit2.Size = New System.Drawing.Size(56, 16)
        Me.pressunit2.TabIndex = 32
        Me.pressunit2.Text = "Bar"
        '
        'pressunit1
        '
        Me.pressunit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.pressunit1.ForeColor = System.Drawing.Color.DimGray
        Me.pressunit1.Location = New System.Drawing.Point(353, 15)
        Me.pressunit1.Name = "pressunit1"
        Me.pressunit1.Size = New System.Drawing.Size(56, 16)
        Me.pressunit1.TabIndex = 31
        Me.pressunit1.Text = "Bar"
        '
        'pcommup
        '
        Me.pcommup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.pcommup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pcommup.ForeColor = System.Drawing.Color.Navy
        Me.pcommup.FormatString = "#.###,;#.###,"
        Me.pcommup.FormattingEnabled = True
        Me.pcommup.Location = New System.Drawing.Point(267, 12)
        Me.pcommup.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        Me.pcommup.MaxLength = 3
        Me.pcommup.Name = "pcommup"
        Me.pcommup.Size = New System.Drawing.Size(68, 21)
        Me.pcommup.TabIndex = 26
        '
        'Box_tempcom
        '
        Me.Box_tempcom.Controls.Add(Me.Tcomm_f)
        Me.Box_tempcom.Controls.Add(Me.tempunit1)
        Me.Box_tempcom.Controls.Add(Me.tempunit2)
        Me.Box_tempcom.Controls.Add(Me.tacomm)
        Me.Box_tempcom.Controls.Add(Me.tcomm)
        Me.Box_tempcom.Controls.Add(Me.tacomm_f)
        Me.Box_tempcom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_tempcom.Location = New System.Drawing.Point(16, 197)
        Me.Box_tempcom.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.Box_tempcom.Name = "Box_tempcom"
        Me.Box_tempcom.Size = New System.Drawing.Size(420, 62)
        Me.Box_tempcom.TabIndex = 43
        Me.Box_tempcom.TabStop = False
        Me.Box_tempcom.Tag = "SwitchTempRules"
        Me.Box_tempcom.Text = "Temperature di commutazioneX"
        Me.Box_tempcom.Visible = False
        '
        'Tcomm_f
        '
        Me.Tcomm_f.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Tcomm_f.ForeColor = System.Drawing.Color.DimGray
        Me.Tcomm_f.Location = New System.Drawing.Point(18, 14)
        Me.Tcomm_f.Name = "Tcomm_f"
        Me.Tcomm_f.Size = New System.Drawing.Size(213, 20)
        Me.Tcomm_f.TabIndex = 19
        Me.Tcomm_f.Tag = "ptgtmin"
        Me.Tcomm_f.Text = "Commutazione a gas al di sopraX"
        Me.Tcomm_f.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tempunit1
        '
        Me.tempunit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tempunit1.ForeColor = System.Drawing.Color.DimGray
        Me.tempunit1.Location = New System.Drawing.Point(353, 15)
        Me.tempunit1.Name = "tempunit1"
        Me.tempunit1.Size = New System.Drawing.Size(56, 13)
        Me.tempunit1.TabIndex = 31
        Me.tempunit1.Text = "°C"
        '
        'tempunit2
        '
        Me.tempunit2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tempunit2.ForeColor = System.Drawing.Color.DimGray
        Me.tempunit2.Location = New System.Drawing.Point(353, 36)
        Me.tempunit2.Name = "tempunit2"
        Me.tempunit2.Size = New System.Drawing.Size(56, 16)
        Me.tempunit2.TabIndex = 30
        Me.tempunit2.Text = "°C"
        '
        'tacomm
        '
        Me.tacomm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tacomm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tacomm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tacomm.ForeColor = System.Drawing.Color.Navy
        Me.tacomm.FormatString = "#.###,;#.###,"
        Me.tacomm.FormattingEnabled = True
        Me.tacomm.Location = New System.Drawing.Point(267, 34)
        Me.tacomm.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.tacomm.MaxLength = 3
        Me.tacomm.Name = "tacomm"
        Me.tacomm.Size = New System.Drawing.Size(68, 21)
        Me.tacomm.TabIndex = 25
        '
        'tcomm
        '
        Me.tcomm.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tcomm.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.ListItems
        Me.tcomm.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.tcomm.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcomm.ForeColor = System.Drawing.Color.Navy
        Me.tcomm.FormatString = "#.###,;#.###,"
        Me.tcomm.FormattingEnabled = True
        Me.tcomm.Location = New System.Drawing.Point(267, 11)
        Me.tcomm.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.tcomm.MaxLength = 3
        Me.tcomm.Name = "tcomm"
        Me.tcomm.Size = New System.Drawing.Size(68, 21)
        Me.tcomm.TabIndex = 24
        '
        'tacomm_f
        '
        Me.tacomm_f.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.tacomm_f.ForeColor = System.Drawing.Color.DimGray
        Me.tacomm_f.Location = New System.Drawing.Point(18, 34)
        Me.tacomm_f.Name = "tacomm_f"
        Me.tacomm_f.Size = New System.Drawing.Size(209, 20)
        Me.tacomm_f.TabIndex = 20
        Me.tacomm_f.Tag = "gtptmin"
        Me.tacomm_f.Text = "Autocommuta al di sotto diX"
        '
        'BoxDiagnosi
        '
        Me.BoxDiagnosi.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.BoxDiagnosi.Controls.Add(Me.GroupBox7)
        Me.BoxDiagnosi.Controls.Add(Me.GroupBox6)
        Me.BoxDiagnosi.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BoxDiagnosi.Location = New System.Drawing.Point(16, 203)
        Me.BoxDiagnosi.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.BoxDiagnosi.Name = "BoxDiagnosi"
        Me.BoxDiagnosi.Size = New System.Drawing.Size(416, 246)
        Me.BoxDiagnosi.TabIndex = 84
        Me.BoxDiagnosi.TabStop = False
        Me.BoxDiagnosi.Tag = "Diagnosis"
        Me.BoxDiagnosi.Text = "Diagnosi"
        Me.BoxDiagnosi.Visible = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.Button11)
        Me.GroupBox7.Location = New System.Drawing.Point(328, 15)
        Me.GroupBox7.Margin = New System.Windows.Forms.Padding(1, 3, 3, 3)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(81, 228)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        '
        'Button11
        '
        Me.Button11.AccessibleName = "Directorysetbutton"
        Me.Button11.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button11.Image = Global.RENTADEX.My.Resources.grafica_bottoni.StopDebugging
        Me.Button11.Location = New System.Drawing.Point(9, 17)
        Me.Button11.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(63, 40)
        Me.Button11.TabIndex = 47
        Me.Button11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.lb)
        Me.GroupBox6.Location = New System.Drawing.Point(7, 15)
        Me.GroupBox6.Margin = New System.Windows.Forms.Padding(3, 3, 1, 3)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(319, 228)
        Me.GroupBox6.TabIndex = 0
        Me.GroupBox6.TabStop = False
        '
        'lb
        '
        Me.lb.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lb.ForeColor = System.Drawing.Color.DarkBlue
        Me.lb.FormattingEnabled = True
        Me.lb.Location = New System.Drawing.Point(3, 13)
        Me.lb.Name = "lb"
        Me.lb.Size = New System.Drawing.Size(311, 212)
        Me.lb.TabIndex = 1
        '
        'Box_interfaccia
        '
        Me.Box_interfaccia.Controls.Add(Me.int_led)
        Me.Box_interfaccia.Controls.Add(Me.int_lcd)
        Me.Box_interfaccia.Controls.Add(Me.Label19)
        Me.Box_interfaccia.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_interfaccia.Location = New System.Drawing.Point(16, 204)
        Me.Box_interfaccia.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Box_interfaccia.Name = "Box_interfaccia"
        Me.Box_interfaccia.Size = New System.Drawing.Size(416, 243)
        Me.Box_interfaccia.TabIndex = 43
        Me.Box_interfaccia.TabStop = False
        Me.Box_interfaccia.Text = "InterfacciaX"
        Me.Box_interfaccia.Visible = False
        '
        'int_led
        '
        Me.int_led.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.int_led.ForeColor = System.Drawing.Color.DimGray
        Me.int_led.Location = New System.Drawing.Point(72, 66)
        Me.int_led.Name = "int_led"
        Me.int_led.Size = New System.Drawing.Size(305, 16)
        Me.int_led.TabIndex = 19
        Me.int_led.Text = "Interfaccia abitacolo ad indicazione luminosaX"
        '
        'int_lcd
        '
        Me.int_lcd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.int_lcd.ForeColor = System.Drawing.Color.DimGray
        Me.int_lcd.Location = New System.Drawing.Point(72, 118)
        Me.int_lcd.Name = "int_lcd"
        Me.int_lcd.Size = New System.Drawing.Size(274, 20)
        Me.int_lcd.TabIndex = 20
        Me.int_lcd.Text = "Interfaccia abitacolo a display LCDX"
        '
        'Label19
        '
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label19.ForeColor = System.Drawing.Color.DimGray
        Me.Label19.Location = New System.Drawing.Point(344, 27)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(56, 16)
        Me.Label19.TabIndex = 30
        '
        'Box_acustico
        '
        Me.Box_acustico.Controls.Add(Me.GroupBox17)
        Me.Box_acustico.Controls.Add(Me.GroupBox16)
        Me.Box_acustico.Controls.Add(Me.GroupBox15)
        Me.Box_acustico.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_acustico.Location = New System.Drawing.Point(16, 197)
        Me.Box_acustico.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.Box_acustico.Name = "Box_acustico"
        Me.Box_acustico.Size = New System.Drawing.Size(416, 252)
        Me.Box_acustico.TabIndex = 81
        Me.Box_acustico.TabStop = False
        Me.Box_acustico.Tag = "AcousticSupport"
        Me.Box_acustico.Text = "AcousticSupport"
        Me.Box_acustico.Visible = False
        '
        'GroupBox17
        '
        Me.GroupBox17.Controls.Add(Me.Label50)
        Me.GroupBox17.Controls.Add(Me.Label54)
        Me.GroupBox17.Controls.Add(Me.ComboBox27)
        Me.GroupBox17.Controls.Add(Me.ComboBox29)
        Me.GroupBox17.Controls.Add(Me.Label52)
        Me.GroupBox17.Controls.Add(Me.Label51)
        Me.GroupBox17.Controls.Add(Me.ComboBox28)
        Me.GroupBox17.Controls.Add(Me.ComboBox26)
        Me.GroupBox17.Location = New System.Drawing.Point(4, 118)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(162, 119)
        Me.GroupBox17.TabIndex = 40
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Tag = "NotifySetup"
        Me.GroupBox17.Text = "Impostazione Avvisi"
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.Location = New System.Drawing.Point(3, 45)
        Me.Label50.Margin = New System.Windows.Forms.Padding(3, 3, 1, 1)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(43, 12)
        Me.Label50.TabIndex = 93
        Me.Label50.Tag = "Notify1"
        Me.Label50.Text = "Avviso 1"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(114, 24)
        Me.Label54.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(31, 12)
        Me.Label54.TabIndex = 99
        Me.Label54.Tag = "Pause"
        Me.Label54.Text = "Pausa"
        '
        'ComboBox27
        '
        Me.ComboBox27.BackColor = System.Drawing.Color.White
        Me.ComboBox27.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox27.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox27.FormattingEnabled = True
        Me.ComboBox27.Items.AddRange(New Object() {"0,1", "0,2", "0,3", "0,4", "0,5", "0,6", "0,7", "0,8", "0,9", "1"})
        Me.ComboBox27.Location = New System.Drawing.Point(107, 70)
        Me.ComboBox27.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.ComboBox27.Name = "ComboBox27"
        Me.ComboBox27.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox27.TabIndex = 92
        '
        'ComboBox29
        '
        Me.ComboBox29.BackColor = System.Drawing.Color.White
        Me.ComboBox29.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox29.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox29.FormattingEnabled = True
        Me.ComboBox29.Items.AddRange(New Object() {"0,1", "0,2", "0,3", "0,4", "0,5", "0,6", "0,7", "0,8", "0,9", "1"})
        Me.ComboBox29.Location = New System.Drawing.Point(54, 70)
        Me.ComboBox29.Margin = New System.Windows.Forms.Padding(1, 0, 3, 2)
        Me.ComboBox29.Name = "ComboBox29"
        Me.ComboBox29.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox29.TabIndex = 96
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(59, 24)
        Me.Label52.Margin = New System.Windows.Forms.Padding(2, 1, 3, 1)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(33, 12)
        Me.Label52.TabIndex = 97
        Me.Label52.Tag = "Lenght"
        Me.Label52.Text = "Durata"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.Location = New System.Drawing.Point(4, 74)
        Me.Label51.Margin = New System.Windows.Forms.Padding(3, 1, 2, 3)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(45, 12)
        Me.Label51.TabIndex = 94
        Me.Label51.Tag = "Notify2"
        Me.Label51.Text = "Avviso 2 "
        '
        'ComboBox28
        '
        Me.ComboBox28.BackColor = System.Drawing.Color.White
        Me.ComboBox28.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox28.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox28.FormattingEnabled = True
        Me.ComboBox28.Items.AddRange(New Object() {"0,1", "0,2", "0,3", "0,4", "0,5", "0,6", "0,7", "0,8", "0,9", "1"})
        Me.ComboBox28.Location = New System.Drawing.Point(54, 41)
        Me.ComboBox28.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ComboBox28.Name = "ComboBox28"
        Me.ComboBox28.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox28.TabIndex = 95
        '
        'ComboBox26
        '
        Me.ComboBox26.BackColor = System.Drawing.Color.White
        Me.ComboBox26.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox26.FormattingEnabled = True
        Me.ComboBox26.Items.AddRange(New Object() {"0,1", "0,2", "0,3", "0,4", "0,5", "0,6", "0,7", "0,8", "0,9", "1"})
        Me.ComboBox26.Location = New System.Drawing.Point(107, 41)
        Me.ComboBox26.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.ComboBox26.Name = "ComboBox26"
        Me.ComboBox26.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox26.TabIndex = 91
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.ComboBox25)
        Me.GroupBox16.Controls.Add(Me.ComboBox24)
        Me.GroupBox16.Controls.Add(Me.ComboBox23)
        Me.GroupBox16.Controls.Add(Me.ComboBox22)
        Me.GroupBox16.Controls.Add(Me.ComboBox20)
        Me.GroupBox16.Controls.Add(Me.ComboBox19)
        Me.GroupBox16.Controls.Add(Me.CheckBox7)
        Me.GroupBox16.Controls.Add(Me.CheckBox6)
        Me.GroupBox16.Controls.Add(Me.CheckBox4)
        Me.GroupBox16.Controls.Add(Me.CheckBox3)
        Me.GroupBox16.Controls.Add(Me.ComboBox18)
        Me.GroupBox16.Controls.Add(Me.CheckBox5)
        Me.GroupBox16.Controls.Add(Me.CheckBox2)
        Me.GroupBox16.Controls.Add(Me.CheckBox1)
        Me.GroupBox16.Controls.Add(Me.Label16)
        Me.GroupBox16.Controls.Add(Me.Label17)
        Me.GroupBox16.Location = New System.Drawing.Point(173, 16)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(236, 222)
        Me.GroupBox16.TabIndex = 39
        Me.GroupBox16.TabStop = False
        Me.GroupBox16.Tag = "Events"
        Me.GroupBox16.Text = "Eventi"
        '
        'ComboBox25
        '
        Me.ComboBox25.BackColor = System.Drawing.Color.White
        Me.ComboBox25.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox25.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox25.FormattingEnabled = True
        Me.ComboBox25.Items.AddRange(New Object() {"1", "2"})
        Me.ComboBox25.Location = New System.Drawing.Point(183, 166)
        Me.ComboBox25.Margin = New System.Windows.Forms.Padding(3, 0, 3, 3)
        Me.ComboBox25.Name = "ComboBox25"
        Me.ComboBox25.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox25.TabIndex = 90
        '
        'ComboBox24
        '
        Me.ComboBox24.BackColor = System.Drawing.Color.White
        Me.ComboBox24.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox24.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox24.FormattingEnabled = True
        Me.ComboBox24.Items.AddRange(New Object() {"1", "2"})
        Me.ComboBox24.Location = New System.Drawing.Point(183, 143)
        Me.ComboBox24.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.ComboBox24.Name = "ComboBox24"
        Me.ComboBox24.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox24.TabIndex = 89
        '
        'ComboBox23
        '
        Me.ComboBox23.BackColor = System.Drawing.Color.White
        Me.ComboBox23.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox23.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox23.FormattingEnabled = True
        Me.ComboBox23.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBox23.Location = New System.Drawing.Point(183, 120)
        Me.ComboBox23.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.ComboBox23.Name = "ComboBox23"
        Me.ComboBox23.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox23.TabIndex = 88
        '
        'ComboBox22
        '
        Me.ComboBox22.BackColor = System.Drawing.Color.White
        Me.ComboBox22.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox22.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox22.FormattingEnabled = True
        Me.ComboBox22.Items.AddRange(New Object() {"1", "2", "3", "4", "5"})
        Me.ComboBox22.Location = New System.Drawing.Point(183, 97)
        Me.ComboBox22.Margin = New System.Windows.Forms.Padding(1, 0, 3, 1)
        Me.ComboBox22.Name = "ComboBox22"
        Me.ComboBox22.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox22.TabIndex = 87
        '
        'ComboBox20
        '
        Me.ComboBox20.BackColor = System.Drawing.Color.White
        Me.ComboBox20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox20.FormattingEnabled = True
        Me.ComboBox20.Items.AddRange(New Object() {"1", "2", "3", "4"})
        Me.ComboBox20.Location = New System.Drawing.Point(183, 74)
        Me.ComboBox20.Margin = New System.Windows.Forms.Padding(3, 0, 3, 0)
        Me.ComboBox20.Name = "ComboBox20"
        Me.ComboBox20.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox20.TabIndex = 86
        '
        'ComboBox19
        '
        Me.ComboBox19.BackColor = System.Drawing.Color.White
        Me.ComboBox19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox19.FormattingEnabled = True
        Me.ComboBox19.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ComboBox19.Location = New System.Drawing.Point(183, 51)
        Me.ComboBox19.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.ComboBox19.Name = "ComboBox19"
        Me.ComboBox19.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox19.TabIndex = 85
        '
        'CheckBox7
        '
        Me.CheckBox7.AutoSize = True
        Me.CheckBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox7.Location = New System.Drawing.Point(9, 168)
        Me.CheckBox7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.CheckBox7.Name = "CheckBox7"
        Me.CheckBox7.Size = New System.Drawing.Size(118, 16)
        Me.CheckBox7.TabIndex = 83
        Me.CheckBox7.Tag = "ResNotify"
        Me.CheckBox7.Text = "Riserva Carburante (2)"
        '
        'CheckBox6
        '
        Me.CheckBox6.AutoSize = True
        Me.CheckBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox6.Location = New System.Drawing.Point(9, 146)
        Me.CheckBox6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox6.Name = "CheckBox6"
        Me.CheckBox6.Size = New System.Drawing.Size(93, 16)
        Me.CheckBox6.TabIndex = 82
        Me.CheckBox6.Tag = "ErrorsNotify"
        Me.CheckBox6.Text = "Errori Rilevati (2)"
        '
        'CheckBox4
        '
        Me.CheckBox4.AutoSize = True
        Me.CheckBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox4.Location = New System.Drawing.Point(9, 123)
        Me.CheckBox4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox4.Name = "CheckBox4"
        Me.CheckBox4.Size = New System.Drawing.Size(120, 16)
        Me.CheckBox4.TabIndex = 80
        Me.CheckBox4.Tag = "AutoPetComeback"
        Me.CheckBox4.Text = "Autocommutazione  (2)"
        '
        'CheckBox3
        '
        Me.CheckBox3.AutoSize = True
        Me.CheckBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox3.Location = New System.Drawing.Point(9, 99)
        Me.CheckBox3.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.CheckBox3.Name = "CheckBox3"
        Me.CheckBox3.Size = New System.Drawing.Size(122, 16)
        Me.CheckBox3.TabIndex = 79
        Me.CheckBox3.Tag = "EngineSwitchOffNotify"
        Me.CheckBox3.Text = "Spegnimento motore (1)"
        '
        'ComboBox18
        '
        Me.ComboBox18.BackColor = System.Drawing.Color.White
        Me.ComboBox18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox18.FormattingEnabled = True
        Me.ComboBox18.Items.AddRange(New Object() {"1", "2", "3"})
        Me.ComboBox18.Location = New System.Drawing.Point(183, 28)
        Me.ComboBox18.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.ComboBox18.Name = "ComboBox18"
        Me.ComboBox18.Size = New System.Drawing.Size(43, 21)
        Me.ComboBox18.TabIndex = 84
        '
        'CheckBox5
        '
        Me.CheckBox5.AutoSize = True
        Me.CheckBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox5.Location = New System.Drawing.Point(9, 76)
        Me.CheckBox5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Me.CheckBox5.Name = "CheckBox5"
        Me.CheckBox5.Size = New System.Drawing.Size(144, 16)
        Me.CheckBox5.TabIndex = 81
        Me.CheckBox5.Tag = "SwitchCompletedNotify"
        Me.CheckBox5.Text = "Commutazione Avvenuta (1)"
        '
        'CheckBox2
        '
        Me.CheckBox2.AutoSize = True
        Me.CheckBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox2.Location = New System.Drawing.Point(9, 53)
        Me.CheckBox2.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.CheckBox2.Name = "CheckBox2"
        Me.CheckBox2.Size = New System.Drawing.Size(122, 16)
        Me.CheckBox2.TabIndex = 78
        Me.CheckBox2.Tag = "SwitchToPetNotify"
        Me.CheckBox2.Text = "Passaggio a Benzina (1)"
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox1.Location = New System.Drawing.Point(9, 30)
        Me.CheckBox1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(106, 16)
        Me.CheckBox1.TabIndex = 77
        Me.CheckBox1.Tag = "SwitchToGasNotify"
        Me.CheckBox1.Text = "Passaggio a Gas (1)"
        '
        'Label16
        '
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label16.ForeColor = System.Drawing.Color.DimGray
        Me.Label16.Location = New System.Drawing.Point(221, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(12, 16)
        Me.Label16.TabIndex = 31
        '
        'Label17
        '
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label17.ForeColor = System.Drawing.Color.DimGray
        Me.Label17.Location = New System.Drawing.Point(221, 11)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(14, 16)
        Me.Label17.TabIndex = 30
        '
        'GroupBox15
        '
        Me.GroupBox15.Controls.Add(Me.sounden)
        Me.GroupBox15.Controls.Add(Me.Politone)
        Me.GroupBox15.Controls.Add(Me.Monotone)
        Me.GroupBox15.Location = New System.Drawing.Point(4, 16)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(162, 99)
        Me.GroupBox15.TabIndex = 38
        Me.GroupBox15.TabStop = False
        '
        'sounden
        '
        Me.sounden.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.sounden.ForeColor = System.Drawing.Color.DimGray
        Me.sounden.Location = New System.Drawing.Point(16, 24)
        Me.sounden.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.sounden.Name = "sounden"
        Me.sounden.Size = New System.Drawing.Size(92, 16)
        Me.sounden.TabIndex = 19
        Me.sounden.Tag = "Active"
        Me.sounden.Text = "AttivoX"
        '
        'Politone
        '
        Me.Politone.AutoSize = True
        Me.Politone.Enabled = False
        Me.Politone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Politone.ForeColor = System.Drawing.Color.DimGray
        Me.Politone.Location = New System.Drawing.Point(15, 43)
        Me.Politone.Margin = New System.Windows.Forms.Padding(3, 2, 3, 0)
        Me.Politone.Name = "Politone"
        Me.Politone.Size = New System.Drawing.Size(89, 17)
        Me.Politone.TabIndex = 34
        Me.Politone.Tag = "Politone"
        Me.Politone.Text = "PolitonaleX"
        Me.Politone.Visible = False
        '
        'Monotone
        '
        Me.Monotone.AutoSize = True
        Me.Monotone.Checked = True
        Me.Monotone.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Monotone.ForeColor = System.Drawing.Color.DimGray
        Me.Monotone.Location = New System.Drawing.Point(15, 61)
        Me.Monotone.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.Monotone.Name = "Monotone"
        Me.Monotone.Size = New System.Drawing.Size(99, 17)
        Me.Monotone.TabIndex = 33
        Me.Monotone.TabStop = True
        Me.Monotone.Tag = "Monotone"
        Me.Monotone.Text = "MonotonaleX"
        Me.Monotone.Visible = False
        '
        'Box_inj
        '
        Me.Box_inj.Controls.Add(Me.Comboinj)
        Me.Box_inj.Controls.Add(Me.OpenFileInjButton)
        Me.Box_inj.Controls.Add(Me.Button3)
        Me.Box_inj.Controls.Add(Me.SaveFileInjButton)
        Me.Box_inj.Controls.Add(Me.GroupBox30)
        Me.Box_inj.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Box_inj.Location = New System.Drawing.Point(16, 197)
        Me.Box_inj.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.Box_inj.Name = "Box_inj"
        Me.Box_inj.Size = New System.Drawing.Size(416, 255)
        Me.Box_inj.TabIndex = 44
        Me.Box_inj.TabStop = False
        Me.Box_inj.Tag = "InjSetup"
        Me.Box_inj.Text = "Impostazioni Iniettore"
        Me.Box_inj.Visible = False
        '
        'Comboinj
        '
        Me.Comboinj.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Comboinj.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Comboinj.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Comboinj.ForeColor = System.Drawing.Color.Navy
        Me.Comboinj.FormattingEnabled = True
        Me.Comboinj.Location = New System.Drawing.Point(150, 33)
        Me.Comboinj.Margin = New System.Windows.Forms.Padding(2, 3, 3, 1)
        Me.Comboinj.Name = "Comboinj"
        Me.Comboinj.Size = New System.Drawing.Size(239, 24)
        Me.Comboinj.TabIndex = 47
        '
        'OpenFileInjButton
        '
        Me.OpenFileInjButton.AccessibleName = "OpenFileInjButton"
        Me.OpenFileInjButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.OpenFileInjButton.Image = CType(resources.GetObject("OpenFileInjButton.Image"), System.Drawing.Image)
        Me.OpenFileInjButton.Location = New System.Drawing.Point(16, 29)
        Me.OpenFileInjButton.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.OpenFileInjButton.Name = "OpenFileInjButton"
        Me.OpenFileInjButton.Size = New System.Drawing.Size(62, 31)
        Me.OpenFileInjButton.TabIndex = 42
        Me.OpenFileInjButton.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Button3
        '
        Me.Button3.AccessibleName = "Directorysetbutton"
        Me.Button3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Button3.Image = Global.RENTADEX.My.Resources.grafica_bottoni.Explore
        Me.Button3.Location = New System.Drawing.Point(333, 20)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 1, 1, 1)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(63, 47)
        Me.Button3.TabIndex = 46
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button3.Visible = False
        '
        'SaveFileInjButton
        '
        Me.SaveFileInjButton.AccessibleName = "SaveFileInjButton"
        Me.SaveFileInjButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SaveFileInjButton.Image = CType(resources.GetObject("SaveFileInjButton.Image"), System.Drawing.Image)
        Me.SaveFileInjButton.Location = New System.Drawing.Point(81, 29)
        Me.SaveFileInjButton.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Me.SaveFileInjButton.Name = "SaveFileInjButton"
        Me.SaveFileInjButton.Size = New System.Drawing.Size(61, 31)
        Me.SaveFileInjButton.TabIndex = 43
        '
        'GroupBox30
        '
        Me.GroupBox30.Controls.Add(Me.CheckBox16)
        Me.GroupBox30.Controls.Add(Me.Label44)
        Me.GroupBox30.Controls.Add(Me.trop)
        Me.GroupBox30.Controls.Add(Me.Label72)
        Me.GroupBox30.Controls.Add(Me.Label73)
        Me.GroupBox30.Controls.Add(Me.offset)
        Me.GroupBox30.Controls.Add(Me.Label53)
        Me.GroupBox30.Controls.Add(Me.rmx)
        Me.GroupBox30.Controls.Add(Me.rmn)
        Me.GroupBox30.Controls.Add(Me.Label37)
        Me.GroupBox30.Controls.Add(Me.Label36)
        Me.GroupBox30.Controls.Add(Me.Label21)
        Me.GroupBox30.Controls.Add(Me.TSU)
        Me.GroupBox30.Controls.Add(Me.label_TSU)
        Me.GroupBox30.Controls.Add(Me.Label_Duty_Cycle)
        Me.GroupBox30.Controls.Add(Me.Label_Frequenza)
        Me.GroupBox30.Controls.Add(Me.Label3)
        Me.GroupBox30.Controls.Add(Me.DC)
        Me.GroupBox30.Controls.Add(Me.FRQ)
        Me.GroupBox30.Controls.Add(Me.inj_PWM)
        Me.GroupBox30.Controls.Add(Me.Label38)
        Me.GroupBox30.Controls.Add(Me.Label39)
        Me.GroupBox30.Controls.Add(Me.Label2)
        Me.GroupBox30.Location = New System.Drawing.Point(4, 73)
        Me.GroupBox30.Name = "GroupBox30"
        Me.GroupBox30.Size = New System.Drawing.Size(409, 158)
        Me.GroupBox30.TabIndex = 60
        Me.GroupBox30.TabStop = False
        '
        'CheckBox16
        '
        Me.CheckBox16.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.CheckBox16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckBox16.ForeColor = System.Drawing.Color.DimGray
        Me.CheckBox16.Location = New System.Drawing.Point(6, 132)
        Me.CheckBox16.Margin = New System.Windows.Forms.Padding(3, 2, 3, 1)
        Me.CheckBox16.Name = "CheckBox16"
        Me.CheckBox16.Size = New System.Drawing.Size(224, 20)
        Me.CheckBox16.TabIndex = 74
        Me.CheckBox16.Tag = "InjDiaEn"
        Me.CheckBox16.Text = "Test iniettori"
        Me.CheckBox16.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label44
        '
        Me.Label44.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label44.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label44.ForeColor = System.Drawing.Color.DimGray
        Me.Label44.Location = New System.Drawing.Point(233, 135)
        Me.Label44.Margin = New System.Windows.Forms.Padding(1, 1, 1, 3)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(96, 17)
        Me.Label44.TabIndex = 55
        Me.Label44.Tag = "EmptyingTime"
        Me.Label44.Text = "Apertura in scarico"
        Me.Label44.Visible = False
        '
        'trop
        '
        Me.trop.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.trop.BackColor = System.Drawing.Color.White
        Me.trop.Location = New System.Drawing.Point(330, 99)
        Me.trop.Margin = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.trop.Name = "trop"
        Me.trop.Size = New System.Drawing.Size(43, 20)
        Me.trop.TabIndex = 57
        '
        'Label72
        '
        Me.Label72.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label72.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label72.ForeColor = System.Drawing.Color.DimGray
        Me.Label72.Location = New System.Drawing.Point(375, 101)
        Me.Label72.Margin = New System.Windows.Forms.Padding(0, 1, 3, 3)
        Me.Label72.Name = "Label72"
        Me.Label72.Size = New System.Drawing.Size(25, 24)
        Me.Label72.TabIndex = 59
        Me.Label72.Text = "mS"
        '
        'Label73
        '
        Me.Label73.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label73.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label73.ForeColor = System.Drawing.Color.DimGray
        Me.Label73.Location = New System.Drawing.Point(233, 96)
        Me.Label73.Margin = New System.Windows.Forms.Padding(1, 1, 1, 3)
        Me.Label73.Name = "Label73"
        Me.Label73.Size = New System.Drawing.Size(93, 31)
        Me.Label73.TabIndex = 58
        Me.Label73.Tag = "RespTime"
        Me.Label73.Text = "Tempo di risposta"
        '
        'offset
        '
        Me.offset.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.offset.BackColor = System.Drawing.Color.White
        Me.offset.Location = New System.Drawing.Point(329, 133)
        Me.offset.Margin = New System.Windows.Forms.Padding(0, 1, 1, 2)
        Me.offset.Name = "offset"
        Me.offset.Size = New System.Drawing.Size(43, 20)
        Me.offset.TabIndex = 54
        Me.offset.Visible = False
        '
        'Label53
        '
        Me.Label53.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label53.ForeColor = System.Drawing.Color.DimGray
        Me.Label53.Location = New System.Drawing.Point(373, 136)
        Me.Label53.Margin = New System.Windows.Forms.Padding(0, 1, 3, 3)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(25, 17)
        Me.Label53.TabIndex = 56
        Me.Label53.Text = "mS"
        Me.Label53.Visible = False
        '
        'rmx
        '
        Me.rmx.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rmx.BackColor = System.Drawing.Color.White
        Me.rmx.Location = New System.Drawing.Point(330, 45)
        Me.rmx.Margin = New System.Windows.Forms.Padding(3, 2, 0, 1)
        Me.rmx.Name = "rmx"
        Me.rmx.Size = New System.Drawing.Size(43, 20)
        Me.rmx.TabIndex = 48
        '
        'rmn
        '
        Me.rmn.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.rmn.BackColor = System.Drawing.Color.White
        Me.rmn.Location = New System.Drawing.Point(330, 72)
        Me.rmn.Margin = New System.Windows.Forms.Padding(3, 1, 0, 2)
        Me.rmn.Name = "rmn"
        Me.rmn.Size = New System.Drawing.Size(43, 20)
        Me.rmn.TabIndex = 49
        '
        'Label37
        '
        Me.Label37.AccessibleName = "TSU"
        Me.Label37.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label37.ForeColor = System.Drawing.Color.DimGray
        Me.Label37.Location = New System.Drawing.Point(233, 75)
        Me.Label37.Margin = New System.Windows.Forms.Padding(1, 2, 1, 1)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(96, 19)
        Me.Label37.TabIndex = 51
        Me.Label37.Tag = "ResMin"
        Me.Label37.Text = "Resistenza Min"
        '
        'Label36
        '
        Me.Label36.AccessibleName = "TSU"
        Me.Label36.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label36.ForeColor = System.Drawing.Color.DimGray
        Me.Label36.Location = New System.Drawing.Point(233, 49)
        Me.Label36.Margin = New System.Windows.Forms.Padding(1, 3, 1, 3)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(97, 17)
        Me.Label36.TabIndex = 50
        Me.Label36.Tag = "ResMax"
        Me.Label36.Text = "Resistenza Max"
        '
        'Label21
        '
        Me.Label21.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(200, 103)
        Me.Label21.Margin = New System.Windows.Forms.Padding(0, 1, 3, 3)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(27, 16)
        Me.Label21.TabIndex = 36
        Me.Label21.Text = "mS"
        '
        'TSU
        '
        Me.TSU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TSU.BackColor = System.Drawing.Color.White
        Me.TSU.Enabled = False
        Me.TSU.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TSU.ForeColor = System.Drawing.Color.Navy
        Me.TSU.FormatString = "#.###,"
        Me.TSU.FormattingEnabled = True
        Me.TSU.Location = New System.Drawing.Point(135, 99)
        Me.TSU.Margin = New System.Windows.Forms.Padding(2, 0, 1, 3)
        Me.TSU.MaxLength = 3
        Me.TSU.Name = "TSU"
        Me.TSU.Size = New System.Drawing.Size(64, 24)
        Me.TSU.TabIndex = 35
        '
        'label_TSU
        '
        Me.label_TSU.AccessibleName = "TSU"
        Me.label_TSU.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.label_TSU.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.label_TSU.ForeColor = System.Drawing.Color.DimGray
        Me.label_TSU.Location = New System.Drawing.Point(4, 101)
        Me.label_TSU.Margin = New System.Windows.Forms.Padding(3, 0, 1, 3)
        Me.label_TSU.Name = "label_TSU"
    End Sub

End Class

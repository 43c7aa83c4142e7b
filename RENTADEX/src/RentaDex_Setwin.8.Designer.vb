Partial Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RentaDex_Setwin))
        Me.LPCH6.Visible = False
        '
        'LPCH5
        '
        Me.LPCH5.AutoSize = True
        Me.LPCH5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPCH5.Location = New System.Drawing.Point(177, 13)
        Me.LPCH5.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LPCH5.Name = "LPCH5"
        Me.LPCH5.Size = New System.Drawing.Size(22, 13)
        Me.LPCH5.TabIndex = 43
        Me.LPCH5.Text = "C5"
        Me.LPCH5.Visible = False
        '
        'LPCH4
        '
        Me.LPCH4.AutoSize = True
        Me.LPCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPCH4.ForeColor = System.Drawing.Color.Gold
        Me.LPCH4.Location = New System.Drawing.Point(136, 13)
        Me.LPCH4.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LPCH4.Name = "LPCH4"
        Me.LPCH4.Size = New System.Drawing.Size(22, 13)
        Me.LPCH4.TabIndex = 42
        Me.LPCH4.Text = "C4"
        Me.LPCH4.Visible = False
        '
        'LPCH3
        '
        Me.LPCH3.AutoSize = True
        Me.LPCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPCH3.ForeColor = System.Drawing.Color.Lime
        Me.LPCH3.Location = New System.Drawing.Point(94, 13)
        Me.LPCH3.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Me.LPCH3.Name = "LPCH3"
        Me.LPCH3.Size = New System.Drawing.Size(22, 13)
        Me.LPCH3.TabIndex = 41
        Me.LPCH3.Text = "C3"
        Me.LPCH3.Visible = False
        '
        'LPCH2
        '
        Me.LPCH2.AutoSize = True
        Me.LPCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPCH2.ForeColor = System.Drawing.Color.Red
        Me.LPCH2.Location = New System.Drawing.Point(50, 13)
        Me.LPCH2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LPCH2.Name = "LPCH2"
        Me.LPCH2.Size = New System.Drawing.Size(22, 13)
        Me.LPCH2.TabIndex = 40
        Me.LPCH2.Text = "C2"
        Me.LPCH2.Visible = False
        '
        'LPCH1
        '
        Me.LPCH1.AutoSize = True
        Me.LPCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LPCH1.Location = New System.Drawing.Point(7, 13)
        Me.LPCH1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 0)
        Me.LPCH1.Name = "LPCH1"
        Me.LPCH1.Size = New System.Drawing.Size(22, 13)
        Me.LPCH1.TabIndex = 39
        Me.LPCH1.Text = "C1"
        Me.LPCH1.Visible = False
        '
        'BCHP8
        '
        Me.BCHP8.FormattingEnabled = True
        Me.BCHP8.Location = New System.Drawing.Point(300, 28)
        Me.BCHP8.MaxLength = 1
        Me.BCHP8.Name = "BCHP8"
        Me.BCHP8.Size = New System.Drawing.Size(37, 21)
        Me.BCHP8.TabIndex = 38
        Me.BCHP8.Visible = False
        '
        'BCHP7
        '
        Me.BCHP7.FormattingEnabled = True
        Me.BCHP7.Location = New System.Drawing.Point(258, 28)
        Me.BCHP7.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHP7.MaxLength = 1
        Me.BCHP7.Name = "BCHP7"
        Me.BCHP7.Size = New System.Drawing.Size(37, 21)
        Me.BCHP7.TabIndex = 37
        Me.BCHP7.Visible = False
        '
        'BCHP6
        '
        Me.BCHP6.FormattingEnabled = True
        Me.BCHP6.Location = New System.Drawing.Point(216, 28)
        Me.BCHP6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHP6.MaxLength = 1
        Me.BCHP6.Name = "BCHP6"
        Me.BCHP6.Size = New System.Drawing.Size(37, 21)
        Me.BCHP6.TabIndex = 36
        Me.BCHP6.Visible = False
        '
        'BCHP5
        '
        Me.BCHP5.FormattingEnabled = True
        Me.BCHP5.Location = New System.Drawing.Point(172, 28)
        Me.BCHP5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHP5.MaxLength = 1
        Me.BCHP5.Name = "BCHP5"
        Me.BCHP5.Size = New System.Drawing.Size(37, 21)
        Me.BCHP5.TabIndex = 35
        Me.BCHP5.Visible = False
        '
        'BCHP4
        '
        Me.BCHP4.FormattingEnabled = True
        Me.BCHP4.Location = New System.Drawing.Point(133, 28)
        Me.BCHP4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHP4.MaxLength = 1
        Me.BCHP4.Name = "BCHP4"
        Me.BCHP4.Size = New System.Drawing.Size(37, 21)
        Me.BCHP4.TabIndex = 34
        Me.BCHP4.Visible = False
        '
        'BCHP3
        '
        Me.BCHP3.FormattingEnabled = True
        Me.BCHP3.Location = New System.Drawing.Point(90, 28)
        Me.BCHP3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHP3.MaxLength = 1
        Me.BCHP3.Name = "BCHP3"
        Me.BCHP3.Size = New System.Drawing.Size(37, 21)
        Me.BCHP3.TabIndex = 33
        Me.BCHP3.Visible = False
        '
        'BCHP2
        '
        Me.BCHP2.FormattingEnabled = True
        Me.BCHP2.Location = New System.Drawing.Point(47, 28)
        Me.BCHP2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHP2.MaxLength = 1
        Me.BCHP2.Name = "BCHP2"
        Me.BCHP2.Size = New System.Drawing.Size(37, 21)
        Me.BCHP2.TabIndex = 32
        Me.BCHP2.Visible = False
        '
        'BCHP1
        '
        Me.BCHP1.FormattingEnabled = True
        Me.BCHP1.Location = New System.Drawing.Point(5, 28)
        Me.BCHP1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Me.BCHP1.MaxLength = 1
        Me.BCHP1.Name = "BCHP1"
        Me.BCHP1.Size = New System.Drawing.Size(37, 21)
        Me.BCHP1.TabIndex = 31
        Me.BCHP1.Visible = False
        '
        'FrameAppSetup
        '
        Me.FrameAppSetup.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.FrameAppSetup.Controls.Add(Me.TabControl1)
        Me.FrameAppSetup.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FrameAppSetup.Location = New System.Drawing.Point(8, 6)
        Me.FrameAppSetup.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        Me.FrameAppSetup.Name = "FrameAppSetup"
        Me.FrameAppSetup.Size = New System.Drawing.Size(448, 448)
        Me.FrameAppSetup.TabIndex = 82
        Me.FrameAppSetup.TabStop = False
        Me.FrameAppSetup.Tag = "SetupApp"
        Me.FrameAppSetup.Text = "Setup Applicazione"
        Me.FrameAppSetup.Visible = False
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(5, 14)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(439, 430)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TabControl2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(431, 404)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "Calibration"
        Me.TabPage2.Text = "Calibratura"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(3, 3)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(426, 398)
        Me.TabControl2.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.GroupBox39)
        Me.TabPage4.Controls.Add(Me.GroupBox20)
        Me.TabPage4.Controls.Add(Me.GroupBox38)
        Me.TabPage4.Controls.Add(Me.GroupBox24)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(418, 372)
        Me.TabPage4.TabIndex = 0
        Me.TabPage4.Tag = "Minimum"
        Me.TabPage4.Text = "Minimox"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'GroupBox39
        '
        Me.GroupBox39.Controls.Add(Me.Label61)
        Me.GroupBox39.Controls.Add(Me.TextBox19)
        Me.GroupBox39.Controls.Add(Me.TextBox18)
        Me.GroupBox39.Controls.Add(Me.Label60)
        Me.GroupBox39.Controls.Add(Me.Label63)
        Me.GroupBox39.Controls.Add(Me.Label62)
        Me.GroupBox39.Location = New System.Drawing.Point(215, 0)
        Me.GroupBox39.Name = "GroupBox39"
        Me.GroupBox39.Size = New System.Drawing.Size(197, 86)
        Me.GroupBox39.TabIndex = 23
        Me.GroupBox39.TabStop = False
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(1, 25)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(85, 13)
        Me.Label61.TabIndex = 9
        Me.Label61.Tag = "tmin"
        Me.Label61.Text = "Tinj min (Minimo)"
        '
        'TextBox19
        '
        Me.TextBox19.Location = New System.Drawing.Point(119, 22)
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Size = New System.Drawing.Size(42, 20)
        Me.TextBox19.TabIndex = 8
        '
        'TextBox18
        '
        Me.TextBox18.Location = New System.Drawing.Point(119, 45)
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Size = New System.Drawing.Size(42, 20)
        Me.TextBox18.TabIndex = 10
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(1, 48)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(88, 13)
        Me.Label60.TabIndex = 11
        Me.Label60.Tag = "tmax"
        Me.Label60.Text = "Tinj max (Minimo)"
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(160, 25)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(32, 13)
        Me.Label63.TabIndex = 16
        Me.Label63.Text = "msec"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(160, 48)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(32, 13)
        Me.Label62.TabIndex = 17
        Me.Label62.Text = "msec"
        '
        'GroupBox20
        '
        Me.GroupBox20.Controls.Add(Me.Label20)
        Me.GroupBox20.Controls.Add(Me.TextBox46)
        Me.GroupBox20.Controls.Add(Me.Label22)
        Me.GroupBox20.Controls.Add(Me.Label75)
        Me.GroupBox20.Controls.Add(Me.TextBox20)
        Me.GroupBox20.Controls.Add(Me.Label76)
        Me.GroupBox20.Controls.Add(Me.Label56)
        Me.GroupBox20.Controls.Add(Me.TextBox14)
        Me.GroupBox20.Controls.Add(Me.TextBox15)
        Me.GroupBox20.Controls.Add(Me.Label64)
        Me.GroupBox20.Controls.Add(Me.Label57)
        Me.GroupBox20.Controls.Add(Me.Label65)
        Me.GroupBox20.Controls.Add(Me.TextBox16)
        Me.GroupBox20.Controls.Add(Me.Label66)
        Me.GroupBox20.Controls.Add(Me.Label58)
        Me.GroupBox20.Controls.Add(Me.Label67)
        Me.GroupBox20.Controls.Add(Me.TextBox17)
        Me.GroupBox20.Controls.Add(Me.Label59)
        Me.GroupBox20.Location = New System.Drawing.Point(1, 0)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(211, 181)
        Me.GroupBox20.TabIndex = 19
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Tag = "minsetup"
        Me.GroupBox20.Text = "Minimo"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(6, 42)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(97, 13)
        Me.Label20.TabIndex = 58
        Me.Label20.Tag = "ncalib"
        Me.Label20.Text = "Numero Calibrature"
        '
        'TextBox46
        '
        Me.TextBox46.Location = New System.Drawing.Point(127, 39)
        Me.TextBox46.Name = "TextBox46"
        Me.TextBox46.Size = New System.Drawing.Size(42, 20)
        Me.TextBox46.TabIndex = 57
        Me.TextBox46.Tag = ""
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(174, 42)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(30, 13)
        Me.Label22.TabIndex = 59
        Me.Label22.Tag = "times"
        Me.Label22.Text = "volte"
        '
        'Label75
        '
        Me.Label75.AutoSize = True
        Me.Label75.Location = New System.Drawing.Point(6, 19)
        Me.Label75.Name = "Label75"
        Me.Label75.Size = New System.Drawing.Size(93, 13)
        Me.Label75.TabIndex = 19
        Me.Label75.Tag = "nscan"
        Me.Label75.Text = "Numero Scansioni"
        '
        'TextBox20
        '
        Me.TextBox20.Location = New System.Drawing.Point(127, 16)
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Size = New System.Drawing.Size(42, 20)
        Me.TextBox20.TabIndex = 18
        Me.TextBox20.Tag = ""
        '
        'Label76
        '
        Me.Label76.AutoSize = True
        Me.Label76.Location = New System.Drawing.Point(174, 19)
        Me.Label76.Name = "Label76"
        Me.Label76.Size = New System.Drawing.Size(30, 13)
        Me.Label76.TabIndex = 20
        Me.Label76.Tag = "times"
        Me.Label76.Text = "volte"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(6, 69)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(50, 13)
        Me.Label56.TabIndex = 1
        Me.Label56.Tag = "RPMmin"
        Me.Label56.Text = "RPM min"
        '
        'TextBox14
        '
        Me.TextBox14.Location = New System.Drawing.Point(127, 66)
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.Size = New System.Drawing.Size(42, 20)
        Me.TextBox14.TabIndex = 0
        '
        'TextBox15
        '
        Me.TextBox15.Location = New System.Drawing.Point(127, 89)
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Size = New System.Drawing.Size(42, 20)
        Me.TextBox15.TabIndex = 2
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(174, 138)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(22, 13)
        Me.Label64.TabIndex = 15
        Me.Label64.Text = "bar"
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(6, 92)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(95, 13)
        Me.Label57.TabIndex = 3
        Me.Label57.Tag = "RPMmax"
        Me.Label57.Text = "RPM max (Minimo)"
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(174, 115)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(22, 13)
        Me.Label65.TabIndex = 14
        Me.Label65.Text = "bar"
        '
        'TextBox16
        '
        Me.TextBox16.Location = New System.Drawing.Point(127, 112)
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.Size = New System.Drawing.Size(42, 20)
        Me.TextBox16.TabIndex = 4
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(174, 92)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(29, 13)
        Me.Label66.TabIndex = 13
        Me.Label66.Text = "Rpm"
        '
        'Label58
        '
        Me.Label58.AutoSize = True
        Me.Label58.Location = New System.Drawing.Point(6, 115)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(89, 13)
        Me.Label58.TabIndex = 5
        Me.Label58.Tag = "mapmin"
        Me.Label58.Text = "Map min (Minimo)"
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(174, 69)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(29, 13)
        Me.Label67.TabIndex = 12
        Me.Label67.Text = "Rpm"
        '
        'TextBox17
        '
        Me.TextBox17.Location = New System.Drawing.Point(127, 135)
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Size = New System.Drawing.Size(42, 20)
        Me.TextBox17.TabIndex = 6
        '
        'Label59
        '
        Me.Label59.AutoSize = True
        Me.Label59.Location = New System.Drawing.Point(6, 138)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(92, 13)
        Me.Label59.TabIndex = 7
        Me.Label59.Tag = "mapmax"
        Me.Label59.Text = "Map max (Minimo)"
        '
        'GroupBox38
        '
        Me.GroupBox38.Controls.Add(Me.Label99)
        Me.GroupBox38.Controls.Add(Me.TextBox12)
        Me.GroupBox38.Controls.Add(Me.Label100)
        Me.GroupBox38.Controls.Add(Me.Label84)
        Me.GroupBox38.Controls.Add(Me.Label78)
        Me.GroupBox38.Controls.Add(Me.Label80)
        Me.GroupBox38.Controls.Add(Me.Label89)
        Me.GroupBox38.Controls.Add(Me.TextBox21)
        Me.GroupBox38.Controls.Add(Me.TextBox27)
        Me.GroupBox38.Controls.Add(Me.Label77)
        Me.GroupBox38.Controls.Add(Me.Label90)
        Me.GroupBox38.Controls.Add(Me.TextBox22)
        Me.GroupBox38.Controls.Add(Me.Label91)
        Me.GroupBox38.Controls.Add(Me.Label79)
        Me.GroupBox38.Controls.Add(Me.TextBox28)
        Me.GroupBox38.Controls.Add(Me.Label82)
        Me.GroupBox38.Controls.Add(Me.Label92)
        Me.GroupBox38.Controls.Add(Me.TextBox23)
        Me.GroupBox38.Controls.Add(Me.Label93)
        Me.GroupBox38.Controls.Add(Me.Label81)
        Me.GroupBox38.Controls.Add(Me.TextBox29)
        Me.GroupBox38.Controls.Add(Me.TextBox24)
        Me.GroupBox38.Controls.Add(Me.Label94)
        Me.GroupBox38.Controls.Add(Me.Label83)
        Me.GroupBox38.Controls.Add(Me.Label87)
        Me.GroupBox38.Controls.Add(Me.Label86)
        Me.GroupBox38.Controls.Add(Me.TextBox26)
        Me.GroupBox38.Controls.Add(Me.TextBox25)
        Me.GroupBox38.Controls.Add(Me.Label88)
        Me.GroupBox38.Controls.Add(Me.Label85)
        Me.GroupBox38.Location = New System.Drawing.Point(215, 86)
        Me.GroupBox38.Name = "GroupBox38"
        Me.GroupBox38.Size = New System.Drawing.Size(198, 280)
        Me.GroupBox38.TabIndex = 22
        Me.GroupBox38.TabStop = False
        Me.GroupBox38.Tag = "Trimmer"
        Me.GroupBox38.Text = "Correttore"
        '
        'Label99
        '
        Me.Label99.AutoSize = True
        Me.Label99.Location = New System.Drawing.Point(2, 245)
        Me.Label99.Name = "Label99"
        Me.Label99.Size = New System.Drawing.Size(89, 13)
        Me.Label99.TabIndex = 58
        Me.Label99.Tag = "tunewaittime"
        Me.Label99.Text = "Attesa calibratura"
        '
        'TextBox12
        '
        Me.TextBox12.Location = New System.Drawing.Point(118, 242)
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.Size = New System.Drawing.Size(42, 20)
        Me.TextBox12.TabIndex = 57
        '
        'Label100
        '
        Me.Label100.AutoSize = True
        Me.Label100.Location = New System.Drawing.Point(161, 245)
        Me.Label100.Name = "Label100"
        Me.Label100.Size = New System.Drawing.Size(24, 13)
        Me.Label100.TabIndex = 59
        Me.Label100.Text = "sec"
        '
        'Label84
        '
        Me.Label84.AutoSize = True
        Me.Label84.Location = New System.Drawing.Point(2, 46)
        Me.Label84.Name = "Label84"
        Me.Label84.Size = New System.Drawing.Size(74, 13)
        Me.Label84.TabIndex = 40
        Me.Label84.Tag = "driftbig"
        Me.Label84.Text = "Deriva grande"
        '
        'Label78
        '
        Me.Label78.AutoSize = True
        Me.Label78.Location = New System.Drawing.Point(2, 189)
        Me.Label78.Name = "Label78"
        Me.Label78.Size = New System.Drawing.Size(101, 13)
        Me.Label78.TabIndex = 22
        Me.Label78.Tag = "intmax"
        Me.Label78.Text = "Massimo integratore"
        '
        'Label80
        '
        Me.Label80.AutoSize = True
        Me.Label80.Location = New System.Drawing.Point(2, 212)
        Me.Label80.Name = "Label80"
        Me.Label80.Size = New System.Drawing.Size(93, 13)
        Me.Label80.TabIndex = 25
        Me.Label80.Tag = "intmin"
        Me.Label80.Text = "Minimo integratore"
        '
        'Label89
        '
        Me.Label89.AutoSize = True
        Me.Label89.Location = New System.Drawing.Point(161, 164)
        Me.Label89.Name = "Label89"
        Me.Label89.Size = New System.Drawing.Size(32, 13)
        Me.Label89.TabIndex = 56
        Me.Label89.Text = "msec"
        '
        'TextBox21
        '
        Me.TextBox21.Location = New System.Drawing.Point(118, 186)
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Size = New System.Drawing.Size(42, 20)
        Me.TextBox21.TabIndex = 21
        '
        'TextBox27
        '
        Me.TextBox27.Location = New System.Drawing.Point(118, 161)
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Size = New System.Drawing.Size(42, 20)
        Me.TextBox27.TabIndex = 54
        '
        'Label77
        '
        Me.Label77.AutoSize = True
        Me.Label77.Location = New System.Drawing.Point(161, 189)
        Me.Label77.Name = "Label77"
        Me.Label77.Size = New System.Drawing.Size(32, 13)
        Me.Label77.TabIndex = 23
        Me.Label77.Text = "msec"
        '
        'Label90
        '
        Me.Label90.AutoSize = True
        Me.Label90.Location = New System.Drawing.Point(2, 164)
        Me.Label90.Name = "Label90"
        Me.Label90.Size = New System.Drawing.Size(92, 13)
        Me.Label90.TabIndex = 55
        Me.Label90.Tag = "correctionlit"
        Me.Label90.Text = "Intervento piccolo"
        '
        'TextBox22
        '
        Me.TextBox22.Location = New System.Drawing.Point(118, 209)
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Size = New System.Drawing.Size(42, 20)
        Me.TextBox22.TabIndex = 24
        '
        'Label91
        '
        Me.Label91.AutoSize = True
        Me.Label91.Location = New System.Drawing.Point(161, 141)
        Me.Label91.Name = "Label91"
        Me.Label91.Size = New System.Drawing.Size(32, 13)
        Me.Label91.TabIndex = 53
        Me.Label91.Text = "msec"
        '
        'Label79
        '
        Me.Label79.AutoSize = True
        Me.Label79.Location = New System.Drawing.Point(161, 212)
        Me.Label79.Name = "Label79"
        Me.Label79.Size = New System.Drawing.Size(32, 13)
        Me.Label79.TabIndex = 26
        Me.Label79.Text = "msec"
        '
        'TextBox28
        '
        Me.TextBox28.Location = New System.Drawing.Point(118, 138)
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.Size = New System.Drawing.Size(42, 20)
        Me.TextBox28.TabIndex = 51
        '
        'Label82
        '
        Me.Label82.AutoSize = True
        Me.Label82.Location = New System.Drawing.Point(2, 22)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(56, 13)
        Me.Label82.TabIndex = 28
        Me.Label82.Tag = "tolerance"
        Me.Label82.Text = "Tolleranza"
        '
        'Label92
        '
        Me.Label92.AutoSize = True
        Me.Label92.Location = New System.Drawing.Point(2, 141)
        Me.Label92.Name = "Label92"
        Me.Label92.Size = New System.Drawing.Size(86, 13)
        Me.Label92.TabIndex = 52
        Me.Label92.Tag = "correctionmed"
        Me.Label92.Text = "Intervento medio"
        '
        'TextBox23
        '
        Me.TextBox23.Location = New System.Drawing.Point(118, 19)
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.Size = New System.Drawing.Size(42, 20)
        Me.TextBox23.TabIndex = 27
        '
        'Label93
        '
        Me.Label93.AutoSize = True
        Me.Label93.Location = New System.Drawing.Point(161, 118)
        Me.Label93.Name = "Label93"
        Me.Label93.Size = New System.Drawing.Size(32, 13)
        Me.Label93.TabIndex = 50
        Me.Label93.Text = "msec"
        '
        'Label81
        '
        Me.Label81.AutoSize = True
        Me.Label81.Location = New System.Drawing.Point(162, 22)
        Me.Label81.Name = "Label81"
        Me.Label81.Size = New System.Drawing.Size(32, 13)
        Me.Label81.TabIndex = 29
        Me.Label81.Text = "msec"
        '
        'TextBox29
        '
        Me.TextBox29.Location = New System.Drawing.Point(118, 115)
        Me.TextBox29.Name = "TextBox29"
        Me.TextBox29.Size = New System.Drawing.Size(42, 20)
        Me.TextBox29.TabIndex = 48
        '
        'TextBox24
        '
        Me.TextBox24.Location = New System.Drawing.Point(118, 43)
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Size = New System.Drawing.Size(42, 20)
        Me.TextBox24.TabIndex = 39
        '
        'Label94
        '
        Me.Label94.AutoSize = True
        Me.Label94.Location = New System.Drawing.Point(2, 118)
        Me.Label94.Name = "Label94"
        Me.Label94.Size = New System.Drawing.Size(91, 13)
        Me.Label94.TabIndex = 49
        Me.Label94.Tag = "correctionbig"
        Me.Label94.Text = "Intervento grande"
        '
        'Label83
        '
        Me.Label83.AutoSize = True
        Me.Label83.Location = New System.Drawing.Point(161, 46)
        Me.Label83.Name = "Label83"
        Me.Label83.Size = New System.Drawing.Size(32, 13)
        Me.Label83.TabIndex = 41
        Me.Label83.Text = "msec"
        '
        'Label87
        '
        Me.Label87.AutoSize = True
        Me.Label87.Location = New System.Drawing.Point(161, 92)
        Me.Label87.Name = "Label87"
        Me.Label87.Size = New System.Drawing.Size(32, 13)
        Me.Label87.TabIndex = 47
        Me.Label87.Text = "msec"
        '
        'Label86
        '
        Me.Label86.AutoSize = True
        Me.Label86.Location = New System.Drawing.Point(2, 69)
        Me.Label86.Name = "Label86"
        Me.Label86.Size = New System.Drawing.Size(69, 13)
        Me.Label86.TabIndex = 43
        Me.Label86.Tag = "driftmed"
        Me.Label86.Text = "Deriva media"
        '
        'TextBox26
        '
        Me.TextBox26.Location = New System.Drawing.Point(118, 89)
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.Size = New System.Drawing.Size(42, 20)
        Me.TextBox26.TabIndex = 45
        '
        'TextBox25
        '
        Me.TextBox25.Location = New System.Drawing.Point(118, 66)
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Size = New System.Drawing.Size(42, 20)
        Me.TextBox25.TabIndex = 42
        '
        'Label88
        '
        Me.Label88.AutoSize = True
        Me.Label88.Location = New System.Drawing.Point(2, 92)
        Me.Label88.Name = "Label88"
        Me.Label88.Size = New System.Drawing.Size(75, 13)
        Me.Label88.TabIndex = 46
        Me.Label88.Tag = "driftlit"
        Me.Label88.Text = "Deriva piccola"
        '
        'Label85
        '
        Me.Label85.AutoSize = True
        Me.Label85.Location = New System.Drawing.Point(161, 69)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(32, 13)
        Me.Label85.TabIndex = 44
        Me.Label85.Text = "msec"
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.Label23)
        Me.GroupBox24.Controls.Add(Me.TextBox47)
        Me.GroupBox24.Controls.Add(Me.Label128)
        Me.GroupBox24.Controls.Add(Me.Label111)
        Me.GroupBox24.Controls.Add(Me.TextBox39)
        Me.GroupBox24.Controls.Add(Me.Label112)
        Me.GroupBox24.Controls.Add(Me.Label113)
        Me.GroupBox24.Controls.Add(Me.TextBox40)
        Me.GroupBox24.Controls.Add(Me.TextBox41)
        Me.GroupBox24.Controls.Add(Me.Label116)
        Me.GroupBox24.Controls.Add(Me.Label117)
        Me.GroupBox24.Controls.Add(Me.Label118)
        Me.GroupBox24.Controls.Add(Me.TextBox42)
        Me.GroupBox24.Controls.Add(Me.Label119)
        Me.GroupBox24.Controls.Add(Me.Label120)
        Me.GroupBox24.Controls.Add(Me.Label121)
        Me.GroupBox24.Controls.Add(Me.TextBox43)
        Me.GroupBox24.Controls.Add(Me.Label123)
        Me.GroupBox24.Location = New System.Drawing.Point(2, 183)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(210, 183)
        Me.GroupBox24.TabIndex = 21
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Tag = "regsetup"
        Me.GroupBox24.Text = "Regimato"
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(6, 42)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(80, 13)
        Me.Label23.TabIndex = 61
        Me.Label23.Tag = "stabfact"
        Me.Label23.Text = "Fattore Stabilità"
        '
        'TextBox47
        '
        Me.TextBox47.Location = New System.Drawing.Point(125, 39)
        Me.TextBox47.Name = "TextBox47"
        Me.TextBox47.Size = New System.Drawing.Size(42, 20)
        Me.TextBox47.TabIndex = 60
        Me.TextBox47.Tag = ""
        '
        'Label128
        '
        Me.Label128.AutoSize = True
        Me.Label128.Location = New System.Drawing.Point(172, 42)
        Me.Label128.Name = "Label128"
        Me.Label128.Size = New System.Drawing.Size(30, 13)
        Me.Label128.TabIndex = 62
        Me.Label128.Tag = "times"
        Me.Label128.Text = "volte"
        '
        'Label111
        '
        Me.Label111.AutoSize = True
        Me.Label111.Location = New System.Drawing.Point(6, 19)
        Me.Label111.Name = "Label111"
        Me.Label111.Size = New System.Drawing.Size(93, 13)
        Me.Label111.TabIndex = 19
        Me.Label111.Tag = "nscan"
        Me.Label111.Text = "Numero Scansioni"
        '
        'TextBox39
        '
        Me.TextBox39.Location = New System.Drawing.Point(125, 16)
        Me.TextBox39.Name = "TextBox39"
        Me.TextBox39.Size = New System.Drawing.Size(42, 20)
        Me.TextBox39.TabIndex = 18
        Me.TextBox39.Tag = ""
        '
        'Label112
        '
        Me.Label112.AutoSize = True
        Me.Label112.Location = New System.Drawing.Point(172, 19)
        Me.Label112.Name = "Label112"
        Me.Label112.Size = New System.Drawing.Size(30, 13)
        Me.Label112.TabIndex = 20
        Me.Label112.Tag = "times"
        Me.Label112.Text = "volte"
        '
        'Label113
        '
        Me.Label113.AutoSize = True
        Me.Label113.Location = New System.Drawing.Point(6, 69)
        Me.Label113.Name = "Label113"
        Me.Label113.Size = New System.Drawing.Size(50, 13)
        Me.Label113.TabIndex = 1
        Me.Label113.Tag = "RPMmin"
        Me.Label113.Text = "RPM min"
        '
        'TextBox40
        '
        Me.TextBox40.Location = New System.Drawing.Point(125, 66)
        Me.TextBox40.Name = "TextBox40"
        Me.TextBox40.Size = New System.Drawing.Size(42, 20)
        Me.TextBox40.TabIndex = 0
        '
        'TextBox41
        '
        Me.TextBox41.Location = New System.Drawing.Point(125, 89)
        Me.TextBox41.Name = "TextBox41"
        Me.TextBox41.Size = New System.Drawing.Size(42, 20)
        Me.TextBox41.TabIndex = 2
        '
        'Label116
        '
        Me.Label116.AutoSize = True
        Me.Label116.Location = New System.Drawing.Point(172, 138)
        Me.Label116.Name = "Label116"
        Me.Label116.Size = New System.Drawing.Size(22, 13)
        Me.Label116.TabIndex = 15
        Me.Label116.Text = "bar"
        '
        'Label117
        '
        Me.Label117.AutoSize = True
        Me.Label117.Location = New System.Drawing.Point(6, 92)
        Me.Label117.Name = "Label117"
        Me.Label117.Size = New System.Drawing.Size(95, 13)
        Me.Label117.TabIndex = 3
        Me.Label117.Tag = "RPMmax"
        Me.Label117.Text = "RPM max (Minimo)"
        '
        'Label118
        '
        Me.Label118.AutoSize = True
        Me.Label118.Location = New System.Drawing.Point(172, 115)
        Me.Label118.Name = "Label118"
        Me.Label118.Size = New System.Drawing.Size(22, 13)
        Me.Label118.TabIndex = 14
        Me.Label118.Text = "bar"
        '
        'TextBox42
        '
        Me.TextBox42.Location = New System.Drawing.Point(125, 112)
        Me.TextBox42.Name = "TextBox42"
        Me.TextBox42.Size = New System.Drawing.Size(42, 20)
        Me.TextBox42.TabIndex = 4
        '
        'Label119
        '
        Me.Label119.AutoSize = True
        Me.Label119.Location = New System.Drawing.Point(172, 92)
        Me.Label119.Name = "Label119"
        Me.Label119.Size = New System.Drawing.Size(29, 13)
        Me.Label119.TabIndex = 13
        Me.Label119.Text = "Rpm"
        '
        'Label120
        '
        Me.Label120.AutoSize = True
        Me.Label120.Location = New System.Drawing.Point(6, 115)
        Me.Label120.Name = "Label120"
        Me.Label120.Size = New System.Drawing.Size(89, 13)
        Me.Label120.TabIndex = 5
        Me.Label120.Tag = "mapmin"
        Me.Label120.Text = "Map min (Minimo)"
        '
        'Label121
        '
        Me.Label121.AutoSize = True
        Me.Label121.Location = New System.Drawing.Point(172, 69)
        Me.Label121.Name = "Label121"
        Me.Label121.Size = New System.Drawing.Size(29, 13)
        Me.Label121.TabIndex = 12
        Me.Label121.Text = "Rpm"
        '
        'TextBox43
        '
        Me.TextBox43.Location = New System.Drawing.Point(125, 135)
        Me.TextBox43.Name = "TextBox43"
        Me.TextBox43.Size = New System.Drawing.Size(42, 20)
        Me.TextBox43.TabIndex = 6
        '
        'Label123
        '
        Me.Label123.AutoSize = True
        Me.Label123.Location = New System.Drawing.Point(6, 138)
        Me.Label123.Name = "Label123"
        Me.Label123.Size = New System.Drawing.Size(92, 13)
        Me.Label123.TabIndex = 7
        Me.Label123.Tag = "mapmax"
        Me.Label123.Text = "Map max (Minimo)"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.Label69)
        Me.TabPage3.Controls.Add(Me.Label68)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(431, 404)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Tag = "System"
        Me.TabPage3.Text = "Sistema"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.Location = New System.Drawing.Point(61, 8)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(366, 388)
        Me.Label69.TabIndex = 1
        Me.Label69.Text = "Label69"
        '
        'Label68
        '
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.Location = New System.Drawing.Point(3, 10)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(62, 388)
        Me.Label68.TabIndex = 0
        Me.Label68.Text = "Label68"
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.GroupBox19)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(431, 404)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "Application"
        Me.TabPage1.Text = "Applicazione"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'GroupBox19
        '
        Me.GroupBox19.Controls.Add(Me.GroupBox40)
        Me.GroupBox19.Controls.Add(Me.GroupBox22)
        Me.GroupBox19.Controls.Add(Me.GroupBox25)
        Me.GroupBox19.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(417, 394)
        Me.GroupBox19.TabIndex = 0
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Tag = "Options"
        '
        'GroupBox40
        '
        Me.GroupBox40.Controls.Add(Me.Button15)
        Me.GroupBox40.Location = New System.Drawing.Point(5, 307)
        Me.GroupBox40.Name = "GroupBox40"
        Me.GroupBox40.Size = New System.Drawing.Size(406, 84)
        Me.GroupBox40.TabIndex = 4
        Me.GroupBox40.TabStop = False
        Me.GroupBox40.Text = "Tools"
        '
        'Button15
        '
        Me.Button15.AccessibleName = "OpenFileButton"
        Me.Button15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button15.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Button15.Enabled = False
        Me.Button15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button15.Location = New System.Drawing.Point(12, 29)
        Me.Button15.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(117, 35)
        Me.Button15.TabIndex = 52
        Me.Button15.Tag = "Dict"
        Me.Button15.Text = "Dictionary"
        Me.ToolTip1.SetToolTip(Me.Button15, "Carica settaggi in ECU")
        Me.Button15.UseVisualStyleBackColor = False
        '
        'GroupBox22
        '
        Me.GroupBox22.Controls.Add(Me.GroupBox23)
        Me.GroupBox22.Controls.Add(Me.l3)
        Me.GroupBox22.Controls.Add(Me.l2)
        Me.GroupBox22.Controls.Add(Me.l1)
        Me.GroupBox22.Controls.Add(Me.Label131)
        Me.GroupBox22.Controls.Add(Me.Label130)
        Me.GroupBox22.Controls.Add(Me.Label129)
        Me.GroupBox22.Location = New System.Drawing.Point(5, 11)
        Me.GroupBox22.Name = "GroupBox22"
        Me.GroupBox22.Size = New System.Drawing.Size(405, 129)
        Me.GroupBox22.TabIndex = 3
        Me.GroupBox22.TabStop = False
        Me.GroupBox22.Tag = "opmod"
        Me.GroupBox22.Text = "Modalità operativa"
        '
        'GroupBox23
        '
        Me.GroupBox23.Controls.Add(Me.PictureBox2)
        Me.GroupBox23.Controls.Add(Me.Label132)
        Me.GroupBox23.Controls.Add(Me.Button12)
        Me.GroupBox23.Controls.Add(Me.MaskedTextBox1)
        Me.GroupBox23.Location = New System.Drawing.Point(126, 12)
        Me.GroupBox23.Name = "GroupBox23"
        Me.GroupBox23.Size = New System.Drawing.Size(273, 107)
        Me.GroupBox23.TabIndex = 63
        Me.GroupBox23.TabStop = False
        Me.GroupBox23.Tag = "OpModerator"
        Me.GroupBox23.Text = "Moderatore Modalità operativa"
        '
        'PictureBox2
        '
        Me.PictureBox2.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(222, 11)
        Me.PictureBox2.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(47, 45)
        Me.PictureBox2.TabIndex = 64
        Me.PictureBox2.TabStop = False
        '
        'Label132
        '
        Me.Label132.AutoSize = True
        Me.Label132.Location = New System.Drawing.Point(13, 49)
        Me.Label132.Name = "Label132"
        Me.Label132.Size = New System.Drawing.Size(32, 13)
        Me.Label132.TabIndex = 2
        Me.Label132.Text = "Code"
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(194, 62)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(70, 26)
        Me.Button12.TabIndex = 1
        Me.Button12.Text = "Submit"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'MaskedTextBox1
        '
        Me.MaskedTextBox1.Location = New System.Drawing.Point(13, 65)
        Me.MaskedTextBox1.Name = "MaskedTextBox1"
        Me.MaskedTextBox1.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.MaskedTextBox1.Size = New System.Drawing.Size(168, 20)
        Me.MaskedTextBox1.TabIndex = 0
        '
        'l3
        '
        Me.l3.BackColor = System.Drawing.Color.Transparent
        Me.l3.Image = CType(resources.GetObject("l3.Image"), System.Drawing.Image)
        Me.l3.Location = New System.Drawing.Point(16, 81)
        Me.l3.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.l3.Name = "l3"
        Me.l3.Size = New System.Drawing.Size(14, 13)
        Me.l3.TabIndex = 62
        Me.l3.TabStop = False
        '
        'l2
        '
        Me.l2.BackColor = System.Drawing.Color.Transparent
        Me.l2.Image = CType(resources.GetObject("l2.Image"), System.Drawing.Image)
        Me.l2.Location = New System.Drawing.Point(16, 60)
        Me.l2.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.l2.Name = "l2"
        Me.l2.Size = New System.Drawing.Size(14, 13)
        Me.l2.TabIndex = 61
        Me.l2.TabStop = False
        '
        'l1
        '
        Me.l1.BackColor = System.Drawing.Color.Transparent
        Me.l1.Image = CType(resources.GetObject("l1.Image"), System.Drawing.Image)
        Me.l1.Location = New System.Drawing.Point(16, 39)
        Me.l1.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        Me.l1.Name = "l1"
        Me.l1.Size = New System.Drawing.Size(14, 13)
        Me.l1.TabIndex = 60
        Me.l1.TabStop = False
        '
        'Label131
        '
        Me.Label131.AutoSize = True
        Me.Label131.Location = New System.Drawing.Point(42, 80)
        Me.Label131.Name = "Label131"
        Me.Label131.Size = New System.Drawing.Size(23, 13)
        Me.Label131.TabIndex = 3
        Me.Label131.Text = "Full"
        Me.Label131.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label130
        '
        Me.Label130.AutoSize = True
        Me.Label130.Location = New System.Drawing.Point(42, 60)
        Me.Label130.Name = "Label130"
        Me.Label130.Size = New System.Drawing.Size(64, 13)
        Me.Label130.TabIndex = 2
        Me.Label130.Text = "Professional"
        '
        'Label129
        '
        Me.Label129.AutoSize = True
        Me.Label129.Location = New System.Drawing.Point(42, 39)
        Me.Label129.Name = "Label129"
        Me.Label129.Size = New System.Drawing.Size(30, 13)
        Me.Label129.TabIndex = 1
        Me.Label129.Text = "Easy"
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.MatrixIntModerator)
        Me.GroupBox25.Controls.Add(Me.cbckfw)
        Me.GroupBox25.Controls.Add(Me.cbtcsu)
        Me.GroupBox25.Controls.Add(Me.CheckBox8)
        Me.GroupBox25.Controls.Add(Me.CheckBox9)
        Me.GroupBox25.Location = New System.Drawing.Point(5, 140)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(406, 167)
        Me.GroupBox25.TabIndex = 2
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Tag = "startup"
    End Sub

End Class

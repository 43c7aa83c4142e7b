Partial Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RentaDex_Setwin))
        led1.TabStop = False
        eplab6.Anchor = System.Windows.Forms.AnchorStyles.None
        eplab6.AutoSize = True
        eplab6.BackColor = System.Drawing.Color.White
        eplab6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        eplab6.ForeColor = System.Drawing.Color.DimGray
        eplab6.Location = New System.Drawing.Point(194, 102)
        eplab6.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        eplab6.Name = "eplab6"
        eplab6.Size = New System.Drawing.Size(27, 13)
        eplab6.TabIndex = 64
        eplab6.Text = "4/4"
        eplab6.Visible = False
        eplab5.Anchor = System.Windows.Forms.AnchorStyles.None
        eplab5.AutoSize = True
        eplab5.BackColor = System.Drawing.Color.White
        eplab5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        eplab5.ForeColor = System.Drawing.Color.DimGray
        eplab5.Location = New System.Drawing.Point(194, 85)
        eplab5.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        eplab5.Name = "eplab5"
        eplab5.Size = New System.Drawing.Size(27, 13)
        eplab5.TabIndex = 63
        eplab5.Text = "4/4"
        eplab5.Visible = False
        eplab3.Anchor = System.Windows.Forms.AnchorStyles.None
        eplab3.AutoSize = True
        eplab3.BackColor = System.Drawing.Color.White
        eplab3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        eplab3.ForeColor = System.Drawing.Color.DimGray
        eplab3.Location = New System.Drawing.Point(194, 52)
        eplab3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        eplab3.Name = "eplab3"
        eplab3.Size = New System.Drawing.Size(27, 13)
        eplab3.TabIndex = 62
        eplab3.Text = "4/4"
        eplab3.Visible = False
        eplab4.Anchor = System.Windows.Forms.AnchorStyles.None
        eplab4.AutoSize = True
        eplab4.BackColor = System.Drawing.Color.White
        eplab4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        eplab4.ForeColor = System.Drawing.Color.DimGray
        eplab4.Location = New System.Drawing.Point(194, 68)
        eplab4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        eplab4.Name = "eplab4"
        eplab4.Size = New System.Drawing.Size(27, 13)
        eplab4.TabIndex = 61
        eplab4.Text = "4/4"
        eplab4.Visible = False
        eplab2.Anchor = System.Windows.Forms.AnchorStyles.None
        eplab2.AutoSize = True
        eplab2.BackColor = System.Drawing.Color.White
        eplab2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        eplab2.ForeColor = System.Drawing.Color.DimGray
        eplab2.Location = New System.Drawing.Point(194, 35)
        eplab2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        eplab2.Name = "eplab2"
        eplab2.Size = New System.Drawing.Size(27, 13)
        eplab2.TabIndex = 60
        eplab2.Text = "4/4"
        eplab2.Visible = False
        eplab1.Anchor = System.Windows.Forms.AnchorStyles.None
        eplab1.AutoSize = True
        eplab1.BackColor = System.Drawing.Color.White
        eplab1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        eplab1.ForeColor = System.Drawing.Color.Red
        eplab1.Location = New System.Drawing.Point(194, 17)
        eplab1.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        eplab1.Name = "eplab1"
        eplab1.Size = New System.Drawing.Size(27, 13)
        eplab1.TabIndex = 59
        eplab1.Text = "4/4"
        eplab1.Visible = False
        labelmapgas.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        labelmapgas.AutoSize = True
        labelmapgas.BackColor = System.Drawing.Color.White
        labelmapgas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        labelmapgas.ForeColor = System.Drawing.Color.DimGray
        labelmapgas.Location = New System.Drawing.Point(350, 133)
        labelmapgas.Margin = New System.Windows.Forms.Padding(1, 1, 3, 3)
        labelmapgas.MaximumSize = New System.Drawing.Size(100, 0)
        labelmapgas.Name = "labelmapgas"
        labelmapgas.Size = New System.Drawing.Size(24, 13)
        labelmapgas.TabIndex = 56
        labelmapgas.Text = "NC"
        labelmapgas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        labelpmin.Anchor = System.Windows.Forms.AnchorStyles.None
        labelpmin.AutoSize = True
        labelpmin.BackColor = System.Drawing.Color.White
        labelpmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        labelpmin.ForeColor = System.Drawing.Color.DimGray
        labelpmin.Location = New System.Drawing.Point(350, 79)
        labelpmin.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        labelpmin.Name = "labelpmin"
        labelpmin.Size = New System.Drawing.Size(24, 13)
        labelpmin.TabIndex = 55
        labelpmin.Text = "NC"
        Labeltmin.Anchor = System.Windows.Forms.AnchorStyles.None
        Labeltmin.AutoSize = True
        Labeltmin.BackColor = System.Drawing.Color.White
        Labeltmin.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Labeltmin.ForeColor = System.Drawing.Color.DimGray
        Labeltmin.Location = New System.Drawing.Point(281, 79)
        Labeltmin.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Labeltmin.Name = "Labeltmin"
        Labeltmin.Size = New System.Drawing.Size(24, 13)
        Labeltmin.TabIndex = 54
        Labeltmin.Text = "NC"
        Labeltmin4gas.Anchor = System.Windows.Forms.AnchorStyles.None
        Labeltmin4gas.AutoSize = True
        Labeltmin4gas.BackColor = System.Drawing.Color.White
        Labeltmin4gas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Labeltmin4gas.ForeColor = System.Drawing.Color.DimGray
        Labeltmin4gas.Location = New System.Drawing.Point(281, 133)
        Labeltmin4gas.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Labeltmin4gas.Name = "Labeltmin4gas"
        Labeltmin4gas.Size = New System.Drawing.Size(24, 13)
        Labeltmin4gas.TabIndex = 53
        Labeltmin4gas.Text = "NC"
        Labelslv.Anchor = System.Windows.Forms.AnchorStyles.None
        Labelslv.AutoSize = True
        Labelslv.BackColor = System.Drawing.Color.White
        Labelslv.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Labelslv.ForeColor = System.Drawing.Color.DimGray
        Labelslv.Location = New System.Drawing.Point(296, 92)
        Labelslv.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        Labelslv.Name = "Labelslv"
        Labelslv.Size = New System.Drawing.Size(112, 13)
        Labelslv.TabIndex = 52
        Labelslv.Text = "100 ohm , speed 3"
        Labelsl1.Anchor = System.Windows.Forms.AnchorStyles.None
        Labelsl1.AutoSize = True
        Labelsl1.BackColor = System.Drawing.Color.White
        Labelsl1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Labelsl1.ForeColor = System.Drawing.Color.DimGray
        Labelsl1.Location = New System.Drawing.Point(165, 139)
        Labelsl1.Margin = New System.Windows.Forms.Padding(3, 1, 1, 3)
        Labelsl1.Name = "Labelsl1"
        Labelsl1.Size = New System.Drawing.Size(27, 13)
        Labelsl1.TabIndex = 51
        Labelsl1.Text = "1/4"
        Labelsl2.Anchor = System.Windows.Forms.AnchorStyles.None
        Labelsl2.AutoSize = True
        Labelsl2.BackColor = System.Drawing.Color.White
        Labelsl2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Labelsl2.ForeColor = System.Drawing.Color.DimGray
        Labelsl2.Location = New System.Drawing.Point(165, 107)
        Labelsl2.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Labelsl2.Name = "Labelsl2"
        Labelsl2.Size = New System.Drawing.Size(27, 13)
        Labelsl2.TabIndex = 50
        Labelsl2.Text = "2/4"
        Labelsl3.Anchor = System.Windows.Forms.AnchorStyles.None
        Labelsl3.AutoSize = True
        Labelsl3.BackColor = System.Drawing.Color.White
        Labelsl3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Labelsl3.ForeColor = System.Drawing.Color.DimGray
        Labelsl3.Location = New System.Drawing.Point(165, 74)
        Labelsl3.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Labelsl3.Name = "Labelsl3"
        Labelsl3.Size = New System.Drawing.Size(27, 13)
        Labelsl3.TabIndex = 49
        Labelsl3.Text = "3/4"
        Labelsl4.Anchor = System.Windows.Forms.AnchorStyles.None
        Labelsl4.AutoSize = True
        Labelsl4.BackColor = System.Drawing.Color.White
        Labelsl4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Labelsl4.ForeColor = System.Drawing.Color.DimGray
        Labelsl4.Location = New System.Drawing.Point(165, 43)
        Labelsl4.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        Labelsl4.Name = "Labelsl4"
        Labelsl4.Size = New System.Drawing.Size(27, 13)
        Labelsl4.TabIndex = 48
        Labelsl4.Text = "4/4"
        Labelpic1.AutoSize = True
        Labelpic1.BackColor = System.Drawing.Color.WhiteSmoke
        Labelpic1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Labelpic1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Labelpic1.ForeColor = System.Drawing.Color.DimGray
        Labelpic1.Location = New System.Drawing.Point(106, 157)
        Labelpic1.Name = "Labelpic1"
        Labelpic1.Size = New System.Drawing.Size(61, 13)
        Labelpic1.TabIndex = 47
        Labelpic1.Text = "Speed-up"
        Labelpic2.Anchor = System.Windows.Forms.AnchorStyles.None
        Labelpic2.AutoSize = True
        Labelpic2.BackColor = System.Drawing.Color.WhiteSmoke
        Labelpic2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Labelpic2.ForeColor = System.Drawing.Color.DimGray
        Labelpic2.Location = New System.Drawing.Point(228, 19)
        Labelpic2.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        Labelpic2.Name = "Labelpic2"
        Labelpic2.Size = New System.Drawing.Size(37, 13)
        Labelpic2.TabIndex = 46
        Labelpic2.Text = "PWM"
        PictureBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        PictureBox1.Image = My.Resources.Resources.livello
        PictureBox1.Location = New System.Drawing.Point(16, 14)
        PictureBox1.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        PictureBox1.Name = "PictureBox1"
        PictureBox1.Size = New System.Drawing.Size(416, 180)
        PictureBox1.TabIndex = 37
        PictureBox1.TabStop = False
        PictureBox1.WaitOnLoad = True
        GroupBox5.Controls.Add(Me.GroupBox14)
        GroupBox5.Controls.Add(Me.GroupBox34)
        GroupBox5.Controls.Add(Me.GroupBox13)
        GroupBox5.Controls.Add(Me.GroupBox32)
        GroupBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox5.Location = New System.Drawing.Point(15, 7)
        GroupBox5.Margin = New System.Windows.Forms.Padding(3, 0, 3, 2)
        GroupBox5.Name = "GroupBox5"
        GroupBox5.Size = New System.Drawing.Size(420, 446)
        GroupBox5.TabIndex = 83
        GroupBox5.TabStop = False
        GroupBox5.Tag = ""
        GroupBox5.Visible = False
        GroupBox14.Controls.Add(Me.CheckBox13)
        GroupBox14.Controls.Add(Me.Label101)
        GroupBox14.Controls.Add(Me.Button14)
        GroupBox14.Controls.Add(Me.Button9)
        GroupBox14.Controls.Add(Me.GroupBox4)
        GroupBox14.Location = New System.Drawing.Point(7, 56)
        GroupBox14.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        GroupBox14.Name = "GroupBox14"
        GroupBox14.Size = New System.Drawing.Size(169, 384)
        GroupBox14.TabIndex = 59
        GroupBox14.TabStop = False
        GroupBox14.Tag = "Commands"
        GroupBox14.Text = "Comandi"
        GroupBox14.Visible = False
        CheckBox13.Appearance = System.Windows.Forms.Appearance.Button
        CheckBox13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        CheckBox13.ForeColor = System.Drawing.Color.Black
        CheckBox13.Image = My.Resources.Resources.led_piccolo_grigio
        CheckBox13.ImageAlign = System.Drawing.ContentAlignment.TopRight
        CheckBox13.Location = New System.Drawing.Point(5, 18)
        CheckBox13.Name = "CheckBox13"
        CheckBox13.Size = New System.Drawing.Size(80, 39)
        CheckBox13.TabIndex = 84
        CheckBox13.Tag = ""
        CheckBox13.Text = "Start/Stop"
        CheckBox13.UseVisualStyleBackColor = True
        Label101.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Label101.Location = New System.Drawing.Point(84, 14)
        Label101.Name = "Label101"
        Label101.Size = New System.Drawing.Size(80, 43)
        Label101.TabIndex = 51
        Label101.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Button14.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Button14.Image = My.Resources.grafica_bottoni.filesave
        Button14.Location = New System.Drawing.Point(87, 65)
        Button14.Margin = New System.Windows.Forms.Padding(1, 0, 3, 0)
        Button14.Name = "Button14"
        Button14.Size = New System.Drawing.Size(73, 50)
        Button14.TabIndex = 47
        Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Button9.Image = My.Resources.grafica_bottoni.Fileopen
        Button9.Location = New System.Drawing.Point(7, 65)
        Button9.Margin = New System.Windows.Forms.Padding(1)
        Button9.Name = "Button9"
        Button9.Size = New System.Drawing.Size(73, 50)
        Button9.TabIndex = 46
        GroupBox4.Controls.Add(Me.TrackBar1)
        GroupBox4.Controls.Add(Me.Button8)
        GroupBox4.Controls.Add(Me.Button10)
        GroupBox4.Controls.Add(Me.psirpm_box)
        GroupBox4.Location = New System.Drawing.Point(7, 115)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New System.Drawing.Size(156, 265)
        GroupBox4.TabIndex = 50
        GroupBox4.TabStop = False
        TrackBar1.AutoSize = False
        TrackBar1.Location = New System.Drawing.Point(16, 10)
        TrackBar1.Maximum = 50
        TrackBar1.Minimum = -50
        TrackBar1.Name = "TrackBar1"
        TrackBar1.Orientation = System.Windows.Forms.Orientation.Vertical
        TrackBar1.Size = New System.Drawing.Size(48, 194)
        TrackBar1.TabIndex = 50
        TrackBar1.TickFrequency = 2
        TrackBar1.TickStyle = System.Windows.Forms.TickStyle.Both
        Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button8.Location = New System.Drawing.Point(93, 17)
        Button8.Name = "Button8"
        Button8.Size = New System.Drawing.Size(55, 89)
        Button8.TabIndex = 48
        Button8.Text = "+"
        Button8.UseVisualStyleBackColor = True
        Button10.Font = New System.Drawing.Font("Microsoft Sans Serif", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Button10.Location = New System.Drawing.Point(93, 112)
        Button10.Name = "Button10"
        Button10.Size = New System.Drawing.Size(55, 89)
        Button10.TabIndex = 49
        Button10.Text = "-"
        Button10.UseVisualStyleBackColor = True
        psirpm_box.Controls.Add(Me.irpmen)
        psirpm_box.Controls.Add(Me.psirpm)
        psirpm_box.Location = New System.Drawing.Point(4, 207)
        psirpm_box.Name = "psirpm_box"
        psirpm_box.Size = New System.Drawing.Size(148, 50)
        psirpm_box.TabIndex = 84
        psirpm_box.TabStop = False
        psirpm_box.Tag = "irpms"
        psirpm_box.Text = "IRPM Speed"
        irpmen.AutoSize = True
        irpmen.Location = New System.Drawing.Point(14, 22)
        irpmen.Name = "irpmen"
        irpmen.Size = New System.Drawing.Size(15, 14)
        irpmen.TabIndex = 50
        irpmen.UseVisualStyleBackColor = True
        psirpm.BackColor = System.Drawing.Color.White
        psirpm.Enabled = False
        psirpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        psirpm.ForeColor = System.Drawing.Color.Navy
        psirpm.Location = New System.Drawing.Point(47, 17)
        psirpm.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        psirpm.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        psirpm.Name = "psirpm"
        psirpm.Size = New System.Drawing.Size(54, 24)
        psirpm.TabIndex = 49
        psirpm.TabStop = False
        psirpm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        psirpm.Value = New Decimal(New Integer() {1, 0, 0, 0})
        GroupBox34.Controls.Add(Me.TabGrid)
        GroupBox34.Location = New System.Drawing.Point(182, 7)
        GroupBox34.Name = "GroupBox34"
        GroupBox34.Size = New System.Drawing.Size(229, 433)
        GroupBox34.TabIndex = 57
        GroupBox34.TabStop = False
        GroupBox34.Tag = "Tabgrid"
        GroupBox34.Text = "Tabella"
        GroupBox34.Visible = False
        TabGrid.AllowUserToAddRows = False
        TabGrid.AllowUserToDeleteRows = False
        TabGrid.AllowUserToResizeColumns = False
        TabGrid.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.Format = "N0"
        DataGridViewCellStyle1.NullValue = "0,0"
        TabGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        TabGrid.BackgroundColor = System.Drawing.Color.Lavender
        TabGrid.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        TabGrid.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle2.Format = "###,"
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        TabGrid.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        TabGrid.ColumnHeadersHeight = 20
        TabGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        TabGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Valore})
        TabGrid.Cursor = System.Windows.Forms.Cursors.IBeam
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle4.Format = "N0"
        DataGridViewCellStyle4.NullValue = "0,0"
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        TabGrid.DefaultCellStyle = DataGridViewCellStyle4
        TabGrid.Dock = System.Windows.Forms.DockStyle.Fill
        TabGrid.EnableHeadersVisualStyles = False
        TabGrid.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        TabGrid.GridColor = System.Drawing.SystemColors.Control
        TabGrid.Location = New System.Drawing.Point(3, 16)
        TabGrid.Name = "TabGrid"
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.5!, System.Drawing.FontStyle.Bold)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle5.Format = "N0"
        DataGridViewCellStyle5.NullValue = Nothing
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        TabGrid.RowHeadersDefaultCellStyle = DataGridViewCellStyle5
        TabGrid.RowHeadersWidth = 130
        TabGrid.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.Format = "N0"
        DataGridViewCellStyle6.NullValue = Nothing
        TabGrid.RowsDefaultCellStyle = DataGridViewCellStyle6
        TabGrid.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        TabGrid.RowTemplate.DividerHeight = 1
        TabGrid.RowTemplate.Height = 16
        TabGrid.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        TabGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        TabGrid.Size = New System.Drawing.Size(223, 414)
        TabGrid.TabIndex = 1
        DataGridViewCellStyle3.Format = "0.0"
        Valore.DefaultCellStyle = DataGridViewCellStyle3
        Valore.DividerWidth = 1
        Valore.HeaderText = "Valore"
        Valore.Name = "Valore"
        Valore.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Valore.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Valore.Width = 88
        GroupBox13.Controls.Add(Me.ComboBox21)
        GroupBox13.Location = New System.Drawing.Point(8, 7)
        GroupBox13.Margin = New System.Windows.Forms.Padding(3, 3, 3, 1)
        GroupBox13.Name = "GroupBox13"
        GroupBox13.Size = New System.Drawing.Size(168, 47)
        GroupBox13.TabIndex = 58
        GroupBox13.TabStop = False
        GroupBox13.Tag = "Type"
        GroupBox13.Text = "Tipo"
        GroupBox13.Visible = False
        ComboBox21.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        ComboBox21.FormattingEnabled = True
        ComboBox21.Items.AddRange(New Object() {"MAP", "PGAS", "TEMP", "BOARDTEMP"})
        ComboBox21.Location = New System.Drawing.Point(4, 17)
        ComboBox21.Name = "ComboBox21"
        ComboBox21.Size = New System.Drawing.Size(160, 21)
        ComboBox21.TabIndex = 1
        GroupBox32.Controls.Add(Me.GroupBox33)
        GroupBox32.Controls.Add(Me.GroupBox37)
        GroupBox32.Controls.Add(Me.GroupBox36)
        GroupBox32.Controls.Add(Me.GroupBox35)
        GroupBox32.Location = New System.Drawing.Point(2, 8)
        GroupBox32.Name = "GroupBox32"
        GroupBox32.Size = New System.Drawing.Size(415, 432)
        GroupBox32.TabIndex = 0
        GroupBox32.TabStop = False
        GroupBox32.Visible = False
        GroupBox33.Controls.Add(Me.ListBox4)
        GroupBox33.Location = New System.Drawing.Point(4, 324)
        GroupBox33.Name = "GroupBox33"
        GroupBox33.Size = New System.Drawing.Size(406, 96)
        GroupBox33.TabIndex = 8
        GroupBox33.TabStop = False
        GroupBox33.Tag = "tempsk"
        GroupBox33.Text = "BoardTemp"
        ListBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ListBox4.FormattingEnabled = True
        ListBox4.ItemHeight = 16
        ListBox4.Location = New System.Drawing.Point(74, 16)
        ListBox4.Name = "ListBox4"
        ListBox4.Size = New System.Drawing.Size(326, 68)
        ListBox4.TabIndex = 7
        GroupBox37.Controls.Add(Me.ListBox1)
        GroupBox37.Location = New System.Drawing.Point(5, 15)
        GroupBox37.Name = "GroupBox37"
        GroupBox37.Size = New System.Drawing.Size(406, 96)
        GroupBox37.TabIndex = 11
        GroupBox37.TabStop = False
        GroupBox37.Text = "MAP"
        ListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ListBox1.FormattingEnabled = True
        ListBox1.ItemHeight = 16
        ListBox1.Location = New System.Drawing.Point(75, 16)
        ListBox1.Name = "ListBox1"
        ListBox1.Size = New System.Drawing.Size(326, 68)
        ListBox1.TabIndex = 4
        GroupBox36.Controls.Add(Me.ListBox2)
        GroupBox36.Location = New System.Drawing.Point(4, 117)
        GroupBox36.Name = "GroupBox36"
        GroupBox36.Size = New System.Drawing.Size(406, 96)
        GroupBox36.TabIndex = 10
        GroupBox36.TabStop = False
        GroupBox36.Tag = "PressureSensor"
        GroupBox36.Text = "PGAS"
        ListBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ListBox2.FormattingEnabled = True
        ListBox2.ItemHeight = 16
        ListBox2.Location = New System.Drawing.Point(75, 16)
        ListBox2.Name = "ListBox2"
        ListBox2.Size = New System.Drawing.Size(326, 68)
        ListBox2.TabIndex = 5
        GroupBox35.Controls.Add(Me.ListBox3)
        GroupBox35.Location = New System.Drawing.Point(4, 222)
        GroupBox35.Name = "GroupBox35"
        GroupBox35.Size = New System.Drawing.Size(406, 96)
        GroupBox35.TabIndex = 9
        GroupBox35.TabStop = False
        GroupBox35.Tag = "Temperatures"
        GroupBox35.Text = "Temp"
        ListBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ListBox3.FormattingEnabled = True
        ListBox3.ItemHeight = 16
        ListBox3.Location = New System.Drawing.Point(75, 16)
        ListBox3.Name = "ListBox3"
        ListBox3.Size = New System.Drawing.Size(326, 68)
        ListBox3.TabIndex = 6
        GroupBox26.Controls.Add(Me.Label150)
        GroupBox26.Controls.Add(Me.label149)
        GroupBox26.Controls.Add(Me.label74)
        GroupBox26.Controls.Add(Me.Button25)
        GroupBox26.Controls.Add(Me.Button19)
        GroupBox26.Controls.Add(Me.Button20)
        GroupBox26.Controls.Add(Me.MenuStrip1)
        GroupBox26.Controls.Add(Me.CheckBox10)
        GroupBox26.Controls.Add(Me.Button21)
        GroupBox26.Controls.Add(Me.Button22)
        GroupBox26.Controls.Add(Me.ProgressBar1)
        GroupBox26.Controls.Add(Me.GroupBox31)
        GroupBox26.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        GroupBox26.Location = New System.Drawing.Point(16, 203)
        GroupBox26.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        GroupBox26.Name = "GroupBox26"
        GroupBox26.Size = New System.Drawing.Size(417, 249)
        GroupBox26.TabIndex = 85
        GroupBox26.TabStop = False
        Label150.AutoSize = True
        Label150.Location = New System.Drawing.Point(6, 126)
        Label150.Name = "Label150"
        Label150.Size = New System.Drawing.Size(0, 13)
        Label150.TabIndex = 58
        label149.BackColor = System.Drawing.Color.White
        label149.Location = New System.Drawing.Point(6, 65)
        label149.Multiline = True
        label149.Name = "label149"
        label149.ReadOnly = True
        label149.Size = New System.Drawing.Size(402, 53)
        label149.TabIndex = 57
        label74.BackColor = System.Drawing.Color.White
        label74.Location = New System.Drawing.Point(6, 173)
        label74.Multiline = True
        label74.Name = "label74"
        label74.ReadOnly = True
        label74.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        label74.Size = New System.Drawing.Size(402, 72)
        label74.TabIndex = 56
        Button25.AccessibleName = "SaveFileInjButton"
        Button25.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Button25.Enabled = False
        Button25.Image = CType(resources.GetObject("Button25.Image"), System.Drawing.Image)
        Button25.Location = New System.Drawing.Point(365, 88)
        Button25.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Button25.Name = "Button25"
        Button25.Size = New System.Drawing.Size(41, 46)
        Button25.TabIndex = 43
        Button25.Visible = False
        Button19.AccessibleName = "SaveFileInjButton"
        Button19.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Button19.Image = CType(resources.GetObject("Button19.Image"), System.Drawing.Image)
        Button19.Location = New System.Drawing.Point(121, 197)
        Button19.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Button19.Name = "Button19"
        Button19.Size = New System.Drawing.Size(41, 35)
        Button19.TabIndex = 53
        Button19.Visible = False
        Button20.AccessibleName = "SaveFileInjButton"
        Button20.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Button20.Image = CType(resources.GetObject("Button20.Image"), System.Drawing.Image)
        Button20.Location = New System.Drawing.Point(322, 207)
        Button20.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Button20.Name = "Button20"
        Button20.Size = New System.Drawing.Size(41, 35)
        Button20.TabIndex = 52
        Button20.Visible = False
        MenuStrip1.GripStyle = System.Windows.Forms.ToolStripGripStyle.Visible
        MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem6, Me.ToolStripMenuItem12})
        MenuStrip1.Location = New System.Drawing.Point(3, 16)
        MenuStrip1.Name = "MenuStrip1"
        MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        MenuStrip1.Size = New System.Drawing.Size(411, 24)
        MenuStrip1.TabIndex = 51
        MenuStrip1.Visible = False
        ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4, Me.ToolStripMenuItem5})
        ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        ToolStripMenuItem1.Size = New System.Drawing.Size(78, 20)
        ToolStripMenuItem1.Text = "PortSettings"
        ToolStripMenuItem2.Checked = True
        ToolStripMenuItem2.CheckState = System.Windows.Forms.CheckState.Checked
        ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        ToolStripMenuItem2.Size = New System.Drawing.Size(114, 22)
        ToolStripMenuItem2.Text = "COM1"
        ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        ToolStripMenuItem3.Size = New System.Drawing.Size(114, 22)
        ToolStripMenuItem3.Text = "COM2"
        ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        ToolStripMenuItem4.Size = New System.Drawing.Size(114, 22)
        ToolStripMenuItem4.Text = "COM3"
        ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        ToolStripMenuItem5.Size = New System.Drawing.Size(114, 22)
        ToolStripMenuItem5.Text = "COM4"
        ToolStripMenuItem6.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem7, Me.ToolStripMenuItem8, Me.ToolStripMenuItem9, Me.ToolStripMenuItem10, Me.ToolStripMenuItem11})
        ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        ToolStripMenuItem6.Size = New System.Drawing.Size(97, 20)
        ToolStripMenuItem6.Text = "BitRatetSettings"
        ToolStripMenuItem7.Checked = True
        ToolStripMenuItem7.CheckState = System.Windows.Forms.CheckState.Checked
        ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        ToolStripMenuItem7.Size = New System.Drawing.Size(121, 22)
        ToolStripMenuItem7.Text = "9600"
        ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        ToolStripMenuItem8.Size = New System.Drawing.Size(121, 22)
        ToolStripMenuItem8.Text = "19200"
        ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        ToolStripMenuItem9.Size = New System.Drawing.Size(121, 22)
        ToolStripMenuItem9.Text = "38400"
        ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        ToolStripMenuItem10.Size = New System.Drawing.Size(121, 22)
        ToolStripMenuItem10.Text = "57600"
        ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        ToolStripMenuItem11.Size = New System.Drawing.Size(121, 22)
        ToolStripMenuItem11.Text = "115200"
        ToolStripMenuItem12.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem13, Me.ToolStripSeparator1, Me.ToolStripMenuItem14, Me.ToolStripMenuItem15, Me.ToolStripMenuItem16, Me.ToolStripMenuItem17, Me.ToolStripSeparator2, Me.ToolStripMenuItem18, Me.ToolStripSeparator3, Me.ToolStripMenuItem19})
        ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        ToolStripMenuItem12.Size = New System.Drawing.Size(59, 20)
        ToolStripMenuItem12.Text = "Program"
        ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        ToolStripMenuItem13.Size = New System.Drawing.Size(159, 22)
        ToolStripMenuItem13.Text = "Device Selector"
        ToolStripSeparator1.Name = "ToolStripSeparator1"
        ToolStripSeparator1.Size = New System.Drawing.Size(156, 6)
        ToolStripMenuItem14.Checked = True
        ToolStripMenuItem14.CheckState = System.Windows.Forms.CheckState.Checked
        ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        ToolStripMenuItem14.Size = New System.Drawing.Size(159, 22)
        ToolStripMenuItem14.Text = "FLASH"
        ToolStripMenuItem15.Checked = True
        ToolStripMenuItem15.CheckState = System.Windows.Forms.CheckState.Checked
        ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        ToolStripMenuItem15.Size = New System.Drawing.Size(159, 22)
        ToolStripMenuItem15.Text = "EEDATA"
        ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        ToolStripMenuItem16.Size = New System.Drawing.Size(159, 22)
        ToolStripMenuItem16.Text = "CONFIG"
        ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        ToolStripMenuItem17.Size = New System.Drawing.Size(159, 22)
        ToolStripMenuItem17.Text = "USERID"
        ToolStripSeparator2.Name = "ToolStripSeparator2"
        ToolStripSeparator2.Size = New System.Drawing.Size(156, 6)
        ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        ToolStripMenuItem18.Size = New System.Drawing.Size(159, 22)
        ToolStripMenuItem18.Text = "Send Config"
        ToolStripSeparator3.Name = "ToolStripSeparator3"
        ToolStripSeparator3.Size = New System.Drawing.Size(156, 6)
        ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        ToolStripMenuItem19.Size = New System.Drawing.Size(159, 22)
        ToolStripMenuItem19.Text = "About"
        CheckBox10.Appearance = System.Windows.Forms.Appearance.Button
        CheckBox10.Image = My.Resources.Resources.Connect1
        CheckBox10.Location = New System.Drawing.Point(187, 207)
        CheckBox10.Name = "CheckBox10"
        CheckBox10.Size = New System.Drawing.Size(39, 27)
        CheckBox10.TabIndex = 50
        CheckBox10.UseVisualStyleBackColor = True
        CheckBox10.Visible = False
        Button21.AccessibleName = "SaveFileInjButton"
        Button21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Button21.Image = CType(resources.GetObject("Button21.Image"), System.Drawing.Image)
        Button21.Location = New System.Drawing.Point(277, 207)
        Button21.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Button21.Name = "Button21"
        Button21.Size = New System.Drawing.Size(41, 35)
        Button21.TabIndex = 49
        Button21.Visible = False
        Button22.AccessibleName = "SaveFileInjButton"
        Button22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Button22.Image = CType(resources.GetObject("Button22.Image"), System.Drawing.Image)
        Button22.Location = New System.Drawing.Point(232, 207)
        Button22.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Button22.Name = "Button22"
        Button22.Size = New System.Drawing.Size(41, 35)
        Button22.TabIndex = 48
        Button22.Visible = False
        ProgressBar1.Location = New System.Drawing.Point(7, 144)
        ProgressBar1.Name = "ProgressBar1"
        ProgressBar1.Size = New System.Drawing.Size(401, 26)
        ProgressBar1.TabIndex = 45
        GroupBox31.Controls.Add(Me.ComboBox2)
        GroupBox31.Controls.Add(Me.Button23)
        GroupBox31.Controls.Add(Me.Button24)
        GroupBox31.Location = New System.Drawing.Point(5, 7)
        GroupBox31.Name = "GroupBox31"
        GroupBox31.Size = New System.Drawing.Size(405, 54)
        GroupBox31.TabIndex = 55
        GroupBox31.TabStop = False
        ComboBox2.FormattingEnabled = True
        ComboBox2.Location = New System.Drawing.Point(88, 20)
        ComboBox2.Name = "ComboBox2"
        ComboBox2.Size = New System.Drawing.Size(74, 21)
        ComboBox2.TabIndex = 45
        Button23.AccessibleName = "SaveFileInjButton"
        Button23.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Button23.Enabled = False
        Button23.Image = My.Resources.Resources.Writeecu
        Button23.Location = New System.Drawing.Point(327, 9)
        Button23.Margin = New System.Windows.Forms.Padding(3, 0, 3, 1)
        Button23.Name = "Button23"
        Button23.Size = New System.Drawing.Size(71, 41)
        Button23.TabIndex = 44
        Button24.AccessibleName = "OpenFileInjButton"
        Button24.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Button24.Image = CType(resources.GetObject("Button24.Image"), System.Drawing.Image)
        Button24.Location = New System.Drawing.Point(7, 9)
        Button24.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        Button24.Name = "Button24"
        Button24.Size = New System.Drawing.Size(73, 41)
        Button24.TabIndex = 42
        Button24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Box_presscom.Controls.Add(Me.acommpress_f)
        Box_presscom.Controls.Add(Me.pcommdo_f)
        Box_presscom.Controls.Add(Me.pcommup_f)
        Box_presscom.Controls.Add(Me.pressunit3)
        Box_presscom.Controls.Add(Me.pmingas)
        Box_presscom.Controls.Add(Me.pcommdo)
        Box_presscom.Controls.Add(Me.pressunit2)
        Box_presscom.Controls.Add(Me.pressunit1)
        Box_presscom.Controls.Add(Me.pcommup)
        Box_presscom.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Box_presscom.Location = New System.Drawing.Point(16, 259)
        Box_presscom.Margin = New System.Windows.Forms.Padding(3, 2, 3, 3)
        Box_presscom.Name = "Box_presscom"
        Box_presscom.Size = New System.Drawing.Size(420, 85)
        Box_presscom.TabIndex = 66
        Box_presscom.TabStop = False
        Box_presscom.Tag = "SwitchPressRules"
        Box_presscom.Text = "Pressioni di commutazioneX"
        acommpress_f.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        acommpress_f.ForeColor = System.Drawing.Color.DimGray
        acommpress_f.Location = New System.Drawing.Point(18, 51)
        acommpress_f.Margin = New System.Windows.Forms.Padding(3, 1, 3, 3)
        acommpress_f.Name = "acommpress_f"
        acommpress_f.Size = New System.Drawing.Size(243, 30)
        acommpress_f.TabIndex = 34
        acommpress_f.Tag = "AutoSwitchPressMin"
        acommpress_f.Text = "Autocommuta se la pressione gas è inferiore aX"
        pcommdo_f.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        pcommdo_f.ForeColor = System.Drawing.Color.DimGray
        pcommdo_f.Location = New System.Drawing.Point(18, 35)
        pcommdo_f.Margin = New System.Windows.Forms.Padding(3, 3, 3, 2)
        pcommdo_f.Name = "pcommdo_f"
        pcommdo_f.Size = New System.Drawing.Size(213, 20)
        pcommdo_f.TabIndex = 21
        pcommdo_f.Tag = "ptgpdo"
        pcommdo_f.Text = "Commuta a gas al di sotto diX"
        pcommup_f.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        pcommup_f.ForeColor = System.Drawing.Color.DimGray
        pcommup_f.Location = New System.Drawing.Point(18, 15)
        pcommup_f.Name = "pcommup_f"
        pcommup_f.Size = New System.Drawing.Size(213, 20)
        pcommup_f.TabIndex = 20
        pcommup_f.Tag = "ptgpup"
        pcommup_f.Text = "Commuta a gas al di sopra diX"
        pressunit3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        pressunit3.ForeColor = System.Drawing.Color.DimGray
        pressunit3.Location = New System.Drawing.Point(353, 62)
        pressunit3.Name = "pressunit3"
        pressunit3.Size = New System.Drawing.Size(56, 16)
        pressunit3.TabIndex = 36
        pressunit3.Text = "Bar"
        pmingas.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        pmingas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        pmingas.ForeColor = System.Drawing.Color.Navy
        pmingas.Items.AddRange(New Object() {"0,2", "0,25", "0,3", "0,35", "0,4", "0,45", "0,5", "0,55", "0,6", "0,65", "0,7", "0,75"})
        pmingas.Location = New System.Drawing.Point(267, 58)
        pmingas.Margin = New System.Windows.Forms.Padding(3, 1, 3, 1)
        pmingas.MaxLength = 3
        pmingas.Name = "pmingas"
        pmingas.Size = New System.Drawing.Size(68, 21)
        pmingas.TabIndex = 35
        pcommdo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        pcommdo.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))

    End Sub


End Class

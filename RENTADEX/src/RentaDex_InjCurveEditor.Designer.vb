Partial Class RentaDex_InjCurveEditor
    Inherits System.Windows.Forms.Form

    'NOTA: La procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle14 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RentaDex_InjCurveEditor))
        Dim SeriesAttributes1 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes2 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle31 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle32 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim SeriesAttributes3 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes4 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer3 = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog
        Me.Mappagas = New System.Windows.Forms.DataGridView
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.ST0 = New System.Windows.Forms.HScrollBar
        Me.S0 = New System.Windows.Forms.HScrollBar
        Me.TT0 = New System.Windows.Forms.TextBox
        Me.T0 = New System.Windows.Forms.TextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.SCOMP = New System.Windows.Forms.HScrollBar
        Me.TCOMP = New System.Windows.Forms.TextBox
        Me.Label19 = New System.Windows.Forms.Label
        Me.Button4 = New System.Windows.Forms.Button
        Me.Chart1 = New SysaVo.ChartFX.Chart
        Me.SOFF = New System.Windows.Forms.HScrollBar
        Me.SMIN = New System.Windows.Forms.HScrollBar
        Me.TOFF = New System.Windows.Forms.TextBox
        Me.TM = New System.Windows.Forms.TextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label63 = New System.Windows.Forms.Label
        Me.STA = New System.Windows.Forms.HScrollBar
        Me.STB = New System.Windows.Forms.HScrollBar
        Me.STC = New System.Windows.Forms.HScrollBar
        Me.STD = New System.Windows.Forms.HScrollBar
        Me.SD = New System.Windows.Forms.HScrollBar
        Me.SC = New System.Windows.Forms.HScrollBar
        Me.SB = New System.Windows.Forms.HScrollBar
        Me.SA = New System.Windows.Forms.HScrollBar
        Me.TTD = New System.Windows.Forms.TextBox
        Me.TTC = New System.Windows.Forms.TextBox
        Me.TTB = New System.Windows.Forms.TextBox
        Me.TTA = New System.Windows.Forms.TextBox
        Me.TD = New System.Windows.Forms.TextBox
        Me.TC = New System.Windows.Forms.TextBox
        Me.TB = New System.Windows.Forms.TextBox
        Me.TA = New System.Windows.Forms.TextBox
        Me.Label55 = New System.Windows.Forms.Label
        Me.Label56 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label58 = New System.Windows.Forms.Label
        Me.Label51 = New System.Windows.Forms.Label
        Me.Label52 = New System.Windows.Forms.Label
        Me.Label53 = New System.Windows.Forms.Label
        Me.Label54 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.Label60 = New System.Windows.Forms.Label
        Me.Label61 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.POINTGRID = New System.Windows.Forms.DataGridView
        Me.TIME = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Button9 = New System.Windows.Forms.Button
        Me.Label65 = New System.Windows.Forms.Label
        Me.TJLAB = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Button7 = New System.Windows.Forms.Button
        Me.Button8 = New System.Windows.Forms.Button
        Me.Label39 = New System.Windows.Forms.Label
        Me.lambda = New System.Windows.Forms.Label
        Me.Label48 = New System.Windows.Forms.Label
        Me.Label49 = New System.Windows.Forms.Label
        Me.TJ = New System.Windows.Forms.Label
        Me.RPM = New System.Windows.Forms.Label
        Me.MAP = New System.Windows.Forms.Label
        Me.Label50 = New System.Windows.Forms.Label
        Me.Chart2 = New SysaVo.ChartFX.Chart
        Me.HScrollBar1 = New System.Windows.Forms.HScrollBar
        Me.HScrollBar2 = New System.Windows.Forms.HScrollBar
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.HScrollBar3 = New System.Windows.Forms.HScrollBar
        Me.HScrollBar4 = New System.Windows.Forms.HScrollBar
        Me.HScrollBar5 = New System.Windows.Forms.HScrollBar
        Me.HScrollBar6 = New System.Windows.Forms.HScrollBar
        Me.HScrollBar7 = New System.Windows.Forms.HScrollBar
        Me.HScrollBar8 = New System.Windows.Forms.HScrollBar
        Me.HScrollBar9 = New System.Windows.Forms.HScrollBar
        Me.HScrollBar10 = New System.Windows.Forms.HScrollBar
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.TextBox6 = New System.Windows.Forms.TextBox
        Me.TextBox7 = New System.Windows.Forms.TextBox
        Me.TextBox8 = New System.Windows.Forms.TextBox
        Me.TextBox9 = New System.Windows.Forms.TextBox
        Me.TextBox10 = New System.Windows.Forms.TextBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        CType(Me.Mappagas, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.POINTGRID, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Timer3
        '
        Me.Timer3.Interval = 600
        '
        'Mappagas
        '
        Me.Mappagas.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Mappagas.AllowUserToAddRows = False
        Me.Mappagas.AllowUserToDeleteRows = False
        Me.Mappagas.AllowUserToResizeColumns = False
        Me.Mappagas.AllowUserToResizeRows = False
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle11.Format = "#.###,;#.###,"
        DataGridViewCellStyle11.NullValue = "0,0"
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappagas.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle11
        Me.Mappagas.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.Mappagas.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle12.Format = "N1"
        DataGridViewCellStyle12.NullValue = "0,0"
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappagas.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.Mappagas.ColumnHeadersHeight = 20
        Me.Mappagas.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Mappagas.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column10, Me.Column1, Me.Column2, Me.Column3, Me.Column4, Me.Column5, Me.Column6, Me.Column7, Me.Column8, Me.Column9})
        Me.Mappagas.Cursor = System.Windows.Forms.Cursors.IBeam
        DataGridViewCellStyle13.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle13.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle13.Format = "0.0,;0.0,"
        DataGridViewCellStyle13.NullValue = "0,0"
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle13.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappagas.DefaultCellStyle = DataGridViewCellStyle13
        Me.Mappagas.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Mappagas.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.Mappagas.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Mappagas.GridColor = System.Drawing.Color.WhiteSmoke
        Me.Mappagas.Location = New System.Drawing.Point(3, 16)
        Me.Mappagas.Name = "Mappagas"
        DataGridViewCellStyle14.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle14.BackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle14.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle14.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle14.SelectionForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle14.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappagas.RowHeadersDefaultCellStyle = DataGridViewCellStyle14
        Me.Mappagas.RowHeadersWidth = 55
        Me.Mappagas.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappagas.RowsDefaultCellStyle = DataGridViewCellStyle15
        Me.Mappagas.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mappagas.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappagas.RowTemplate.DividerHeight = 1
        Me.Mappagas.RowTemplate.Height = 18
        Me.Mappagas.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappagas.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Mappagas.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Mappagas.ShowCellToolTips = False
        Me.Mappagas.Size = New System.Drawing.Size(377, 480)
        Me.Mappagas.TabIndex = 0
        '
        'Column10
        '
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column10.DividerWidth = 1
        Me.Column10.HeaderText = "0,0"
        Me.Column10.MaxInputLength = 3
        Me.Column10.Name = "Column10"
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Column10.Width = 32
        '
        'Column1
        '
        DataGridViewCellStyle2.Format = "0.0"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.DividerWidth = 1
        Me.Column1.HeaderText = "0,1"
        Me.Column1.MaxInputLength = 3
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column1.Width = 32
        '
        'Column2
        '
        Me.Column2.DividerWidth = 1
        Me.Column2.HeaderText = "0,2"
        Me.Column2.MaxInputLength = 3
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column2.Width = 32
        '
        'Column3
        '
        Me.Column3.DividerWidth = 1
        Me.Column3.HeaderText = "0,3"
        Me.Column3.MaxInputLength = 3
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column3.Width = 32
        '
        'Column4
        '
        Me.Column4.DividerWidth = 1
        Me.Column4.HeaderText = "0,4"
        Me.Column4.MaxInputLength = 3
        Me.Column4.Name = "Column4"
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column4.Width = 32
        '
        'Column5
        '
        Me.Column5.DividerWidth = 1
        Me.Column5.HeaderText = "0,5"
        Me.Column5.MaxInputLength = 3
        Me.Column5.Name = "Column5"
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column5.Width = 32
        '
        'Column6
        '
        Me.Column6.DividerWidth = 1
        Me.Column6.HeaderText = "0,6"
        Me.Column6.MaxInputLength = 3
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column6.Width = 32
        '
        'Column7
        '
        Me.Column7.DividerWidth = 1
        Me.Column7.HeaderText = "0,7"
        Me.Column7.MaxInputLength = 3
        Me.Column7.Name = "Column7"
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column7.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column7.Width = 32
        '
        'Column8
        '
        Me.Column8.DividerWidth = 1
        Me.Column8.HeaderText = "0,8"
        Me.Column8.MaxInputLength = 3
        Me.Column8.Name = "Column8"
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column8.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column8.Width = 32
        '
        'Column9
        '
        Me.Column9.DividerWidth = 1
        Me.Column9.HeaderText = "0,9"
        Me.Column9.MaxInputLength = 3
        Me.Column9.Name = "Column9"
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column9.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        Me.Column9.Width = 32
        '
        'TabControl1
        '
        Me.TabControl1.Alignment = System.Windows.Forms.TabAlignment.Left
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.DrawMode = System.Windows.Forms.TabDrawMode.OwnerDrawFixed
        Me.TabControl1.ItemSize = New System.Drawing.Size(100, 25)
        Me.TabControl1.Location = New System.Drawing.Point(100, 6)
        Me.TabControl1.Multiline = True
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(683, 357)
        Me.TabControl1.SizeMode = System.Windows.Forms.TabSizeMode.Fixed
        Me.TabControl1.TabIndex = 73
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.ST0)
        Me.TabPage1.Controls.Add(Me.S0)
        Me.TabPage1.Controls.Add(Me.TT0)
        Me.TabPage1.Controls.Add(Me.T0)
        Me.TabPage1.Controls.Add(Me.Label18)
        Me.TabPage1.Controls.Add(Me.Label21)
        Me.TabPage1.Controls.Add(Me.SCOMP)
        Me.TabPage1.Controls.Add(Me.TCOMP)
        Me.TabPage1.Controls.Add(Me.Label19)
        Me.TabPage1.Controls.Add(Me.Button4)
        Me.TabPage1.Controls.Add(Me.Chart1)
        Me.TabPage1.Controls.Add(Me.SOFF)
        Me.TabPage1.Controls.Add(Me.SMIN)
        Me.TabPage1.Controls.Add(Me.TOFF)
        Me.TabPage1.Controls.Add(Me.TM)
        Me.TabPage1.Controls.Add(Me.Label66)
        Me.TabPage1.Controls.Add(Me.Label68)
        Me.TabPage1.Controls.Add(Me.Label70)
        Me.TabPage1.Controls.Add(Me.Label64)
        Me.TabPage1.Controls.Add(Me.Label63)
        Me.TabPage1.Controls.Add(Me.STA)
        Me.TabPage1.Controls.Add(Me.STB)
        Me.TabPage1.Controls.Add(Me.STC)
        Me.TabPage1.Controls.Add(Me.STD)
        Me.TabPage1.Controls.Add(Me.SD)
        Me.TabPage1.Controls.Add(Me.SC)
        Me.TabPage1.Controls.Add(Me.SB)
        Me.TabPage1.Controls.Add(Me.SA)
        Me.TabPage1.Controls.Add(Me.TTD)
        Me.TabPage1.Controls.Add(Me.TTC)
        Me.TabPage1.Controls.Add(Me.TTB)
        Me.TabPage1.Controls.Add(Me.TTA)
        Me.TabPage1.Controls.Add(Me.TD)
        Me.TabPage1.Controls.Add(Me.TC)
        Me.TabPage1.Controls.Add(Me.TB)
        Me.TabPage1.Controls.Add(Me.TA)
        Me.TabPage1.Controls.Add(Me.Label55)
        Me.TabPage1.Controls.Add(Me.Label56)
        Me.TabPage1.Controls.Add(Me.Label57)
        Me.TabPage1.Controls.Add(Me.Label58)
        Me.TabPage1.Controls.Add(Me.Label51)
        Me.TabPage1.Controls.Add(Me.Label52)
        Me.TabPage1.Controls.Add(Me.Label53)
        Me.TabPage1.Controls.Add(Me.Label54)
        Me.TabPage1.Controls.Add(Me.Label62)
        Me.TabPage1.Controls.Add(Me.Label59)
        Me.TabPage1.Controls.Add(Me.Label60)
        Me.TabPage1.Controls.Add(Me.Label61)
        Me.TabPage1.Controls.Add(Me.Label20)
        Me.TabPage1.Controls.Add(Me.Label22)
        Me.TabPage1.Location = New System.Drawing.Point(29, 4)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(650, 349)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "injcurve"
        Me.TabPage1.Text = "Inj Curve"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'ST0
        '
        Me.ST0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ST0.LargeChange = 1
        Me.ST0.Location = New System.Drawing.Point(599, 27)
        Me.ST0.Name = "ST0"
        Me.ST0.Size = New System.Drawing.Size(30, 29)
        Me.ST0.TabIndex = 126
        '
        'S0
        '
        Me.S0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.S0.LargeChange = 1
        Me.S0.Location = New System.Drawing.Point(495, 27)
        Me.S0.Maximum = 250
        Me.S0.Name = "S0"
        Me.S0.Size = New System.Drawing.Size(30, 29)
        Me.S0.TabIndex = 125
        '
        'TT0
        '
        Me.TT0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TT0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TT0.Location = New System.Drawing.Point(556, 28)
        Me.TT0.Name = "TT0"
        Me.TT0.Size = New System.Drawing.Size(43, 26)
        Me.TT0.TabIndex = 122
        Me.TT0.Text = "0"
        '
        'T0
        '
        Me.T0.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.T0.BackColor = System.Drawing.Color.White
        Me.T0.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.T0.Location = New System.Drawing.Point(451, 28)
        Me.T0.Name = "T0"
        Me.T0.Size = New System.Drawing.Size(44, 26)
        Me.T0.TabIndex = 120
        Me.T0.Text = "0,0"
        '
        'Label18
        '
        Me.Label18.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label18.AutoSize = True
        Me.Label18.BackColor = System.Drawing.Color.Gray
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(525, 31)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 20)
        Me.Label18.TabIndex = 123
        Me.Label18.Text = "ms"
        '
        'Label21
        '
        Me.Label21.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.BackColor = System.Drawing.Color.Gray
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(629, 31)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 20)
        Me.Label21.TabIndex = 124
        Me.Label21.Text = "ms"
        '
        'SCOMP
        '
        Me.SCOMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SCOMP.LargeChange = 1
        Me.SCOMP.Location = New System.Drawing.Point(599, 242)
        Me.SCOMP.Maximum = 50
        Me.SCOMP.Minimum = -50
        Me.SCOMP.Name = "SCOMP"
        Me.SCOMP.Size = New System.Drawing.Size(30, 29)
        Me.SCOMP.TabIndex = 118
        '
        'TCOMP
        '
        Me.TCOMP.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TCOMP.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TCOMP.Location = New System.Drawing.Point(556, 243)
        Me.TCOMP.Name = "TCOMP"
        Me.TCOMP.Size = New System.Drawing.Size(43, 26)
        Me.TCOMP.TabIndex = 115
        Me.TCOMP.Text = "0"
        '
        'Label19
        '
        Me.Label19.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label19.AutoSize = True
        Me.Label19.BackColor = System.Drawing.Color.Red
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.White
        Me.Label19.Location = New System.Drawing.Point(624, 247)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(24, 20)
        Me.Label19.TabIndex = 117
        Me.Label19.Text = "%"
        '
        'Button4
        '
        Me.Button4.AllowDrop = True
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(536, 291)
        Me.Button4.Margin = New System.Windows.Forms.Padding(1, 1, 1, 3)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(93, 52)
        Me.Button4.TabIndex = 114
        Me.Button4.Tag = ""
        '
        'Chart1
        '
        Me.Chart1.AllowEdit = False
        Me.Chart1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart1.AngleX = 10
        Me.Chart1.AutoScroll = True
        Me.Chart1.AxesStyle = CType(0, SysaVo.ChartFX.AxesStyle)
        Me.Chart1.AxisX.AlternateColor = System.Drawing.Color.Black
        Me.Chart1.AxisX.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart1.AxisX.Grid.Color = System.Drawing.Color.Gainsboro
        Me.Chart1.AxisX.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dash
        Me.Chart1.AxisX.Gridlines = True
        Me.Chart1.AxisX.Max = 25
        Me.Chart1.AxisX.Min = 0
        Me.Chart1.AxisX.ScaleUnit = 10
        Me.Chart1.AxisX.Step = 20
        Me.Chart1.AxisX.TextColor = System.Drawing.Color.Red
        Me.Chart1.AxisX.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart1.AxisX.Title.Text = "Petrol"
        Me.Chart1.AxisX.Title.TextColor = System.Drawing.Color.Red
        Me.Chart1.AxisY.AlternateColor = System.Drawing.Color.LightGray
        Me.Chart1.AxisY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart1.AxisY.ForceZero = False
        Me.Chart1.AxisY.Grid.Color = System.Drawing.Color.Gainsboro
        Me.Chart1.AxisY.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dash
        Me.Chart1.AxisY.Gridlines = True
        Me.Chart1.AxisY.LabelsFormat.Decimals = 0
        Me.Chart1.AxisY.Max = 35
        Me.Chart1.AxisY.Min = 0
        Me.Chart1.AxisY.MinorStep = 1
        Me.Chart1.AxisY.Step = 5
        Me.Chart1.AxisY.TextColor = System.Drawing.Color.Blue
        Me.Chart1.AxisY.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart1.AxisY.Title.Text = "Gas"
        Me.Chart1.AxisY.Title.TextColor = System.Drawing.Color.Blue
        Me.Chart1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chart1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Chart1.Border = False
        Me.Chart1.BorderColor = System.Drawing.Color.Transparent
        Me.Chart1.BorderEffect = SysaVo.ChartFX.BorderEffect.None
        Me.Chart1.Cluster = True
        Me.Chart1.ContextMenus = False
        Me.Chart1.CylSides = CType(10, Short)
        Me.Chart1.DataEditorObj.BackColor = System.Drawing.Color.Black
        Me.Chart1.DataEditorObj.BackColorData = System.Drawing.Color.Black
        Me.Chart1.DataEditorObj.BackColorHeader = System.Drawing.Color.CornflowerBlue
        Me.Chart1.DataEditorObj.TextColorData = System.Drawing.Color.LemonChiffon
        Me.Chart1.DataEditorObj.TextColorHeader = System.Drawing.Color.White
        Me.Chart1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart1.Gallery = SysaVo.ChartFX.Gallery.Lines
        Me.Chart1.InsideColor = System.Drawing.Color.WhiteSmoke
        Me.Chart1.LegendBoxObj.BackColor = System.Drawing.Color.Transparent
        Me.Chart1.LegendBoxObj.TextColor = System.Drawing.Color.Black
        Me.Chart1.LegendBoxObj.ToolBorder = CType(1, SysaVo.ChartFX.ToolBorder)
        Me.Chart1.LineWidth = 3
        Me.Chart1.Location = New System.Drawing.Point(0, 1)
        Me.Chart1.Margin = New System.Windows.Forms.Padding(5)
        Me.Chart1.MarkerShape = SysaVo.ChartFX.MarkerShape.None
        Me.Chart1.MarkerSize = CType(0, Short)
        Me.Chart1.MarkerStep = CType(0, Short)
        Me.Chart1.Name = "Chart1"
        Me.Chart1.PersonalizedFlags = SysaVo.ChartFX.PersonalizedFlags.None
        Me.Chart1.Perspective = 50
        Me.Chart1.PointLabelAlign = CType(34, SysaVo.ChartFX.LabelAlign)
        Me.Chart1.PointLabelAngle = CType(45, Short)
        SeriesAttributes1.Visible = False
        SeriesAttributes2.Color = System.Drawing.Color.Red
        SeriesAttributes2.Visible = False
        Me.Chart1.Series.AddRange(New SysaVo.ChartFX.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2})
        Me.Chart1.SerLegBoxObj.TextColor = System.Drawing.Color.White
        Me.Chart1.Size = New System.Drawing.Size(428, 348)
        Me.Chart1.SmoothFlags = CType(2, SysaVo.ChartFX.SmoothFlags)
        Me.Chart1.TabIndex = 113
        Me.Chart1.View3DDepth = 100
        Me.Chart1.View3DLight = CType(2, SysaVo.ChartFX.Shadow)
        Me.Chart1.Volume = CType(100, Short)
        Me.Chart1.WallWidth = 10
        '
        'SOFF
        '
        Me.SOFF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SOFF.LargeChange = 1
        Me.SOFF.Location = New System.Drawing.Point(599, 210)
        Me.SOFF.Maximum = 50
        Me.SOFF.Minimum = -10
        Me.SOFF.Name = "SOFF"
        Me.SOFF.Size = New System.Drawing.Size(30, 29)
        Me.SOFF.TabIndex = 111
        '
        'SMIN
        '
        Me.SMIN.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SMIN.LargeChange = 1
        Me.SMIN.Location = New System.Drawing.Point(495, 210)
        Me.SMIN.Maximum = 259
        Me.SMIN.Name = "SMIN"
        Me.SMIN.Size = New System.Drawing.Size(30, 29)
        Me.SMIN.TabIndex = 110
        '
        'TOFF
        '
        Me.TOFF.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TOFF.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TOFF.Location = New System.Drawing.Point(556, 211)
        Me.TOFF.Name = "TOFF"
        Me.TOFF.Size = New System.Drawing.Size(43, 26)
        Me.TOFF.TabIndex = 107
        Me.TOFF.Text = "0"
        '
        'TM
        '
        Me.TM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TM.BackColor = System.Drawing.Color.White
        Me.TM.Enabled = False
        Me.TM.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TM.Location = New System.Drawing.Point(451, 211)
        Me.TM.Name = "TM"
        Me.TM.Size = New System.Drawing.Size(44, 26)
        Me.TM.TabIndex = 106
        Me.TM.Text = "0,0"
        '
        'Label66
        '
        Me.Label66.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label66.AutoSize = True
        Me.Label66.BackColor = System.Drawing.Color.Red
        Me.Label66.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label66.ForeColor = System.Drawing.Color.White
        Me.Label66.Location = New System.Drawing.Point(525, 215)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(32, 20)
        Me.Label66.TabIndex = 108
        Me.Label66.Text = "ms"
        '
        'Label68
        '
        Me.Label68.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label68.AutoSize = True
        Me.Label68.BackColor = System.Drawing.Color.Red
        Me.Label68.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label68.ForeColor = System.Drawing.Color.White
        Me.Label68.Location = New System.Drawing.Point(624, 215)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(32, 20)
        Me.Label68.TabIndex = 109
        Me.Label68.Text = "ms"
        '
        'Label70
        '
        Me.Label70.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label70.BackColor = System.Drawing.Color.Red
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.White
        Me.Label70.Location = New System.Drawing.Point(426, 210)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(228, 29)
        Me.Label70.TabIndex = 112
        Me.Label70.Text = "M"
        Me.Label70.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label64
        '
        Me.Label64.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label64.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label64.Location = New System.Drawing.Point(526, -1)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(120, 28)
        Me.Label64.TabIndex = 102
        Me.Label64.Tag = "enrich"
        Me.Label64.Text = "Enrichment"
        '
        'Label63
        '
        Me.Label63.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label63.AutoSize = True
        Me.Label63.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label63.Location = New System.Drawing.Point(427, -1)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(56, 13)
        Me.Label63.TabIndex = 101
        Me.Label63.Tag = "segment"
        Me.Label63.Text = "Segment"
        '
        'STA
        '
        Me.STA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.STA.LargeChange = 1
        Me.STA.Location = New System.Drawing.Point(599, 61)
        Me.STA.Maximum = 50
        Me.STA.Minimum = -50
        Me.STA.Name = "STA"
        Me.STA.Size = New System.Drawing.Size(30, 29)
        Me.STA.TabIndex = 100
        '
        'STB
        '
        Me.STB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.STB.LargeChange = 1
        Me.STB.Location = New System.Drawing.Point(599, 93)
        Me.STB.Maximum = 50
        Me.STB.Minimum = -50
        Me.STB.Name = "STB"
        Me.STB.Size = New System.Drawing.Size(30, 29)
        Me.STB.TabIndex = 99
        '
        'STC
        '
        Me.STC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.STC.LargeChange = 1
        Me.STC.Location = New System.Drawing.Point(599, 125)
        Me.STC.Maximum = 50
        Me.STC.Minimum = -50
        Me.STC.Name = "STC"
        Me.STC.Size = New System.Drawing.Size(30, 29)
        Me.STC.TabIndex = 98
        '
        'STD
        '
        Me.STD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.STD.LargeChange = 1
        Me.STD.Location = New System.Drawing.Point(599, 157)
        Me.STD.Maximum = 50
        Me.STD.Minimum = -50
        Me.STD.Name = "STD"
        Me.STD.Size = New System.Drawing.Size(30, 29)
        Me.STD.TabIndex = 97
        '
        'SD
        '
        Me.SD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SD.LargeChange = 1
        Me.SD.Location = New System.Drawing.Point(495, 157)
        Me.SD.Maximum = 250
        Me.SD.Name = "SD"
        Me.SD.Size = New System.Drawing.Size(30, 29)
        Me.SD.TabIndex = 96
        '
        'SC
        '
        Me.SC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SC.LargeChange = 1
        Me.SC.Location = New System.Drawing.Point(495, 125)
        Me.SC.Maximum = 250
        Me.SC.Name = "SC"
        Me.SC.Size = New System.Drawing.Size(30, 29)
        Me.SC.TabIndex = 95
        '
        'SB
        '
        Me.SB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SB.LargeChange = 1
        Me.SB.Location = New System.Drawing.Point(495, 93)
        Me.SB.Maximum = 250
        Me.SB.Name = "SB"
        Me.SB.Size = New System.Drawing.Size(30, 29)
        Me.SB.TabIndex = 94
        '
        'SA
        '
        Me.SA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SA.LargeChange = 1
        Me.SA.Location = New System.Drawing.Point(495, 61)
        Me.SA.Maximum = 250
        Me.SA.Name = "SA"
        Me.SA.Size = New System.Drawing.Size(30, 29)
        Me.SA.TabIndex = 93
        '
        'TTD
        '
        Me.TTD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTD.Location = New System.Drawing.Point(556, 158)
        Me.TTD.Name = "TTD"
        Me.TTD.Size = New System.Drawing.Size(43, 26)
        Me.TTD.TabIndex = 84
        Me.TTD.Text = "0"
        '
        'TTC
        '
        Me.TTC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTC.Location = New System.Drawing.Point(556, 126)
        Me.TTC.Name = "TTC"
        Me.TTC.Size = New System.Drawing.Size(43, 26)
        Me.TTC.TabIndex = 83
        Me.TTC.Text = "0"
        '
        'TTB
        '
        Me.TTB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTB.Location = New System.Drawing.Point(556, 94)
        Me.TTB.Name = "TTB"
        Me.TTB.Size = New System.Drawing.Size(43, 26)
        Me.TTB.TabIndex = 82
        Me.TTB.Text = "0"
        '
        'TTA
        '
        Me.TTA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TTA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TTA.Location = New System.Drawing.Point(556, 62)
        Me.TTA.Name = "TTA"
        Me.TTA.Size = New System.Drawing.Size(43, 26)
        Me.TTA.TabIndex = 81
        Me.TTA.Text = "0"
        '
        'TD
        '
        Me.TD.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TD.BackColor = System.Drawing.Color.White
        Me.TD.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TD.Location = New System.Drawing.Point(451, 158)
        Me.TD.Name = "TD"
        Me.TD.Size = New System.Drawing.Size(44, 26)
        Me.TD.TabIndex = 79
        Me.TD.Text = "0,0"
        '
        'TC
        '
        Me.TC.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TC.BackColor = System.Drawing.Color.White
        Me.TC.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TC.Location = New System.Drawing.Point(451, 126)
        Me.TC.Name = "TC"
        Me.TC.Size = New System.Drawing.Size(44, 26)
        Me.TC.TabIndex = 77
        Me.TC.Text = "0,0"
        '
        'TB
        '
        Me.TB.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TB.BackColor = System.Drawing.Color.White
        Me.TB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TB.Location = New System.Drawing.Point(451, 94)
        Me.TB.Name = "TB"
        Me.TB.Size = New System.Drawing.Size(44, 26)
        Me.TB.TabIndex = 75
        Me.TB.Text = "0,0"
        '
        'TA
        '
        Me.TA.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TA.BackColor = System.Drawing.Color.White
        Me.TA.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TA.Location = New System.Drawing.Point(451, 62)
        Me.TA.Name = "TA"
        Me.TA.Size = New System.Drawing.Size(44, 26)
        Me.TA.TabIndex = 73
        Me.TA.Text = "0,0"
        '
        'Label55
        '
        Me.Label55.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label55.AutoSize = True
        Me.Label55.BackColor = System.Drawing.Color.Black
        Me.Label55.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label55.ForeColor = System.Drawing.Color.White
        Me.Label55.Location = New System.Drawing.Point(525, 162)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(32, 20)
        Me.Label55.TabIndex = 88
        Me.Label55.Text = "ms"
        '
        'Label56
        '
        Me.Label56.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label56.AutoSize = True
        Me.Label56.BackColor = System.Drawing.Color.Blue
        Me.Label56.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label56.Location = New System.Drawing.Point(525, 130)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(32, 20)
        Me.Label56.TabIndex = 87
        Me.Label56.Text = "ms"
        '
        'Label57
        '
        Me.Label57.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label57.AutoSize = True
        Me.Label57.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(525, 98)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(32, 20)
        Me.Label57.TabIndex = 86
        Me.Label57.Text = "ms"
        '
        'Label58
        '
        Me.Label58.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label58.AutoSize = True
        Me.Label58.BackColor = System.Drawing.Color.Yellow
        Me.Label58.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label58.Location = New System.Drawing.Point(525, 65)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(32, 20)
        Me.Label58.TabIndex = 85
        Me.Label58.Text = "ms"
        '
        'Label51
        '
        Me.Label51.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label51.AutoSize = True
        Me.Label51.BackColor = System.Drawing.Color.Black
        Me.Label51.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label51.ForeColor = System.Drawing.Color.White
        Me.Label51.Location = New System.Drawing.Point(629, 162)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 20)
        Me.Label51.TabIndex = 92
        Me.Label51.Text = "%"
        '
        'Label52
        '
        Me.Label52.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label52.AutoSize = True
        Me.Label52.BackColor = System.Drawing.Color.Blue
        Me.Label52.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label52.Location = New System.Drawing.Point(629, 129)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(24, 20)
        Me.Label52.TabIndex = 91
        Me.Label52.Text = "%"
        '
        'Label53
        '
        Me.Label53.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label53.AutoSize = True
        Me.Label53.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label53.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label53.Location = New System.Drawing.Point(629, 96)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(24, 20)
        Me.Label53.TabIndex = 90
        Me.Label53.Text = "%"
        '
        'Label54
        '
        Me.Label54.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label54.AutoSize = True
        Me.Label54.BackColor = System.Drawing.Color.Yellow
        Me.Label54.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label54.Location = New System.Drawing.Point(629, 65)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(24, 20)
        Me.Label54.TabIndex = 89
        Me.Label54.Text = "%"
        '
        'Label62
        '
        Me.Label62.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label62.BackColor = System.Drawing.Color.Yellow
        Me.Label62.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label62.Location = New System.Drawing.Point(426, 61)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(228, 29)
        Me.Label62.TabIndex = 74
        Me.Label62.Text = "A"
        Me.Label62.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label59
        '
        Me.Label59.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label59.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label59.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label59.Location = New System.Drawing.Point(426, 93)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(228, 29)
        Me.Label59.TabIndex = 103
        Me.Label59.Text = "B"
        Me.Label59.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label60
        '
        Me.Label60.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label60.BackColor = System.Drawing.Color.Blue
        Me.Label60.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label60.Location = New System.Drawing.Point(426, 125)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(228, 29)
        Me.Label60.TabIndex = 104
        Me.Label60.Text = "C"
        Me.Label60.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label61
        '
        Me.Label61.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label61.BackColor = System.Drawing.Color.Black
        Me.Label61.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label61.ForeColor = System.Drawing.Color.White
        Me.Label61.Location = New System.Drawing.Point(426, 157)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(228, 29)
        Me.Label61.TabIndex = 105
        Me.Label61.Text = "D"
        Me.Label61.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label20.BackColor = System.Drawing.Color.Red
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(426, 242)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(228, 29)
        Me.Label20.TabIndex = 119
        Me.Label20.Tag = "complement"
        Me.Label20.Text = "Complemento"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.BackColor = System.Drawing.Color.Gray
        Me.Label22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ForeColor = System.Drawing.Color.Black
        Me.Label22.Location = New System.Drawing.Point(426, 27)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(228, 29)
        Me.Label22.TabIndex = 121
        Me.Label22.Text = "0"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.POINTGRID)
        Me.TabPage2.Location = New System.Drawing.Point(29, 4)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(650, 349)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "points"
        Me.TabPage2.Text = "Points"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'POINTGRID
        '
        Me.POINTGRID.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.POINTGRID.AllowUserToAddRows = False
        Me.POINTGRID.AllowUserToResizeColumns = False
        Me.POINTGRID.AllowUserToResizeRows = False
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.Format = "#.###,;#.###,"
        DataGridViewCellStyle3.NullValue = "0,0"
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.POINTGRID.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.POINTGRID.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.POINTGRID.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.POINTGRID.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        DataGridViewCellStyle4.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle4.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle4.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle4.Format = "N1"
        DataGridViewCellStyle4.NullValue = "0,0"
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.POINTGRID.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle4
        Me.POINTGRID.ColumnHeadersHeight = 30
        Me.POINTGRID.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.POINTGRID.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TIME, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.POINTGRID.Cursor = System.Windows.Forms.Cursors.IBeam
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle5.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle5.NullValue = "0,0"
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.POINTGRID.DefaultCellStyle = DataGridViewCellStyle5
        Me.POINTGRID.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.POINTGRID.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.POINTGRID.GridColor = System.Drawing.Color.WhiteSmoke
        Me.POINTGRID.Location = New System.Drawing.Point(0, 2)
        Me.POINTGRID.Margin = New System.Windows.Forms.Padding(0)
        Me.POINTGRID.Name = "POINTGRID"
        Me.POINTGRID.ReadOnly = True
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle6.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.Red
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.POINTGRID.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.POINTGRID.RowHeadersWidth = 50
        Me.POINTGRID.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.POINTGRID.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.POINTGRID.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.POINTGRID.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.POINTGRID.RowTemplate.DividerHeight = 1
        Me.POINTGRID.RowTemplate.Height = 20
        Me.POINTGRID.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.POINTGRID.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.POINTGRID.ShowCellToolTips = False
        Me.POINTGRID.Size = New System.Drawing.Size(656, 351)
        Me.POINTGRID.TabIndex = 32
        '
        'TIME
        '
        Me.TIME.HeaderText = "TIME"
        Me.TIME.Name = "TIME"
        Me.TIME.ReadOnly = True
        Me.TIME.Width = 200
        '
        'DataGridViewTextBoxColumn11
        '
        DataGridViewCellStyle31.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle31.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.DefaultCellStyle = DataGridViewCellStyle31
        Me.DataGridViewTextBoxColumn11.DividerWidth = 1
        Me.DataGridViewTextBoxColumn11.HeaderText = "STATUS"
        Me.DataGridViewTextBoxColumn11.MaxInputLength = 5
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        Me.DataGridViewTextBoxColumn11.ReadOnly = True
        Me.DataGridViewTextBoxColumn11.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn11.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'DataGridViewTextBoxColumn12
        '
        DataGridViewCellStyle32.Format = "0.0"
        Me.DataGridViewTextBoxColumn12.DefaultCellStyle = DataGridViewCellStyle32
        Me.DataGridViewTextBoxColumn12.DividerWidth = 1
        Me.DataGridViewTextBoxColumn12.HeaderText = "RPM"
        Me.DataGridViewTextBoxColumn12.MaxInputLength = 3
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        Me.DataGridViewTextBoxColumn12.ReadOnly = True
        Me.DataGridViewTextBoxColumn12.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn12.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DividerWidth = 1
        Me.DataGridViewTextBoxColumn13.HeaderText = "MAP"
        Me.DataGridViewTextBoxColumn13.MaxInputLength = 3
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        Me.DataGridViewTextBoxColumn13.ReadOnly = True
        Me.DataGridViewTextBoxColumn13.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn13.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DividerWidth = 1
        Me.DataGridViewTextBoxColumn14.HeaderText = "TJ"
        Me.DataGridViewTextBoxColumn14.MaxInputLength = 3
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        Me.DataGridViewTextBoxColumn14.ReadOnly = True
        Me.DataGridViewTextBoxColumn14.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridViewTextBoxColumn14.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.Programmatic
        '
        'Button9
        '
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.Location = New System.Drawing.Point(3, 272)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(91, 29)
        Me.Button9.TabIndex = 101
        Me.Button9.Tag = "clr"
        Me.Button9.Text = "Clear"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Black
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.Lime
        Me.Label65.Location = New System.Drawing.Point(6, 8)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(84, 18)
        Me.Label65.TabIndex = 99
        Me.Label65.Text = "TInj (ms)"
        '
        'TJLAB
        '
        Me.TJLAB.BackColor = System.Drawing.Color.Black
        Me.TJLAB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TJLAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TJLAB.ForeColor = System.Drawing.Color.Lime
        Me.TJLAB.Location = New System.Drawing.Point(3, 5)
        Me.TJLAB.Name = "TJLAB"
        Me.TJLAB.Size = New System.Drawing.Size(91, 48)
        Me.TJLAB.TabIndex = 98
        Me.TJLAB.Text = "00.0"
        Me.TJLAB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.Black
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.Lime
        Me.Label69.Location = New System.Drawing.Point(6, 60)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(84, 18)
        Me.Label69.TabIndex = 100
        Me.Label69.Text = "RPM"
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(3, 307)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(91, 56)
        Me.Button7.TabIndex = 97
        Me.Button7.Tag = "switch"
        Me.Button7.Text = "Switch"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(3, 210)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(91, 56)
        Me.Button8.TabIndex = 96
        Me.Button8.Tag = "sample"
        Me.Button8.Text = "Sample"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Label39
        '
        Me.Label39.BackColor = System.Drawing.Color.Black
        Me.Label39.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label39.ForeColor = System.Drawing.Color.Lime
        Me.Label39.Location = New System.Drawing.Point(6, 161)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(84, 18)
        Me.Label39.TabIndex = 95
        Me.Label39.Text = "Lambda (mV)"
        '
        'lambda
        '
        Me.lambda.BackColor = System.Drawing.Color.Black
        Me.lambda.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lambda.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lambda.ForeColor = System.Drawing.Color.Lime
        Me.lambda.Location = New System.Drawing.Point(3, 158)
        Me.lambda.Name = "lambda"
        Me.lambda.Size = New System.Drawing.Size(91, 48)
        Me.lambda.TabIndex = 94
        Me.lambda.Text = "0"
        Me.lambda.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label48
        '
        Me.Label48.BackColor = System.Drawing.Color.Black
        Me.Label48.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label48.ForeColor = System.Drawing.Color.Lime
        Me.Label48.Location = New System.Drawing.Point(6, 8)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(84, 18)
        Me.Label48.TabIndex = 89
        Me.Label48.Text = "TInj (ms)"
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Black
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.Lime
        Me.Label49.Location = New System.Drawing.Point(6, 110)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(84, 18)
        Me.Label49.TabIndex = 93
        Me.Label49.Text = "MAP (bar)"
        '
        'TJ
        '
        Me.TJ.BackColor = System.Drawing.Color.Black
        Me.TJ.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TJ.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TJ.ForeColor = System.Drawing.Color.Lime
        Me.TJ.Location = New System.Drawing.Point(3, 5)
        Me.TJ.Name = "TJ"
        Me.TJ.Size = New System.Drawing.Size(91, 48)
        Me.TJ.TabIndex = 88
        Me.TJ.Text = "00.0"
        Me.TJ.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'RPM
        '
        Me.RPM.BackColor = System.Drawing.Color.Black
        Me.RPM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPM.ForeColor = System.Drawing.Color.Lime
        Me.RPM.Location = New System.Drawing.Point(3, 56)
        Me.RPM.Name = "RPM"
        Me.RPM.Size = New System.Drawing.Size(91, 48)
        Me.RPM.TabIndex = 90
        Me.RPM.Text = "0000"
        Me.RPM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'MAP
        '
        Me.MAP.BackColor = System.Drawing.Color.Black
        Me.MAP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MAP.ForeColor = System.Drawing.Color.Lime
        Me.MAP.Location = New System.Drawing.Point(3, 107)
        Me.MAP.Name = "MAP"
        Me.MAP.Size = New System.Drawing.Size(91, 48)
        Me.MAP.TabIndex = 92
        Me.MAP.Text = "0.00"
        Me.MAP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label50
        '
        Me.Label50.BackColor = System.Drawing.Color.Black
        Me.Label50.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label50.ForeColor = System.Drawing.Color.Lime
        Me.Label50.Location = New System.Drawing.Point(6, 59)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(84, 18)
        Me.Label50.TabIndex = 91
        Me.Label50.Text = "RPM"
        '
        'Chart2
        '
        Me.Chart2.AllowEdit = False
        Me.Chart2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Chart2.AngleX = 10
        Me.Chart2.AutoScroll = True
        Me.Chart2.AxesStyle = CType(0, SysaVo.ChartFX.AxesStyle)
        Me.Chart2.AxisX.AlternateColor = System.Drawing.Color.Black
        Me.Chart2.AxisX.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart2.AxisX.Grid.Color = System.Drawing.Color.Gainsboro
        Me.Chart2.AxisX.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dash
        Me.Chart2.AxisX.Gridlines = True
        Me.Chart2.AxisX.Max = 25
        Me.Chart2.AxisX.Min = 0
        Me.Chart2.AxisX.ScaleUnit = 10
        Me.Chart2.AxisX.Step = 20
        Me.Chart2.AxisX.TextColor = System.Drawing.Color.Red
        Me.Chart2.AxisX.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart2.AxisX.Title.Text = "Petrol"
        Me.Chart2.AxisX.Title.TextColor = System.Drawing.Color.Red
        Me.Chart2.AxisY.AlternateColor = System.Drawing.Color.LightGray
        Me.Chart2.AxisY.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart2.AxisY.ForceZero = False
        Me.Chart2.AxisY.Grid.Color = System.Drawing.Color.Gainsboro
        Me.Chart2.AxisY.Grid.Style = System.Drawing.Drawing2D.DashStyle.Dash
        Me.Chart2.AxisY.Gridlines = True
        Me.Chart2.AxisY.LabelsFormat.Decimals = 0
        Me.Chart2.AxisY.Max = 35
        Me.Chart2.AxisY.Min = 0
        Me.Chart2.AxisY.MinorStep = 1
        Me.Chart2.AxisY.Step = 5
        Me.Chart2.AxisY.TextColor = System.Drawing.Color.Blue
        Me.Chart2.AxisY.Title.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart2.AxisY.Title.Text = "Gas"
        Me.Chart2.AxisY.Title.TextColor = System.Drawing.Color.Blue
        Me.Chart2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chart2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.Chart2.Border = False
        Me.Chart2.BorderColor = System.Drawing.Color.Transparent
        Me.Chart2.BorderEffect = SysaVo.ChartFX.BorderEffect.None
        Me.Chart2.Cluster = True
        Me.Chart2.ContextMenus = False
        Me.Chart2.CylSides = CType(10, Short)
        Me.Chart2.DataEditorObj.BackColor = System.Drawing.Color.Black
        Me.Chart2.DataEditorObj.BackColorData = System.Drawing.Color.Black
        Me.Chart2.DataEditorObj.BackColorHeader = System.Drawing.Color.CornflowerBlue
        Me.Chart2.DataEditorObj.TextColorData = System.Drawing.Color.LemonChiffon
        Me.Chart2.DataEditorObj.TextColorHeader = System.Drawing.Color.White
        Me.Chart2.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart2.Gallery = SysaVo.ChartFX.Gallery.Lines
        Me.Chart2.InsideColor = System.Drawing.Color.WhiteSmoke
        Me.Chart2.LegendBoxObj.BackColor = System.Drawing.Color.Transparent
        Me.Chart2.LegendBoxObj.TextColor = System.Drawing.Color.Black
        Me.Chart2.LegendBoxObj.ToolBorder = CType(1, SysaVo.ChartFX.ToolBorder)
        Me.Chart2.LineWidth = 3
        Me.Chart2.Location = New System.Drawing.Point(0, 1)
        Me.Chart2.Margin = New System.Windows.Forms.Padding(5)
        Me.Chart2.MarkerShape = SysaVo.ChartFX.MarkerShape.None
        Me.Chart2.MarkerSize = CType(0, Short)
        Me.Chart2.MarkerStep = CType(0, Short)
        Me.Chart2.Name = "Chart2"
        Me.Chart2.NSeries = 0
        Me.Chart2.NValues = 0
        Me.Chart2.PersonalizedFlags = SysaVo.ChartFX.PersonalizedFlags.None
        Me.Chart2.Perspective = 50
        Me.Chart2.PointLabelAlign = CType(34, SysaVo.ChartFX.LabelAlign)
        Me.Chart2.PointLabelAngle = CType(45, Short)
        SeriesAttributes3.Visible = False
        SeriesAttributes4.Color = System.Drawing.Color.Red
        SeriesAttributes4.Visible = False
        Me.Chart2.Series.AddRange(New SysaVo.ChartFX.SeriesAttributes() {SeriesAttributes3, SeriesAttributes4})
        Me.Chart2.SerLegBoxObj.TextColor = System.Drawing.Color.White
        Me.Chart2.Size = New System.Drawing.Size(428, 348)
        Me.Chart2.SmoothFlags = CType(2, SysaVo.ChartFX.SmoothFlags)
        Me.Chart2.TabIndex = 113
        Me.Chart2.View3DDepth = 100
        Me.Chart2.View3DLight = CType(2, SysaVo.ChartFX.Shadow)
        Me.Chart2.Volume = CType(100, Short)
        Me.Chart2.WallWidth = 10
        '
        'HScrollBar1
        '
        Me.HScrollBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar1.Location = New System.Drawing.Point(599, 168)
        Me.HScrollBar1.Maximum = 50
        Me.HScrollBar1.Minimum = -50
        Me.HScrollBar1.Name = "HScrollBar1"
        Me.HScrollBar1.Size = New System.Drawing.Size(30, 29)
        Me.HScrollBar1.TabIndex = 111
        '
        'HScrollBar2
        '
        Me.HScrollBar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar2.LargeChange = 1
        Me.HScrollBar2.Location = New System.Drawing.Point(495, 168)
        Me.HScrollBar2.Maximum = 259
        Me.HScrollBar2.Name = "HScrollBar2"
        Me.HScrollBar2.Size = New System.Drawing.Size(30, 29)
        Me.HScrollBar2.TabIndex = 110
        '
        'TextBox1
        '
        Me.TextBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(556, 169)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(43, 26)
        Me.TextBox1.TabIndex = 107
        Me.TextBox1.Text = "0"
        '
        'TextBox2
        '
        Me.TextBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox2.BackColor = System.Drawing.Color.White
        Me.TextBox2.Enabled = False
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(451, 169)
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(44, 26)
        Me.TextBox2.TabIndex = 106
        Me.TextBox2.Text = "0,0"
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Red
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(525, 173)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(32, 20)
        Me.Label1.TabIndex = 108
        Me.Label1.Text = "ms"
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Red
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(624, 173)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(32, 20)
        Me.Label2.TabIndex = 109
        Me.Label2.Text = "ms"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.Red
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.Location = New System.Drawing.Point(426, 168)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(228, 29)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "M"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(547, -1)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(93, 18)
        Me.Label4.TabIndex = 102
        Me.Label4.Tag = "enrich"
        Me.Label4.Text = "Enrichment"
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(444, -1)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(74, 18)
        Me.Label5.TabIndex = 101
        Me.Label5.Tag = "segment"
        Me.Label5.Text = "Segment"
        '
        'HScrollBar3
        '
        Me.HScrollBar3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar3.LargeChange = 1
        Me.HScrollBar3.Location = New System.Drawing.Point(599, 19)
        Me.HScrollBar3.Maximum = 50
        Me.HScrollBar3.Minimum = -50
        Me.HScrollBar3.Name = "HScrollBar3"
        Me.HScrollBar3.Size = New System.Drawing.Size(30, 29)
        Me.HScrollBar3.TabIndex = 100
        '
        'HScrollBar4
        '
        Me.HScrollBar4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar4.LargeChange = 1
        Me.HScrollBar4.Location = New System.Drawing.Point(599, 51)
        Me.HScrollBar4.Maximum = 50
        Me.HScrollBar4.Minimum = -50
        Me.HScrollBar4.Name = "HScrollBar4"
        Me.HScrollBar4.Size = New System.Drawing.Size(30, 29)
        Me.HScrollBar4.TabIndex = 99
        '
        'HScrollBar5
        '
        Me.HScrollBar5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar5.LargeChange = 1
        Me.HScrollBar5.Location = New System.Drawing.Point(599, 83)
        Me.HScrollBar5.Maximum = 50
        Me.HScrollBar5.Minimum = -50
        Me.HScrollBar5.Name = "HScrollBar5"
        Me.HScrollBar5.Size = New System.Drawing.Size(30, 29)
        Me.HScrollBar5.TabIndex = 98
        '
        'HScrollBar6
        '
        Me.HScrollBar6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar6.LargeChange = 1
        Me.HScrollBar6.Location = New System.Drawing.Point(599, 115)
        Me.HScrollBar6.Maximum = 50
        Me.HScrollBar6.Minimum = -50
        Me.HScrollBar6.Name = "HScrollBar6"
        Me.HScrollBar6.Size = New System.Drawing.Size(30, 29)
        Me.HScrollBar6.TabIndex = 97
        '
        'HScrollBar7
        '
        Me.HScrollBar7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar7.LargeChange = 1
        Me.HScrollBar7.Location = New System.Drawing.Point(495, 115)
        Me.HScrollBar7.Maximum = 250
        Me.HScrollBar7.Name = "HScrollBar7"
        Me.HScrollBar7.Size = New System.Drawing.Size(30, 29)
        Me.HScrollBar7.TabIndex = 96
        '
        'HScrollBar8
        '
        Me.HScrollBar8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar8.LargeChange = 1
        Me.HScrollBar8.Location = New System.Drawing.Point(495, 83)
        Me.HScrollBar8.Maximum = 250
        Me.HScrollBar8.Name = "HScrollBar8"
        Me.HScrollBar8.Size = New System.Drawing.Size(30, 29)
        Me.HScrollBar8.TabIndex = 95
        '
        'HScrollBar9
        '
        Me.HScrollBar9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar9.LargeChange = 1
        Me.HScrollBar9.Location = New System.Drawing.Point(495, 51)
        Me.HScrollBar9.Maximum = 250
        Me.HScrollBar9.Name = "HScrollBar9"
        Me.HScrollBar9.Size = New System.Drawing.Size(30, 29)
        Me.HScrollBar9.TabIndex = 94
        '
        'HScrollBar10
        '
        Me.HScrollBar10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.HScrollBar10.LargeChange = 1
        Me.HScrollBar10.Location = New System.Drawing.Point(495, 19)
        Me.HScrollBar10.Maximum = 250
        Me.HScrollBar10.Name = "HScrollBar10"
        Me.HScrollBar10.Size = New System.Drawing.Size(30, 29)
        Me.HScrollBar10.TabIndex = 93
        '
        'TextBox3
        '
        Me.TextBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(556, 116)
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(43, 26)
        Me.TextBox3.TabIndex = 84
        Me.TextBox3.Text = "0"
        '
        'TextBox4
        '
        Me.TextBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(556, 84)
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(43, 26)
        Me.TextBox4.TabIndex = 83
        Me.TextBox4.Text = "0"
        '
        'TextBox5
        '
        Me.TextBox5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox5.Location = New System.Drawing.Point(556, 52)
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(43, 26)
        Me.TextBox5.TabIndex = 82
        Me.TextBox5.Text = "0"
        '
        'TextBox6
        '
        Me.TextBox6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox6.Location = New System.Drawing.Point(556, 20)
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Size = New System.Drawing.Size(43, 26)
        Me.TextBox6.TabIndex = 81
        Me.TextBox6.Text = "0"
        '
        'TextBox7
        '
        Me.TextBox7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox7.BackColor = System.Drawing.Color.White
        Me.TextBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox7.Location = New System.Drawing.Point(451, 116)
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.Size = New System.Drawing.Size(44, 26)
        Me.TextBox7.TabIndex = 79
        Me.TextBox7.Text = "0,0"
        '
        'TextBox8
        '
        Me.TextBox8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox8.BackColor = System.Drawing.Color.White
        Me.TextBox8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox8.Location = New System.Drawing.Point(451, 84)
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Size = New System.Drawing.Size(44, 26)
        Me.TextBox8.TabIndex = 77
        Me.TextBox8.Text = "0,0"
        '
        'TextBox9
        '
        Me.TextBox9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox9.BackColor = System.Drawing.Color.White
        Me.TextBox9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox9.Location = New System.Drawing.Point(451, 52)
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.Size = New System.Drawing.Size(44, 26)
        Me.TextBox9.TabIndex = 75
        Me.TextBox9.Text = "0,0"
        '
        'TextBox10
        '
        Me.TextBox10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextBox10.BackColor = System.Drawing.Color.White
        Me.TextBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox10.Location = New System.Drawing.Point(451, 20)
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.Size = New System.Drawing.Size(44, 26)
        Me.TextBox10.TabIndex = 73
        Me.TextBox10.Text = "0,0"
        '
        'Label6
        '
        Me.Label6.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.BackColor = System.Drawing.Color.Black
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.White
        Me.Label6.Location = New System.Drawing.Point(525, 120)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(32, 20)
        Me.Label6.TabIndex = 88
        Me.Label6.Text = "ms"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Blue
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(525, 88)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(32, 20)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "ms"
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(525, 56)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 20)
        Me.Label8.TabIndex = 86
        Me.Label8.Text = "ms"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.BackColor = System.Drawing.Color.Yellow
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(525, 23)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 20)
        Me.Label9.TabIndex = 85
        Me.Label9.Text = "ms"
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.BackColor = System.Drawing.Color.Black
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.White
        Me.Label10.Location = New System.Drawing.Point(629, 120)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(24, 20)
        Me.Label10.TabIndex = 92
        Me.Label10.Text = "%"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.BackColor = System.Drawing.Color.Blue
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(629, 87)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(24, 20)
        Me.Label11.TabIndex = 91
        Me.Label11.Text = "%"
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(629, 54)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 20)
        Me.Label12.TabIndex = 90
        Me.Label12.Text = "%"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.BackColor = System.Drawing.Color.Yellow
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(629, 23)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 20)
        Me.Label13.TabIndex = 89
        Me.Label13.Text = "%"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.BackColor = System.Drawing.Color.Yellow
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(426, 19)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(228, 29)
        Me.Label14.TabIndex = 74
        Me.Label14.Text = "A"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(426, 51)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(228, 29)
        Me.Label15.TabIndex = 103
        Me.Label15.Text = "B"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label16.BackColor = System.Drawing.Color.Blue
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(426, 83)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(228, 29)
        Me.Label16.TabIndex = 104
        Me.Label16.Text = "C"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.BackColor = System.Drawing.Color.Black
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.White
        Me.Label17.Location = New System.Drawing.Point(426, 115)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(228, 29)
        Me.Label17.TabIndex = 105
        Me.Label17.Text = "D"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'RentaDex_InjCurveEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClientSize = New System.Drawing.Size(783, 367)
        Me.Controls.Add(Me.Button9)
        Me.Controls.Add(Me.Label65)
        Me.Controls.Add(Me.TJLAB)
        Me.Controls.Add(Me.Label69)
        Me.Controls.Add(Me.Button7)
        Me.Controls.Add(Me.Button8)
        Me.Controls.Add(Me.Label39)
        Me.Controls.Add(Me.lambda)
        Me.Controls.Add(Me.Label48)
        Me.Controls.Add(Me.Label49)
        Me.Controls.Add(Me.TJ)
        Me.Controls.Add(Me.RPM)
        Me.Controls.Add(Me.MAP)
        Me.Controls.Add(Me.Label50)
        Me.Controls.Add(Me.TabControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MinimizeBox = False
        Me.Name = "RentaDex_InjCurveEditor"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RentaDex_InjCurveEditor"
        CType(Me.Mappagas, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        CType(Me.POINTGRID, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
End Class

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MatrixTrim
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle13 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim SeriesAttributes1 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim SeriesAttributes10 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes11 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes12 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes13 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes14 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes15 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes16 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes17 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes18 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes19 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes2 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim SeriesAttributes20 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes21 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes22 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes23 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes24 As SysaVo.ChartFX.SeriesAttributes
        Dim SeriesAttributes3 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim SeriesAttributes4 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim SeriesAttributes5 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim SeriesAttributes6 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim SeriesAttributes7 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim SeriesAttributes8 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        Dim SeriesAttributes9 As SysaVo.ChartFX.SeriesAttributes = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes10 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes11 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes12 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes13 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes14 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes15 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes16 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes17 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes18 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes19 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes20 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes21 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes22 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes23 = New SysaVo.ChartFX.SeriesAttributes()
        SeriesAttributes24 = New SysaVo.ChartFX.SeriesAttributes()
        DataGridViewCellStyle1 = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle2 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.Mappa = New System.Windows.Forms.DataGridView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.Chart1 = New SysaVo.ChartFX.Chart()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.psirpm_box = New System.Windows.Forms.GroupBox()
        Me.irpmen = New System.Windows.Forms.CheckBox()
        Me.psirpm = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.TJLAB = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.RPM = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.MAP = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.SaveFile = New System.Windows.Forms.SaveFileDialog()
        Me.OpenFile = New System.Windows.Forms.OpenFileDialog()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Column23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Column10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        CType(Me.Mappa, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.psirpm_box.SuspendLayout()
        CType(Me.psirpm, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(836, 486)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.Mappa)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(828, 460)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Tag = "grid"
        Me.TabPage1.Text = "Grid"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'Mappa
        '
        Me.Mappa.AccessibleRole = System.Windows.Forms.AccessibleRole.None
        Me.Mappa.AllowUserToAddRows = False
        Me.Mappa.AllowUserToDeleteRows = False
        Me.Mappa.AllowUserToResizeColumns = False
        Me.Mappa.AllowUserToResizeRows = False
        DataGridViewCellStyle9.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle9.BackColor = System.Drawing.Color.WhiteSmoke
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle9.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle9.Format = "N0"
        DataGridViewCellStyle9.NullValue = "0"
        DataGridViewCellStyle9.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappa.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle9
        Me.Mappa.BackgroundColor = System.Drawing.Color.WhiteSmoke
        Me.Mappa.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        DataGridViewCellStyle10.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle10.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        DataGridViewCellStyle10.Format = "N1"
        DataGridViewCellStyle10.NullValue = "0,0"
        DataGridViewCellStyle10.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle10.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle10.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappa.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle10
        Me.Mappa.ColumnHeadersHeight = 20
        Me.Mappa.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.Mappa.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column23, Me.Column22, Me.Column21, Me.Column20, Me.Column19, Me.Column18, Me.Column17, Me.Column16, Me.Column15, Me.Column14, Me.Column13, Me.Column12, Me.Column11, Me.Column9, Me.Column8, Me.Column7, Me.Column6, Me.Column24, Me.Column5, Me.Column4, Me.Column3, Me.Column2, Me.Column1, Me.Column10})
        Me.Mappa.Cursor = System.Windows.Forms.Cursors.IBeam
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.Color.GhostWhite
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle11.ForeColor = System.Drawing.Color.Navy
        DataGridViewCellStyle11.Format = "0.0,;0.0,"
        DataGridViewCellStyle11.NullValue = "0,0"
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappa.DefaultCellStyle = DataGridViewCellStyle11
        Me.Mappa.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Mappa.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnKeystroke
        Me.Mappa.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        Me.Mappa.GridColor = System.Drawing.Color.WhiteSmoke
        Me.Mappa.Location = New System.Drawing.Point(3, 3)
        Me.Mappa.Name = "Mappa"
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle12.BackColor = System.Drawing.Color.MidnightBlue
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!)
        DataGridViewCellStyle12.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.Color.Blue
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappa.RowHeadersDefaultCellStyle = DataGridViewCellStyle12
        Me.Mappa.RowHeadersWidth = 100
        Me.Mappa.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        DataGridViewCellStyle13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle13.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle13.Format = "N0"
        DataGridViewCellStyle13.NullValue = "0"
        DataGridViewCellStyle13.SelectionBackColor = System.Drawing.Color.DodgerBlue
        DataGridViewCellStyle13.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappa.RowsDefaultCellStyle = DataGridViewCellStyle13
        Me.Mappa.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Mappa.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.DodgerBlue
        Me.Mappa.RowTemplate.DefaultCellStyle.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappa.RowTemplate.DividerHeight = 1
        Me.Mappa.RowTemplate.Height = 18
        Me.Mappa.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Mappa.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Mappa.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.Mappa.ShowCellToolTips = False
        Me.Mappa.Size = New System.Drawing.Size(822, 454)
        Me.Mappa.TabIndex = 2
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.Chart1)
        Me.TabPage2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(828, 460)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Tag = "chart"
        Me.TabPage2.Text = "Chart"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'Chart1
        '
        Me.Chart1.AllowEdit = False
        Me.Chart1.AngleX = 20
        Me.Chart1.AngleY = 45
        Me.Chart1.AxesStyle = SysaVo.ChartFX.AxesStyle.Simple
        Me.Chart1.AxisX.LabelAngle = CType(25, Short)
        Me.Chart1.AxisX.LabelsFormat.Decimals = 2
        Me.Chart1.AxisX.LabelsFormat.Format = SysaVo.ChartFX.AxisFormat.General
        Me.Chart1.AxisX.LabelValue = 0.05R
        Me.Chart1.AxisX.Max = 28.0R
        Me.Chart1.AxisX.Min = 4.0R
        Me.Chart1.AxisX.Step = 1.0R
        Me.Chart1.AxisX.Title.Font = New System.Drawing.Font("Arial", 5.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart1.AxisX.Title.Text = "MAP"
        Me.Chart1.AxisY.Font = New System.Drawing.Font("Arial", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Chart1.AxisY.Gridlines = True
        Me.Chart1.AxisY.LabelsFormat.Decimals = 0
        Me.Chart1.AxisY.LabelsFormat.Format = SysaVo.ChartFX.AxisFormat.Number
        Me.Chart1.AxisY.LabelValue = 0.01R
        Me.Chart1.AxisY.Max = 50.0R
        Me.Chart1.AxisY.Min = -50.0R
        Me.Chart1.AxisY.Step = 10.0R
        Me.Chart1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Chart1.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Chart1.Chart3D = True
        Me.Chart1.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.Chart1.Enabled = False
        Me.Chart1.Gallery = SysaVo.ChartFX.Gallery.Surface
        CType(Me.Chart1.GalleryObj, SysaVo.ChartFX.GalleryObj.Surface).ShowBorders = True
        Me.Chart1.ImeMode = System.Windows.Forms.ImeMode.Off
        Me.Chart1.InsideColor = System.Drawing.Color.WhiteSmoke
        Me.Chart1.Location = New System.Drawing.Point(0, 0)
        Me.Chart1.MarkerShape = SysaVo.ChartFX.MarkerShape.None
        Me.Chart1.MultipleColors = True
        Me.Chart1.Name = "Chart1"
        Me.Chart1.NSeries = 0
        Me.Chart1.NValues = 0
        Me.Chart1.Perspective = 20
        Me.Chart1.Scheme = SysaVo.ChartFX.Scheme.Metallic
        SeriesAttributes1.AlternateColor = System.Drawing.Color.Lime
        SeriesAttributes1.Color = System.Drawing.Color.Green
        SeriesAttributes1.LineWidth = CType(0, Short)
        Me.Chart1.Series.AddRange(New SysaVo.ChartFX.SeriesAttributes() {SeriesAttributes1, SeriesAttributes2, SeriesAttributes3, SeriesAttributes4, SeriesAttributes5, SeriesAttributes6, SeriesAttributes7, SeriesAttributes8, SeriesAttributes9, SeriesAttributes10, SeriesAttributes11, SeriesAttributes12, SeriesAttributes13, SeriesAttributes14, SeriesAttributes15, SeriesAttributes16, SeriesAttributes17, SeriesAttributes18, SeriesAttributes19, SeriesAttributes20, SeriesAttributes21, SeriesAttributes22, SeriesAttributes23, SeriesAttributes24})
        Me.Chart1.SerLegBoxObj.Alignment = SysaVo.ChartFX.ToolAlignment.Near
        Me.Chart1.SerLegBoxObj.AutoSize = False
        Me.Chart1.SerLegBoxObj.Height = 0
        Me.Chart1.SerLegBoxObj.ToolBorder = SysaVo.ChartFX.ToolBorder.Shaded
        Me.Chart1.SerLegBoxObj.Width = 0
        Me.Chart1.Size = New System.Drawing.Size(825, 466)
        Me.Chart1.TabIndex = 0
        Me.Chart1.View3D = True
        Me.Chart1.View3DDepth = 60
        Me.Chart1.View3DLight = SysaVo.ChartFX.Shadow.Left
        Me.Chart1.Volume = CType(100, Short)
        Me.Chart1.WallWidth = 5
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.psirpm_box)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label65)
        Me.GroupBox1.Controls.Add(Me.Button4)
        Me.GroupBox1.Controls.Add(Me.TJLAB)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.Label69)
        Me.GroupBox1.Controls.Add(Me.Button3)
        Me.GroupBox1.Controls.Add(Me.Button1)
        Me.GroupBox1.Controls.Add(Me.Label49)
        Me.GroupBox1.Controls.Add(Me.RPM)
        Me.GroupBox1.Controls.Add(Me.Button2)
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.MAP)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CheckBox1)
        Me.GroupBox1.Location = New System.Drawing.Point(5, 486)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(832, 80)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'psirpm_box
        '
        Me.psirpm_box.Controls.Add(Me.irpmen)
        Me.psirpm_box.Controls.Add(Me.psirpm)
        Me.psirpm_box.Location = New System.Drawing.Point(386, 15)
        Me.psirpm_box.Name = "psirpm_box"
        Me.psirpm_box.Size = New System.Drawing.Size(85, 50)
        Me.psirpm_box.TabIndex = 114
        Me.psirpm_box.TabStop = False
        Me.psirpm_box.Tag = "irpms"
        Me.psirpm_box.Text = "IRPM Speed"
        '
        'irpmen
        '
        Me.irpmen.AutoSize = True
        Me.irpmen.Location = New System.Drawing.Point(8, 22)
        Me.irpmen.Name = "irpmen"
        Me.irpmen.Size = New System.Drawing.Size(15, 14)
        Me.irpmen.TabIndex = 50
        Me.irpmen.UseVisualStyleBackColor = True
        '
        'psirpm
        '
        Me.psirpm.BackColor = System.Drawing.Color.White
        Me.psirpm.Enabled = False
        Me.psirpm.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.psirpm.ForeColor = System.Drawing.Color.Navy
        Me.psirpm.Location = New System.Drawing.Point(26, 17)
        Me.psirpm.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.psirpm.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.psirpm.Name = "psirpm"
        Me.psirpm.Size = New System.Drawing.Size(54, 24)
        Me.psirpm.TabIndex = 49
        Me.psirpm.TabStop = False
        Me.psirpm.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.psirpm.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label2.Location = New System.Drawing.Point(297, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 22)
        Me.Label2.TabIndex = 113
        Me.Label2.Text = "TRIMMER"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label3.Location = New System.Drawing.Point(294, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(91, 60)
        Me.Label3.TabIndex = 112
        Me.Label3.Text = "0.00"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label65.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label65.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label65.Location = New System.Drawing.Point(9, 15)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(84, 22)
        Me.Label65.TabIndex = 110
        Me.Label65.Text = "TInj (ms)"
        '
        'Button4
        '
        Me.Button4.Image = My.Resources.Resources.Fileopen
        Me.Button4.Location = New System.Drawing.Point(541, 20)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(68, 47)
        Me.Button4.TabIndex = 8
        Me.Button4.UseVisualStyleBackColor = True
        '
        'TJLAB
        '
        Me.TJLAB.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.TJLAB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.TJLAB.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TJLAB.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.TJLAB.Location = New System.Drawing.Point(6, 12)
        Me.TJLAB.Name = "TJLAB"
        Me.TJLAB.Size = New System.Drawing.Size(91, 60)
        Me.TJLAB.TabIndex = 109
        Me.TJLAB.Text = "00.0"
        Me.TJLAB.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Button5
        '
        Me.Button5.Image = My.Resources.Resources.filesave
        Me.Button5.Location = New System.Drawing.Point(612, 20)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(68, 47)
        Me.Button5.TabIndex = 7
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Label69
        '
        Me.Label69.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label69.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label69.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label69.Location = New System.Drawing.Point(106, 16)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(84, 22)
        Me.Label69.TabIndex = 111
        Me.Label69.Text = "RPM"
        '
        'Button3
        '
        Me.Button3.Image = My.Resources.Resources.Readecu1
        Me.Button3.Location = New System.Drawing.Point(686, 20)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(68, 47)
        Me.Button3.TabIndex = 6
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Image = My.Resources.Resources.Writeecu
        Me.Button1.Location = New System.Drawing.Point(757, 20)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 47)
        Me.Button1.TabIndex = 5
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.Label49.Location = New System.Drawing.Point(203, 14)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(84, 22)
        Me.Label49.TabIndex = 106
        Me.Label49.Text = "MAP (bar)"
        '
        'RPM
        '
        Me.RPM.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.RPM.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.RPM.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RPM.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.RPM.Location = New System.Drawing.Point(103, 12)
        Me.RPM.Name = "RPM"
        Me.RPM.Size = New System.Drawing.Size(91, 60)
        Me.RPM.TabIndex = 103
        Me.RPM.Text = "0000"
        Me.RPM.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(473, 20)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(63, 47)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Reset"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(51, 47)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(51, 20)
        Me.TextBox1.TabIndex = 1
        Me.TextBox1.Text = "3"
        Me.TextBox1.Visible = False
        '
        'MAP
        '
        Me.MAP.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MAP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MAP.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MAP.ForeColor = System.Drawing.Color.DeepSkyBlue
        Me.MAP.Location = New System.Drawing.Point(200, 11)
        Me.MAP.Name = "MAP"
        Me.MAP.Size = New System.Drawing.Size(91, 60)
        Me.MAP.TabIndex = 105
        Me.MAP.Text = "0.00"
        Me.MAP.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 50)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(29, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Area"
        Me.Label1.Visible = False
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(9, 19)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(84, 17)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Interpolation"
        Me.CheckBox1.UseVisualStyleBackColor = True
        Me.CheckBox1.Visible = False
        '
        'SaveFile
        '
        Me.SaveFile.SupportMultiDottedExtensions = True
        '
        'OpenFile
        '
        Me.OpenFile.SupportMultiDottedExtensions = True
        '
        'Column23
        '
        Me.Column23.HeaderText = "0,20"
        Me.Column23.Name = "Column23"
        Me.Column23.Width = 30
        '
        'Column22
        '
        Me.Column22.HeaderText = "0,25"
        Me.Column22.Name = "Column22"
        Me.Column22.Width = 30
        '
        'Column21
        '
        Me.Column21.HeaderText = "0,30"
        Me.Column21.Name = "Column21"
        Me.Column21.Width = 30
        '
        'Column20
        '
        Me.Column20.HeaderText = "0,35"
        Me.Column20.Name = "Column20"
        Me.Column20.Width = 30
        '
        'Column19
        '
        Me.Column19.HeaderText = "0,40"
        Me.Column19.Name = "Column19"
        Me.Column19.Width = 30
        '
        'Column18
        '
        Me.Column18.HeaderText = "0,45"
        Me.Column18.Name = "Column18"
        Me.Column18.Width = 30
        '
        'Column17
        '
        Me.Column17.HeaderText = "0,50"
        Me.Column17.Name = "Column17"
        Me.Column17.Width = 30
        '
        'Column16
        '
        Me.Column16.HeaderText = "0,55"
        Me.Column16.Name = "Column16"
        Me.Column16.Width = 30
        '
        'Column15
        '
        Me.Column15.HeaderText = "0,60"
        Me.Column15.Name = "Column15"
        Me.Column15.Width = 30
        '
        'Column14
        '
        Me.Column14.HeaderText = "0,65"
        Me.Column14.Name = "Column14"
        Me.Column14.Width = 30
        '
        'Column13
        '
        Me.Column13.HeaderText = "0,70"
        Me.Column13.Name = "Column13"
        Me.Column13.Width = 30
        '
        'Column12
        '
        Me.Column12.HeaderText = "0,75"
        Me.Column12.Name = "Column12"
        Me.Column12.Width = 30
        '
        'Column11
        '
        Me.Column11.HeaderText = "0,80"
        Me.Column11.Name = "Column11"
        Me.Column11.Width = 30
        '
        'Column9
        '
        Me.Column9.DividerWidth = 1
        Me.Column9.HeaderText = "0,85"
        Me.Column9.MaxInputLength = 3
        Me.Column9.Name = "Column9"
        Me.Column9.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column9.Width = 30
        '
        'Column8
        '
        Me.Column8.DividerWidth = 1
        Me.Column8.HeaderText = "0,90"
        Me.Column8.MaxInputLength = 3
        Me.Column8.Name = "Column8"
        Me.Column8.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column8.Width = 30
        '
        'Column7
        '
        Me.Column7.DividerWidth = 1
        Me.Column7.HeaderText = "0,95"
        Me.Column7.MaxInputLength = 3
        Me.Column7.Name = "Column7"
        Me.Column7.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column7.Width = 30
        '
        'Column6
        '
        Me.Column6.DividerWidth = 1
        Me.Column6.HeaderText = "1,00"
        Me.Column6.MaxInputLength = 3
        Me.Column6.Name = "Column6"
        Me.Column6.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column6.Width = 30
        '
        'Column24
        '
        Me.Column24.HeaderText = "1,05"
        Me.Column24.Name = "Column24"
        Me.Column24.Width = 30
        '
        'Column5
        '
        Me.Column5.DividerWidth = 1
        Me.Column5.HeaderText = "1,10"
        Me.Column5.MaxInputLength = 3
        Me.Column5.Name = "Column5"
        Me.Column5.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column5.Width = 30
        '
        'Column4
        '
        Me.Column4.DividerWidth = 1
        Me.Column4.HeaderText = "1,15"
        Me.Column4.MaxInputLength = 3
        Me.Column4.Name = "Column4"
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column4.Width = 30
        '
        'Column3
        '
        Me.Column3.DividerWidth = 1
        Me.Column3.HeaderText = "1,20"
        Me.Column3.MaxInputLength = 3
        Me.Column3.Name = "Column3"
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column3.Width = 30
        '
        'Column2
        '
        Me.Column2.DividerWidth = 1
        Me.Column2.HeaderText = "1,25"
        Me.Column2.MaxInputLength = 3
        Me.Column2.Name = "Column2"
        Me.Column2.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column2.Width = 30
        '
        'Column1
        '
        DataGridViewCellStyle1.Format = "0.0"
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle1
        Me.Column1.DividerWidth = 1
        Me.Column1.HeaderText = "1,30"
        Me.Column1.MaxInputLength = 3
        Me.Column1.Name = "Column1"
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.Width = 30
        '
        'Column10
        '
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column10.DividerWidth = 1
        Me.Column10.HeaderText = "1,35"
        Me.Column10.MaxInputLength = 3
        Me.Column10.Name = "Column10"
        Me.Column10.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column10.Width = 30
        '
        'MatrixTrim
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "MatrixTrim"
        Me.Size = New System.Drawing.Size(842, 574)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.Mappa, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.psirpm_box.ResumeLayout(False)
        Me.psirpm_box.PerformLayout()
        CType(Me.psirpm, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents Mappa As System.Windows.Forms.DataGridView
    Friend WithEvents Chart1 As SysaVo.ChartFX.Chart
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents SaveFile As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents TJLAB As System.Windows.Forms.Label
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents RPM As System.Windows.Forms.Label
    Friend WithEvents MAP As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents psirpm_box As System.Windows.Forms.GroupBox
    Friend WithEvents irpmen As System.Windows.Forms.CheckBox
    Friend WithEvents psirpm As System.Windows.Forms.NumericUpDown
    Friend WithEvents Column23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column21 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class

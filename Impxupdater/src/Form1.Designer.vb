<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.Btn_download = New System.Windows.Forms.Button()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.CheckedListBox1 = New System.Windows.Forms.CheckedListBox()
        Me.Btn_check = New System.Windows.Forms.Button()
        Me.Lbl_updates = New System.Windows.Forms.Label()
        Me.Lbl_dim = New System.Windows.Forms.Label()
        Me.Lbl_bytes = New System.Windows.Forms.Label()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.Lbl_dim_tot = New System.Windows.Forms.Label()
        Me.Lbl_bytes_tot = New System.Windows.Forms.Label()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Lbl_numfiles = New System.Windows.Forms.Label()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.Btn_cancel = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Link_lbl = New System.Windows.Forms.LinkLabel()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Btn_download
        '
        Me.Btn_download.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Btn_download.BackColor = System.Drawing.SystemColors.Control
        Me.Btn_download.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_download.Image = CType(resources.GetObject("Btn_download.Image"), System.Drawing.Image)
        Me.Btn_download.Location = New System.Drawing.Point(247, 441)
        Me.Btn_download.Name = "Btn_download"
        Me.Btn_download.Size = New System.Drawing.Size(128, 64)
        Me.Btn_download.TabIndex = 0
        Me.Btn_download.UseVisualStyleBackColor = True
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.ToolStripStatusLabel2, Me.ToolStripStatusLabel3})
        Me.StatusStrip1.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 576)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(794, 22)
        Me.StatusStrip1.TabIndex = 1
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel1.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel1.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(51, 17)
        Me.ToolStripStatusLabel1.Text = "Status:"
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel2.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.ToolStripStatusLabel2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel2.ForeColor = System.Drawing.Color.Lime
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(4, 17)
        '
        'ToolStripStatusLabel3
        '
        Me.ToolStripStatusLabel3.BackColor = System.Drawing.SystemColors.Control
        Me.ToolStripStatusLabel3.BorderSides = CType((((System.Windows.Forms.ToolStripStatusLabelBorderSides.Left Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Top) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Right) _
            Or System.Windows.Forms.ToolStripStatusLabelBorderSides.Bottom), System.Windows.Forms.ToolStripStatusLabelBorderSides)
        Me.ToolStripStatusLabel3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToolStripStatusLabel3.Name = "ToolStripStatusLabel3"
        Me.ToolStripStatusLabel3.Size = New System.Drawing.Size(4, 17)
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 1000
        '
        'CheckedListBox1
        '
        Me.CheckedListBox1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.CheckedListBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckedListBox1.FormattingEnabled = True
        Me.CheckedListBox1.Location = New System.Drawing.Point(113, 95)
        Me.CheckedListBox1.Name = "CheckedListBox1"
        Me.CheckedListBox1.Size = New System.Drawing.Size(572, 139)
        Me.CheckedListBox1.TabIndex = 2
        '
        'Btn_check
        '
        Me.Btn_check.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Btn_check.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_check.Image = CType(resources.GetObject("Btn_check.Image"), System.Drawing.Image)
        Me.Btn_check.Location = New System.Drawing.Point(113, 441)
        Me.Btn_check.Name = "Btn_check"
        Me.Btn_check.Size = New System.Drawing.Size(128, 64)
        Me.Btn_check.TabIndex = 3
        Me.Btn_check.UseVisualStyleBackColor = True
        '
        'Lbl_updates
        '
        Me.Lbl_updates.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_updates.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_updates.Location = New System.Drawing.Point(110, 70)
        Me.Lbl_updates.Name = "Lbl_updates"
        Me.Lbl_updates.Size = New System.Drawing.Size(157, 22)
        Me.Lbl_updates.TabIndex = 4
        Me.Lbl_updates.Text = "Available updates:"
        Me.Lbl_updates.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_dim
        '
        Me.Lbl_dim.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_dim.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_dim.Location = New System.Drawing.Point(110, 261)
        Me.Lbl_dim.Name = "Lbl_dim"
        Me.Lbl_dim.Size = New System.Drawing.Size(157, 22)
        Me.Lbl_dim.TabIndex = 5
        Me.Lbl_dim.Text = "Dimension of file selected:"
        Me.Lbl_dim.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_bytes
        '
        Me.Lbl_bytes.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_bytes.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl_bytes.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_bytes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_bytes.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_bytes.Location = New System.Drawing.Point(113, 283)
        Me.Lbl_bytes.Name = "Lbl_bytes"
        Me.Lbl_bytes.Size = New System.Drawing.Size(197, 22)
        Me.Lbl_bytes.TabIndex = 6
        Me.Lbl_bytes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.ProgressBar1.Location = New System.Drawing.Point(113, 407)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(572, 18)
        Me.ProgressBar1.TabIndex = 7
        '
        'Lbl_dim_tot
        '
        Me.Lbl_dim_tot.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_dim_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_dim_tot.Location = New System.Drawing.Point(110, 315)
        Me.Lbl_dim_tot.Name = "Lbl_dim_tot"
        Me.Lbl_dim_tot.Size = New System.Drawing.Size(200, 22)
        Me.Lbl_dim_tot.TabIndex = 9
        Me.Lbl_dim_tot.Text = "Dimension of files to update:"
        Me.Lbl_dim_tot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_bytes_tot
        '
        Me.Lbl_bytes_tot.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_bytes_tot.BackColor = System.Drawing.SystemColors.Window
        Me.Lbl_bytes_tot.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Lbl_bytes_tot.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Lbl_bytes_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_bytes_tot.Location = New System.Drawing.Point(113, 337)
        Me.Lbl_bytes_tot.Name = "Lbl_bytes_tot"
        Me.Lbl_bytes_tot.Size = New System.Drawing.Size(197, 22)
        Me.Lbl_bytes_tot.TabIndex = 10
        Me.Lbl_bytes_tot.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Lbl_numfiles
        '
        Me.Lbl_numfiles.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Lbl_numfiles.BackColor = System.Drawing.SystemColors.Control
        Me.Lbl_numfiles.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Lbl_numfiles.Location = New System.Drawing.Point(110, 382)
        Me.Lbl_numfiles.Name = "Lbl_numfiles"
        Me.Lbl_numfiles.Size = New System.Drawing.Size(304, 22)
        Me.Lbl_numfiles.TabIndex = 11
        Me.Lbl_numfiles.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(556, 283)
        Me.WebBrowser1.MinimumSize = New System.Drawing.Size(20, 20)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.Size = New System.Drawing.Size(129, 76)
        Me.WebBrowser1.TabIndex = 12
        Me.WebBrowser1.Visible = False
        '
        'Btn_cancel
        '
        Me.Btn_cancel.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Btn_cancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Btn_cancel.Image = CType(resources.GetObject("Btn_cancel.Image"), System.Drawing.Image)
        Me.Btn_cancel.Location = New System.Drawing.Point(381, 441)
        Me.Btn_cancel.Name = "Btn_cancel"
        Me.Btn_cancel.Size = New System.Drawing.Size(128, 64)
        Me.Btn_cancel.TabIndex = 13
        Me.Btn_cancel.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(517, 441)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(168, 64)
        Me.PictureBox1.TabIndex = 14
        Me.PictureBox1.TabStop = False
        '
        'Link_lbl
        '
        Me.Link_lbl.ActiveLinkColor = System.Drawing.Color.DodgerBlue
        Me.Link_lbl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Link_lbl.LinkColor = System.Drawing.Color.DodgerBlue
        Me.Link_lbl.Location = New System.Drawing.Point(327, 529)
        Me.Link_lbl.Name = "Link_lbl"
        Me.Link_lbl.Size = New System.Drawing.Size(140, 26)
        Me.Link_lbl.TabIndex = 15
        Me.Link_lbl.TabStop = True
        Me.Link_lbl.Text = "Updates report"
        Me.Link_lbl.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(794, 598)
        Me.Controls.Add(Me.Link_lbl)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Btn_cancel)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.Lbl_numfiles)
        Me.Controls.Add(Me.Lbl_bytes_tot)
        Me.Controls.Add(Me.Lbl_dim_tot)
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Lbl_bytes)
        Me.Controls.Add(Me.Lbl_dim)
        Me.Controls.Add(Me.Lbl_updates)
        Me.Controls.Add(Me.Btn_check)
        Me.Controls.Add(Me.CheckedListBox1)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.Btn_download)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Impxupdater"
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Btn_download As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabel2 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents CheckedListBox1 As System.Windows.Forms.CheckedListBox
    Friend WithEvents Btn_check As System.Windows.Forms.Button
    Friend WithEvents Lbl_updates As System.Windows.Forms.Label
    Friend WithEvents Lbl_dim As System.Windows.Forms.Label
    Friend WithEvents Lbl_bytes As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Lbl_dim_tot As System.Windows.Forms.Label
    Friend WithEvents Lbl_bytes_tot As System.Windows.Forms.Label
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Lbl_numfiles As System.Windows.Forms.Label
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Btn_cancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Link_lbl As System.Windows.Forms.LinkLabel

End Class

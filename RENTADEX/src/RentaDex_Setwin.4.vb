Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

#Region " Codice generato da Progettazione Windows Form "

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(RentaDex_Setwin))
        GroupBox25.Text = "Avvio"
        '
        'MatrixIntModerator
        '
        MatrixIntModerator.Controls.Add(Label104)
        MatrixIntModerator.Controls.Add(PictureBox4)
        MatrixIntModerator.Controls.Add(Label103)
        MatrixIntModerator.Controls.Add(ButtonSubmitPWMatrint)
        MatrixIntModerator.Controls.Add(MaskedTextBox2)
        MatrixIntModerator.Controls.Add(PictureBox3)
        MatrixIntModerator.Location = New System.Drawing.Point(126, 86)
        MatrixIntModerator.Name = "MatrixIntModerator"
        MatrixIntModerator.Size = New System.Drawing.Size(273, 77)
        MatrixIntModerator.TabIndex = 64
        MatrixIntModerator.TabStop = False
        MatrixIntModerator.Tag = "MatrintModerator"
        MatrixIntModerator.Text = "Moderatore MatrixInt"
        MatrixIntModerator.Visible = False
        '
        'Label104
        '
        Label104.AutoSize = True
        Label104.Location = New System.Drawing.Point(34, 18)
        Label104.Name = "Label104"
        Label104.Size = New System.Drawing.Size(37, 13)
        Label104.TabIndex = 65
        Label104.Tag = "status"
        Label104.Text = "Status"
        '
        'PictureBox4
        '
        PictureBox4.BackColor = System.Drawing.Color.Transparent
        PictureBox4.Image = CType(resources.GetObject("PictureBox4.Image"), System.Drawing.Image)
        PictureBox4.Location = New System.Drawing.Point(16, 17)
        PictureBox4.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        PictureBox4.Name = "PictureBox4"
        PictureBox4.Size = New System.Drawing.Size(14, 13)
        PictureBox4.TabIndex = 64
        PictureBox4.TabStop = False
        '
        'Label103
        '
        Label103.AutoSize = True
        Label103.Location = New System.Drawing.Point(13, 32)
        Label103.Name = "Label103"
        Label103.Size = New System.Drawing.Size(53, 13)
        Label103.TabIndex = 2
        Label103.Text = "Password"
        '
        'ButtonSubmitPWMatrint
        '
        ButtonSubmitPWMatrint.Location = New System.Drawing.Point(194, 45)
        ButtonSubmitPWMatrint.Name = "ButtonSubmitPWMatrint"
        ButtonSubmitPWMatrint.Size = New System.Drawing.Size(70, 26)
        ButtonSubmitPWMatrint.TabIndex = 1
        ButtonSubmitPWMatrint.Text = "Submit"
        ButtonSubmitPWMatrint.UseVisualStyleBackColor = True
        '
        'MaskedTextBox2
        '
        MaskedTextBox2.Location = New System.Drawing.Point(13, 48)
        MaskedTextBox2.Name = "MaskedTextBox2"
        MaskedTextBox2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        MaskedTextBox2.Size = New System.Drawing.Size(168, 20)
        MaskedTextBox2.TabIndex = 0
        '
        'PictureBox3
        '
        PictureBox3.BackColor = System.Drawing.Color.Transparent
        PictureBox3.Image = CType(resources.GetObject("PictureBox3.Image"), System.Drawing.Image)
        PictureBox3.Location = New System.Drawing.Point(222, 2)
        PictureBox3.Margin = New System.Windows.Forms.Padding(1, 0, 1, 1)
        PictureBox3.Name = "PictureBox3"
        PictureBox3.Size = New System.Drawing.Size(47, 45)
        PictureBox3.TabIndex = 64
        PictureBox3.TabStop = False
        '
        'cbckfw
        '
        cbckfw.AutoSize = True
        cbckfw.Location = New System.Drawing.Point(13, 122)
        cbckfw.Name = "cbckfw"
        cbckfw.Size = New System.Drawing.Size(263, 17)
        cbckfw.TabIndex = 3
        cbckfw.Tag = "StartupFirmUp"
        cbckfw.Text = "Verifica se è disponibile un firmware più aggiornato"
        cbckfw.UseVisualStyleBackColor = True
        cbckfw.Visible = False
        '
        'cbtcsu
        '
        cbtcsu.AutoSize = True
        cbtcsu.Location = New System.Drawing.Point(13, 92)
        cbtcsu.Name = "cbtcsu"
        cbtcsu.Size = New System.Drawing.Size(181, 17)
        cbtcsu.TabIndex = 2
        cbtcsu.Tag = "StartupErrorCheck"
        cbtcsu.Text = "Verifica gli errori presenti all'avvio"
        cbtcsu.UseVisualStyleBackColor = True
        cbtcsu.Visible = False
        '
        'CheckBox8
        '
        CheckBox8.AutoSize = True
        CheckBox8.Location = New System.Drawing.Point(13, 31)
        CheckBox8.Name = "CheckBox8"
        CheckBox8.Size = New System.Drawing.Size(190, 17)
        CheckBox8.TabIndex = 0
        CheckBox8.Tag = "StartupAutoConnect"
        CheckBox8.Text = "Connetti automaticamente all'avvio"
        CheckBox8.UseVisualStyleBackColor = True
        '
        'CheckBox9
        '
        CheckBox9.AutoSize = True
        CheckBox9.Location = New System.Drawing.Point(13, 62)
        CheckBox9.Name = "CheckBox9"
        CheckBox9.Size = New System.Drawing.Size(299, 17)
        CheckBox9.TabIndex = 1
        CheckBox9.Tag = "ConnectByLastPort"
        CheckBox9.Text = "Connetti direttamente la porta utilizzata nell'ultima sessione"
        CheckBox9.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Timer1.Interval = 125
        '
        'OpenFile
        '
        OpenFile.SupportMultiDottedExtensions = True
        '
        'Timer2
        '
        Timer2.Interval = 125
        '
        'load_frame
        '
        load_frame.BackColor = System.Drawing.Color.LightSlateGray
        load_frame.Controls.Add(LogoBox)
        load_frame.Location = New System.Drawing.Point(0, -2)
        load_frame.Name = "load_frame"
        load_frame.Size = New System.Drawing.Size(462, 461)
        load_frame.TabIndex = 83
        load_frame.TabStop = False
        '
        'LogoBox
        '
        LogoBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        LogoBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        LogoBox.Location = New System.Drawing.Point(129, 203)
        LogoBox.Margin = New System.Windows.Forms.Padding(0)
        LogoBox.Name = "LogoBox"
        LogoBox.Padding = New System.Windows.Forms.Padding(4)
        LogoBox.Size = New System.Drawing.Size(203, 88)
        LogoBox.TabIndex = 35
        LogoBox.TabStop = False
        '
        'ButtonRES
        '
        ButtonRES.AccessibleName = "OpenFileButton"
        ButtonRES.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        ButtonRES.BackColor = System.Drawing.Color.WhiteSmoke
        ButtonRES.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        ButtonRES.Location = New System.Drawing.Point(299, 12)
        ButtonRES.Margin = New System.Windows.Forms.Padding(3, 0, 1, 1)
        ButtonRES.Name = "ButtonRES"
        ButtonRES.Size = New System.Drawing.Size(56, 35)
        ButtonRES.TabIndex = 54
        ButtonRES.Tag = "CFGRESTORE"
        ButtonRES.Text = "CFGRESTORE"
        ToolTip1.SetToolTip(ButtonRES, "Carica settaggi in ECU")
        ButtonRES.UseVisualStyleBackColor = False
        ButtonRES.Visible = False
        '
        'RentaDex_Setwin
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Cancel
        Me.ClientSize = New System.Drawing.Size(463, 512)
        Me.ControlBox = False
        Me.Controls.Add(load_frame)
        Me.Controls.Add(GroupBox1)
        Me.Controls.Add(GroupBox2)
        Me.Controls.Add(FrameAppSetup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RentaDex_Setwin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "I6PCS_Setwin"
        GroupBox2.ResumeLayout(False)
        GroupBox1.ResumeLayout(False)
        GroupBox1.PerformLayout()
        BoxSname2.ResumeLayout(False)
        BoxSname3.ResumeLayout(False)
        BoxSname3.PerformLayout()
        BoxSname1.ResumeLayout(False)
        CType(led4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(led3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(led2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(led1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox5.ResumeLayout(False)
        GroupBox14.ResumeLayout(False)
        GroupBox4.ResumeLayout(False)
        CType(TrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        psirpm_box.ResumeLayout(False)
        psirpm_box.PerformLayout()
        CType(psirpm, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox34.ResumeLayout(False)
        CType(TabGrid, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox13.ResumeLayout(False)
        GroupBox32.ResumeLayout(False)
        GroupBox33.ResumeLayout(False)
        GroupBox37.ResumeLayout(False)
        GroupBox36.ResumeLayout(False)
        GroupBox35.ResumeLayout(False)
        GroupBox26.ResumeLayout(False)
        GroupBox26.PerformLayout()
        MenuStrip1.ResumeLayout(False)
        MenuStrip1.PerformLayout()
        GroupBox31.ResumeLayout(False)
        Box_presscom.ResumeLayout(False)
        Box_tempcom.ResumeLayout(False)
        BoxDiagnosi.ResumeLayout(False)
        GroupBox7.ResumeLayout(False)
        GroupBox6.ResumeLayout(False)
        Box_interfaccia.ResumeLayout(False)
        Box_acustico.ResumeLayout(False)
        GroupBox17.ResumeLayout(False)
        GroupBox17.PerformLayout()
        GroupBox16.ResumeLayout(False)
        GroupBox16.PerformLayout()
        GroupBox15.ResumeLayout(False)
        GroupBox15.PerformLayout()
        Box_inj.ResumeLayout(False)
        GroupBox30.ResumeLayout(False)
        GroupBox30.PerformLayout()
        Box_ecuparam.ResumeLayout(False)
        Box_ecuparam.PerformLayout()
        GroupBox3.ResumeLayout(False)
        BoxDatInst.ResumeLayout(False)
        BoxDatInst.PerformLayout()
        Box_livello.ResumeLayout(False)
        Box_livello.PerformLayout()
        GroupBox29.ResumeLayout(False)
        GroupBox29.PerformLayout()
        CType(velox_sign, System.ComponentModel.ISupportInitialize).EndInit()
        boxrid.ResumeLayout(False)
        GroupBox42.ResumeLayout(False)
        GroupBox42.PerformLayout()
        GroupBox11.ResumeLayout(False)
        GroupBox11.PerformLayout()
        GroupBox10.ResumeLayout(False)
        GroupBox10.PerformLayout()
        GroupBox12.ResumeLayout(False)
        GroupBox28.ResumeLayout(False)
        GroupBox27.ResumeLayout(False)
        Box_tempi.ResumeLayout(False)
        BoxCanalizz.ResumeLayout(False)
        GroupBox21.ResumeLayout(False)
        GroupBox21.PerformLayout()
        GroupBox9.ResumeLayout(False)
        GroupBox41.ResumeLayout(False)
        GroupBox41.PerformLayout()
        Configurazione.ResumeLayout(False)
        Configurazione.PerformLayout()
        GroupBox8.ResumeLayout(False)
        GroupBox8.PerformLayout()
        FrameAppSetup.ResumeLayout(False)
        TabControl1.ResumeLayout(False)
        TabPage2.ResumeLayout(False)
        TabControl2.ResumeLayout(False)
        TabPage4.ResumeLayout(False)
        GroupBox39.ResumeLayout(False)
        GroupBox39.PerformLayout()
        GroupBox20.ResumeLayout(False)
        GroupBox20.PerformLayout()
        GroupBox38.ResumeLayout(False)
        GroupBox38.PerformLayout()
        GroupBox24.ResumeLayout(False)
        GroupBox24.PerformLayout()
        TabPage3.ResumeLayout(False)
        TabPage1.ResumeLayout(False)
        GroupBox19.ResumeLayout(False)
        GroupBox40.ResumeLayout(False)
        GroupBox22.ResumeLayout(False)
        GroupBox22.PerformLayout()
        GroupBox23.ResumeLayout(False)
        GroupBox23.PerformLayout()
        CType(PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(l3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(l2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(l1, System.ComponentModel.ISupportInitialize).EndInit()
        GroupBox25.ResumeLayout(False)
        GroupBox25.PerformLayout()
        MatrixIntModerator.ResumeLayout(False)
        MatrixIntModerator.PerformLayout()
        CType(PictureBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        load_frame.ResumeLayout(False)
        CType(LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class

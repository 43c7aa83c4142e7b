Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' One window serves every settings page: this shows the panel, picture and labels of the page
    ''' named by settarget, hides the others, and fills the lists that page reads into. The values
    ''' themselves are read afterwards by leggi_impostazioni.
    ''' </summary>
    Sub inizializza_form_set()
        Dim titolo As String = ""
        Dim pannelli() As Control = {GroupBox5, GroupBox26, Box_presscom, Box_tempcom, BoxDiagnosi, Box_interfaccia, Box_acustico, _
                                     Box_inj, Box_ecuparam, BoxDatInst, Box_livello, boxrid, Box_tempi, BoxCanalizz, _
                                     BoxSname1, BoxSname2, BoxSname3, eplab1, eplab2, eplab3, eplab4, eplab5, eplab6, eplab7, eplab8, eplab9, _
                                     labelmapgas, labelpmin, Labeltmin, Labeltmin4gas, Labelslv, Labelsl1, Labelsl2, Labelsl3, Labelsl4, _
                                     Labelpic1, Labelpic2, Label24, Label96, GroupBox13, GroupBox14, GroupBox34, GroupBox32, psirpm_box, Button13}
        For Each pannello As Control In pannelli
            pannello.Visible = False
        Next
        GroupBox1.Visible = True
        PictureBox1.Visible = True
        Label102.Visible = True
        FrameAppSetup.Visible = False
        ' The sensor page's setup view (Button13) disables the grid the table pages share.
        TabGrid.Enabled = True
        ' leggi_impostazioni hides these for an XLC source; a later ECU page shows them again.
        Button1.Visible = True
        Button2.Visible = True

        Select Case settarget
            Case "ecuparam"
                titolo = "Parametri ECU"
                PictureBox1.Image = My.Resources.grafica_menu.ecu
                Box_ecuparam.Visible = True
                ' The resets of the test and fitting data are for production (FULL mode) only.
                GroupBox3.Visible = ModType = "FULL"
                mostra(eplab1, eplab2, eplab3, eplab4, eplab5, eplab6, eplab7, eplab8)
            Case "datinstall"
                titolo = "Dati installazione"
                PictureBox1.Image = My.Resources.grafica_menu.installazione
                BoxDatInst.Visible = True
                mostra(eplab1, eplab2, eplab3)
            Case "diagnosi"
                titolo = "Diagnosi"
                PictureBox1.Image = My.Resources.grafica_menu.diagnosi
                BoxDiagnosi.Visible = True
                mostra(eplab1)
            Case "comm"
                titolo = "Commutazione"
                PictureBox1.Image = My.Resources.Resources.commutatore
                ' The limits of the temperature and pressure lists come from swapconfig.dll.
                carica_settaggi()
                setload()
                For Each fase As ComboBox In New ComboBox() {ComboF1, ComboF2, ComboF3, ComboF4}
                    loadcombo(fase, 250, 0, 5, 10, False)
                Next
                Box_tempcom.Visible = True
                Box_presscom.Visible = True
                Box_tempi.Visible = True
                mostra(BoxSname2, labelmapgas, labelpmin, Labeltmin, Labeltmin4gas)
            Case "livello"
                titolo = "Sensore di livello"
                PictureBox1.Image = My.Resources.grafica_menu.livello
                Box_livello.Visible = True
                mostra(BoxSname1, Labelslv, Labelsl1, Labelsl2, Labelsl3, Labelsl4)
            Case "ginj"
                titolo = "Iniettore gas"
                PictureBox1.Image = My.Resources.grafica_menu.iniettore_gas
                check_injectors()
                Box_inj.Visible = True
                mostra(Labelpic1, Labelpic2, Label24, eplab9)
            Case "acustico"
                titolo = "Avvisi acustici"
                PictureBox1.Image = My.Resources.grafica_menu.buzzer
                Box_acustico.Visible = True
            Case "canalizz"
                titolo = "Canalizzazione"
                PictureBox1.Image = My.Resources.grafica_menu.canalizzazione
                BoxCanalizz.Visible = True
            Case "ridutt"
                titolo = "Riduttore"
                PictureBox1.Image = My.Resources.grafica_menu.riduttore
                boxrid.Visible = True
            Case "sens"
                titolo = "Sensori"
                ' The tables take the whole window, picture included.
                PictureBox1.Visible = False
                Label102.Visible = False
                GroupBox5.Visible = True
                GroupBox13.Visible = True
                GroupBox14.Visible = True
                GroupBox34.Visible = True
                Button13.Visible = True
                TabgridInit(255)
                ' The sensor files offered by the setup view (Button13) for the four tables.
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                ListBox3.Items.Clear()
                ListBox4.Items.Clear()
                Try
                    ListBox1.Items.AddRange(OttieniFilesDisponibili(Table_path, ".sen_map"))
                    ListBox2.Items.AddRange(OttieniFilesDisponibili(Table_path, ".sen_pgs"))
                    ListBox3.Items.AddRange(OttieniFilesDisponibili(Table_path, ".sen_tem"))
                    ListBox4.Items.AddRange(OttieniFilesDisponibili(Table_path, ".sen_btem"))
                Catch
                End Try
                If ComboBox21.SelectedIndex < 0 Then ComboBox21.SelectedIndex = 0
            Case "CPG", "MapInt", "TempInt", "RPMInt"
                PictureBox1.Visible = False
                Label102.Visible = False
                GroupBox5.Visible = True
                GroupBox14.Visible = True
                GroupBox34.Visible = True
                Select Case settarget
                    Case "CPG"
                        titolo = "Integratore pressione gas"
                        TabgridInitCPG()
                    Case "MapInt"
                        titolo = "Integratore MAP"
                        mapdgInit()
                    Case "TempInt"
                        titolo = "Integratore temperatura gas"
                        tempdgInit()
                    Case "RPMInt"
                        titolo = "Integratore RPM"
                        rpmdgInit()
                        psirpm_box.Visible = True
                End Select
                Reset_TabGrid()
            Case "firmware"
                titolo = "Aggiornamento firmware"
                PictureBox1.Image = My.Resources.grafica_menu.firmware
                GroupBox26.Visible = True
            Case "AppSetup"
                titolo = "Setup applicazione"
                GroupBox1.Visible = False
                FrameAppSetup.Visible = True
                ModTest()
        End Select

        Me.Text = VarApp.nome_applicazione & " - " & titolo
    End Sub

    ''' <summary>
    ''' Shows the labels that sit on the page picture, in front of it.
    ''' </summary>
    Private Sub mostra(ByVal ParamArray etichette() As Control)
        For Each etichetta As Control In etichette
            etichetta.Visible = True
            etichetta.BringToFront()
        Next
    End Sub

    ''' <summary>
    ''' Reads the channel page from the unit, the inverse of set_chann: one combo per petrol and
    ''' gas injector showing the channel that drives it, the channel counts, the bank trimmers,
    ''' the XtraPulse threshold and the cylinders of the RPM divisor.
    ''' </summary>
    Sub get_chann()
        Dim comboPet() As ComboBox = {BCHP1, BCHP2, BCHP3, BCHP4, BCHP5, BCHP6, BCHP7, BCHP8}
        Dim comboGas() As ComboBox = {BCHG1, BCHG2, BCHG3, BCHG4, BCHG5, BCHG6, BCHG7, BCHG8}
        Dim labelPet() As Label = {LPCH1, LPCH2, LPCH3, LPCH4, LPCH5, LPCH6, LPCH7, LPCH8}
        Dim labelGas() As Label = {LCHG1, LCHG2, LCHG3, LCHG4, LCHG5, LCHG6, LCHG7, LCHG8}
        Dim prova() As Button = {BIS1, BIS2, BIS3, BIS4, BIS5, BIS6, BIS7, BIS8}
        ' Injector positions in use: on oCtANe with 5 or 6 channels the fourth is skipped, as
        ' get_chsetpet and get_chsetgas read them.
        Dim posizioni() As Integer = {0, 1, 2, 3, 4, 5, 6, 7}
        Dim i As Integer
        Dim divisore As Double

        Matrici(comboPet, False)
        Matrici(comboGas, False)
        Matrici(labelPet, False)
        Matrici(labelGas, False)
        Matrici(prova, False)

        IntX.get_ecu_identity()
        IntX.attendi(100)
        IntX.LeggiSetupCanali()
        IntX.attendi(100)
        IntX.LeggiSetupRPM()

        ' Only eight combos exist, so the channel count is capped at 8 and the enabled count at
        ' the channel count.
        If IntX.ECU.numero_canali.valore > 8 Then IntX.ECU.numero_canali.valore = 8
        If IntX.ECU.canali_impostati.valore > IntX.ECU.numero_canali.valore Then IntX.ECU.canali_impostati.valore = IntX.ECU.numero_canali.valore
        CHPRES.Text = IntX.ECU.numero_canali.valore
        COMBOINIT(BCHEN, IntX.ECU.numero_canali.valore)
        BCHEN.Text = IntX.ECU.canali_impostati.valore

        If IntX.platform = "Platform : oCtANe" And (IntX.ECU.canali_impostati.valore = 6 Or IntX.ECU.canali_impostati.valore = 5) Then
            posizioni = New Integer() {0, 1, 2, 4, 5, 6, 7, 3}
        End If
        For i = 0 To 7
            COMBOINIT(comboPet(i), IntX.ECU.canali_impostati.valore)
            COMBOINIT(comboGas(i), IntX.ECU.canali_impostati.valore)
        Next
        For i = 0 To IntX.ECU.canali_impostati.valore - 1
            comboPet(posizioni(i)).Visible = True
            labelPet(posizioni(i)).Visible = True
            comboGas(posizioni(i)).Visible = True
            labelGas(posizioni(i)).Visible = True
            prova(posizioni(i)).Visible = True
        Next

        ' Canale n holds one bit per injector driven by channel n.
        get_ch_number_pet(IntX.iniettore_benzina.Canale1.valore, 1)
        get_ch_number_pet(IntX.iniettore_benzina.Canale2.valore, 2)
        get_ch_number_pet(IntX.iniettore_benzina.Canale3.valore, 3)
        get_ch_number_pet(IntX.iniettore_benzina.Canale4.valore, 4)
        get_ch_number_pet(IntX.iniettore_benzina.Canale5.valore, 5)
        get_ch_number_pet(IntX.iniettore_benzina.Canale6.valore, 6)
        get_ch_number_pet(IntX.iniettore_benzina.Canale7.valore, 7)
        get_ch_number_pet(IntX.iniettore_benzina.Canale8.valore, 8)
        get_ch_number_gas(IntX.iniettore_gas.Canale1.valore, 1)
        get_ch_number_gas(IntX.iniettore_gas.Canale2.valore, 2)
        get_ch_number_gas(IntX.iniettore_gas.Canale3.valore, 3)
        get_ch_number_gas(IntX.iniettore_gas.Canale4.valore, 4)
        get_ch_number_gas(IntX.iniettore_gas.Canale5.valore, 5)
        get_ch_number_gas(IntX.iniettore_gas.Canale6.valore, 6)
        get_ch_number_gas(IntX.iniettore_gas.Canale7.valore, 7)
        get_ch_number_gas(IntX.iniettore_gas.Canale8.valore, 8)

        ' Trimmers are offsets from 128 and XPtres is held in tenths, as set_chann writes them.
        bt1.Text = IntX.iniettore_gas.TrimmerBanco1.valore - 128
        bt2.Text = IntX.iniettore_gas.TrimmerBanco2.valore - 128
        XPTRES.Text = IntX.iniettore_benzina.XPtres.valore / 10

        ' The divisor is 1,200,000 over the cylinders. Read from the unit it is one 3-byte value;
        ' an XLC file keeps it as three bytes, low byte first.
        divisore = IntX.iniettore_benzina.RPMdiv0.valore
        If divisore < 256 Then divisore += IntX.iniettore_benzina.RPMdiv1.valore * 256 + IntX.iniettore_benzina.RPMdiv2.valore * 65536
        If divisore > 0 Then ComboBox1.Text = Math.Round(1200000 / divisore)
    End Sub

End Class

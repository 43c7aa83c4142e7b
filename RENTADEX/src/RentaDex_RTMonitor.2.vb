' Real-time monitor window for the ECU data held in IntX: it prepares the charts, the selectable
' signal list and the dial gauges, and it switches IntX.modalita between "Idle" and "RealTime" as
' the form loads, activates and closes. Load resets the charts and then calls
' aggiorna_interfaccia. That method reads the injector, channel and reducer setup from IntX,
' scales each dial from those values and enables Timer2 as its last step. FormClosing stops both
' timers and returns the mode to "Idle". channels_init shows only as many per-channel controls as
' the ECU reports configured channels.
Imports System.Drawing.Drawing2D
Imports SysaVo.ChartFX
Imports KineticaRT.Controls
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D.Matrix
Imports System.Drawing
Partial Public Class RentaDex_RTMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only refreshes the gauge tooltips; aggiorna_interfaccia calls it each time the interface is
    ''' rebuilt.
    ''' </summary>
    Private Sub InitLabels()

        AggiornaToolTipManometri()
    End Sub

    Private Sub I6PCS_RTMonitor_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' WinForms raises Load before the first Activated, so the "Idle" set during Load is
        ' replaced here by "RealTime" each time the window gains focus.
        IntX.modalita = "RealTime"
        frame_rtm.Visible = True
    End Sub

    Private Sub I6PCS_RTMonitor_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
    End Sub

    ''' <summary>
    ''' Turning off both timers before setting "Idle" stops any further tick handler from running
    ''' against the closing form, and the busy flag is cleared so it is not left set after the
    ''' window goes.
    ''' </summary>
    Private Sub I6PCS_RTMonitor_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
        Timer2.Enabled = False
        ComunicazioneImpegnata = False
        IntX.modalita = "Idle"
    End Sub

    ''' <summary>
    ''' Toggles the fuel source from the commutator state text: "gas" switches to petrol, "pet"
    ''' switches to gas, and any other value, including an empty one, falls back to petrol. It is
    ''' Shared and uses no form state, so it can be called without an instance.
    ''' </summary>
    Public Shared Sub switchfeed()


        Select Case IntX.commutatore.DescrizioneStato.valore
            Case "gas"
                IntX.SwitchPet()
            Case "pet"
                IntX.SwitchGas()
            Case Else
                IntX.SwitchPet()
        End Select


    End Sub


    Private Sub I6PCS_RTMonitor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The loading frame is brought to the front first so it covers the monitors while they are
        ' hidden and configured below.
        load_frame.BringToFront()
        Monitors(False)
        Me.Icon = VarApp.Icon
        If VarApp.versione = "NITRO OXID" Then load_frame.BackColor = Color.MidnightBlue
        Timer1.Interval = 100
        ' With FreqRTM in tens of milliseconds, 10 gives 100 ms, the same period given to Timer1
        ' on the line above.
        IntX.FreqRTM = 10 'refresh rate quando in RTM in decine di mS
        IntX.RefreshTimer.Enabled = True
        aggiorna_interfaccia()
        Me.Refresh()
        Me.Update()
        ' Mode stays "Idle" while loading; the Activated handler switches it to "RealTime"
        ' afterwards.
        IntX.modalita = "Idle"
        Monitors(False)
        resetchart()
        LogoBox.Image = VarApp.LogoProd.Image
        ' Timer1 is left off after loading, while aggiorna_interfaccia has already enabled Timer2.
        Timer1.Enabled = False
        RefreshForm(Me, ToolTip1)
        LoadSignalList()
        AggiornaToolTipManometri()
        Dim i As Integer
        ' Zeroes points 0 to 101 (102 points) of series 0 to 17 (18 series) of the signal chart,
        ' one series for each entry that LoadSignalList can add.
        For i = 0 To 101
            monitor_segnali.Value(0, i) = 0
            monitor_segnali.Value(1, i) = 0
            monitor_segnali.Value(2, i) = 0
            monitor_segnali.Value(3, i) = 0
            monitor_segnali.Value(4, i) = 0
            monitor_segnali.Value(5, i) = 0
            monitor_segnali.Value(6, i) = 0
            monitor_segnali.Value(7, i) = 0
            monitor_segnali.Value(8, i) = 0
            monitor_segnali.Value(9, i) = 0
            monitor_segnali.Value(10, i) = 0
            monitor_segnali.Value(11, i) = 0
            monitor_segnali.Value(12, i) = 0
            monitor_segnali.Value(13, i) = 0
            monitor_segnali.Value(14, i) = 0
            monitor_segnali.Value(15, i) = 0
            monitor_segnali.Value(16, i) = 0
            monitor_segnali.Value(17, i) = 0
        Next

        ' Runs after the series are zeroed, so the chart mode is applied to empty data.
        chartmode_switch()


        ' The injection chart is cleared separately: 2 series of 251 points each (indices 0 to
        ' 250).
        For i = 0 To 250
            monitor_iniezione.Value(0, i) = 0
            monitor_iniezione.Value(1, i) = 0
        Next
        ToolsRefreshSub()
        CheckBox10.Checked = True
    End Sub

    ''' <summary>
    ''' Rebuilds the signal list from translated names. There are 18 entries normally and 17 on the
    ''' "Platform : oCtANe" platform, where Lambda2 is left out, so every entry after Lambda1 sits
    ''' one index lower there. Every chart series is then hidden.
    ''' </summary>
    Public Sub LoadSignalList()
        CheckedListBox1.Items.Clear()
        CheckedListBox1.Items.Add(Languages.GetWord("rpm"))
        CheckedListBox1.Items.Add(Languages.GetWord("MAP"))
        CheckedListBox1.Items.Add(Languages.GetWord("snamepgas"))
        CheckedListBox1.Items.Add(Languages.GetWord("Lambda1"))

        ' Exact string comparison: any other spelling of the platform text still adds Lambda2.
        If IntX.platform <> "Platform : oCtANe" Then
            CheckedListBox1.Items.Add(Languages.GetWord("Lambda2"))
        End If

        CheckedListBox1.Items.Add(Languages.GetWord("GasTime"))
        CheckedListBox1.Items.Add(Languages.GetWord("PetTime"))
        CheckedListBox1.Items.Add(Languages.GetWord("BaseMapInt"))
        CheckedListBox1.Items.Add(Languages.GetWord("MapInt"))
        CheckedListBox1.Items.Add(Languages.GetWord("PGasInt"))
        CheckedListBox1.Items.Add(Languages.GetWord("TempInt"))
        CheckedListBox1.Items.Add(Languages.GetWord("gastrim"))
        CheckedListBox1.Items.Add(Languages.GetWord("gasdebit"))
        CheckedListBox1.Items.Add(Languages.GetWord("vbatt"))
        CheckedListBox1.Items.Add(Languages.GetWord("tempsk"))
        CheckedListBox1.Items.Add(Languages.GetWord("trid"))
        CheckedListBox1.Items.Add(Languages.GetWord("tgas"))
        CheckedListBox1.Items.Add(Languages.GetWord("RPMInt"))

        ' Loops over NSeries, so it hides however many series the chart holds, whether or not that
        ' count matches the list length.
        For i As Integer = 0 To monitor_segnali.NSeries - 1

            monitor_segnali.Series(i).Visible = False
        Next
        Chart2.Refresh()
    End Sub

    ''' <summary>
    ''' Every tooltip text comes from Languages.GetWord, so calling this again after a language
    ''' change updates the text.
    ''' </summary>
    Public Sub AggiornaToolTipManometri()
        ToolTip1.SetToolTip(Termometro_acqua, Languages.GetWord("Termometro_acquaTT"))
        ToolTip1.SetToolTip(termometro_gas, Languages.GetWord("termometro_gasTT"))
        ToolTip1.SetToolTip(manometro_gas, Languages.GetWord("manometro_gasTT"))
        ToolTip1.SetToolTip(manometro_map, Languages.GetWord("manometro_mapTT"))
        ToolTip1.SetToolTip(voltmetro_batteria, Languages.GetWord("voltmetro_batteriaTT"))
        ToolTip1.SetToolTip(contagiri, Languages.GetWord("contagiriTT"))
        ToolTip1.SetToolTip(termometro_sk, Languages.GetWord("termometro_skTT"))
    End Sub


    Public Sub aggiorna_interfaccia()

        Dim valoreMapMin As Double
        Dim PGaspMax, valMap As Double
        Dim i As Byte

        LogoBox.Image = VarApp.LogoProd.Image
        ' Window title: application name, version, the fixed text " - Real Time Monitor - " and
        ' the ECU identity value.
        Me.Text = VarApp.nome_applicazione & " " & versioneapplicazione & " - Real Time Monitor - " & IntX.ECU.identita.valore
        InitLabels()
        ' Each combo gets the full signal list with defaults 0, 1 and 2, so the list needs at
        ' least three entries or setting SelectedIndex fails.
        segnali_monitorabili(s1combo)
        s1combo.SelectedIndex = 0
        segnali_monitorabili(s2combo)
        s2combo.SelectedIndex = 1
        segnali_monitorabili(s3combo)
        s3combo.SelectedIndex = 2


        Label1.Text = ""
        Label15.Text = ""
        Label12.Text = ""
        Label13.Text = ""
        ' Injector and channel setup are read before the channel count is used below.
        IntX.LeggiSetupIniettoreGas()
        IntX.LeggiSetupCanali()
        ' The injector selector is rebuilt only when the serial link is up. A reported count of 0
        ' is forced to 1 so that SelectedIndex 0 is valid; for example, 4 channels give "Iniettore
        ' 1" to "Iniettore 4".
        If IntX.rs232_connection Then

            If IntX.ECU.canali_impostati.valore = 0 Then IntX.ECU.canali_impostati.valore = 1
            ComboBox1.Items.Clear()
            For i = 0 To (IntX.ECU.canali_impostati.valore - 1)
                ComboBox1.Items.Add(Languages.GetWord("Iniettore") & " " & (i + 1))
            Next
            ComboBox1.SelectedIndex = 0
        End If
        ' The watched injector is reset to 1 whether or not the combo was rebuilt.
        iniettore_osservato = 1

        IntX.LeggiSetupRiduttore()
        ' ConfiguraManometro paints border and needle in the signal colour, so the colour settings
        ' after each call must follow it to override that.
        ConfiguraManometro(voltmetro_batteria, IntX.ECU.tens_batteria, 2)
        voltmetro_batteria.BorderColor = Color.DarkGray
        voltmetro_batteria.Needle.FillColor = Color.Yellow
        voltmetro_batteria.Needle.Color = Color.Red
        voltmetro_batteria.Scale.Thresholds(0).Value = 12
        voltmetro_batteria.Scale.Thresholds(1).Value = 16
        ConfiguraManometro(termometro_sk, IntX.temperatura.scheda, 2)
        termometro_sk.BorderColor = Color.DarkGray
        termometro_sk.Needle.Color = Color.Red


        termometro_sk.Scale.Thresholds(0).Value = 30
        termometro_sk.Scale.Thresholds(1).Value = 90
        termometro_sk.Needle.FillColor = Color.Yellow
        termometro_sk.Scale.Thresholds(0).MarkColor = Color.Lime
        termometro_sk.Scale.Thresholds(1).MarkColor = Color.Red
        ConfiguraManometro(contagiri, IntX.iniettore_benzina.rpm, 2)
        contagiri.Needle.Color = Color.Red
        contagiri.BorderColor = Color.DarkGray
        contagiri.Needle.FillColor = Color.Yellow

        contagiri.Scale.Thresholds(0).MarkColor = Color.Lime
        contagiri.Scale.Thresholds(1).MarkColor = Color.Red
        ' Tachometer thresholds at 8 and 70 with a major mark every 10, in the dial's own units.
        contagiri.Scale.Thresholds(0).Value = 8
        contagiri.Scale.Thresholds(1).Value = 70
        contagiri.Scale.MajorMarksRepeat = 10
        Call ConfiguraManometro(termometro_gas, IntX.temperatura.gas, 1)
        termometro_gas.Needle.FillColor = Color.Blue
        termometro_gas.Scale.Thresholds(0).MarkColor = Color.Red
        Call ConfiguraManometro(Termometro_acqua, IntX.temperatura.riduttore, 1)
        Termometro_acqua.Needle.FillColor = Color.Blue
        Termometro_acqua.Scale.Thresholds(0).MarkColor = Color.Red
        Call ConfiguraManometro(manometro_map, IntX.pressione.map, 2)

        'This expression adapts the manometro_gas to the right type of ECU
        ' Select case = switch

        Select Case IntX.ECU.ECU_type.valore
            Case 0 'MED are selected from this case
                ' For ECU type 0 the maximum gas pressure is split across a high and a low value:
                ' (high*256 + low)/100. For example, high 1 and low 44 give 300/100 = 3.0, which
                ' picks the 5-unit scale below.
                PGaspMax = (Int(IntX.riduttore.PGas_massimoH.valore * 256) + IntX.riduttore.PGas_massimo.valore) / 100

            Case Else '4 LEVEL are selected from this case
                ' Any divisor other than 1 or 10 leaves PGaspMax at its default of 0, which
                ' selects the smallest scale (1.5).
                Select Case IntX.pressione.DivisorePgas.valore
                    Case 1
                        PGaspMax = IntX.riduttore.PGas_massimo.valore / 100
                    Case 10
                        PGaspMax = IntX.riduttore.PGas_massimo.valore / 10
                End Select

        End Select


        ' Picks the first range that is larger than the maximum: under 1.25 gives 1.5, under 2
        ' gives 2.5, under 5 gives 5, under 10 gives 10, under 20 gives 20. A value of 20 or more
        ' leaves the scale maximum and mark spacing as they were.
        If Convert.ToDouble(PGaspMax) < 1.25 Then
            manometro_gas.Scale.Maximum = 1.5
            manometro_gas.Scale.MajorMarksRepeat = 0.2
        ElseIf Convert.ToDouble(PGaspMax) < 2 Then
            manometro_gas.Scale.Maximum = 2.5
            manometro_gas.Scale.MajorMarksRepeat = 0.5
        ElseIf Convert.ToDouble(PGaspMax) < 5 Then
            manometro_gas.Scale.Maximum = 5
            manometro_gas.Scale.MajorMarksRepeat = 1
        ElseIf Convert.ToDouble(PGaspMax) < 10 Then
            manometro_gas.Scale.Maximum = 10
            manometro_gas.Scale.MajorMarksRepeat = 2.5
        ElseIf Convert.ToDouble(PGaspMax) < 20 Then
            manometro_gas.Scale.Maximum = 20
            manometro_gas.Scale.MajorMarksRepeat = 5
        End If


        manometro_gas.Scale.Minimum = 0

        ' The needle limits are copied only after the scale is final, because ConfiguraManometro
        ' copied the range from before the scale was changed.
        manometro_gas.Needle.Maximum = manometro_gas.Scale.Maximum
        manometro_gas.Needle.Minimum = manometro_gas.Scale.Minimum


        manometro_gas.Needle.FillColor = Color.Yellow
        manometro_gas.Scale.Thresholds(0).MarkColor = Color.Lime
        manometro_gas.Scale.Thresholds(1).MarkColor = Color.Red

        ' The temperature thresholds come from the commutator settings, so the red mark sits at
        ' the configured switching temperature.
        Termometro_acqua.Scale.Thresholds(0).Value = Convert.ToDouble(IntX.commutatore.tcomm.valore)
        termometro_gas.Scale.Thresholds(0).Value = Convert.ToDouble(IntX.commutatore.tacomm.valore)
        voltmetro_batteria.Scale.Thresholds(0).MarkColor = Color.Lime
        voltmetro_batteria.Scale.Thresholds(1).MarkColor = Color.Red
        voltmetro_batteria.Needle.FillColor = Color.Yellow

        ' Stored MAP limits are in hundredths; for example, 180 becomes 1.80.
        valMap = Convert.ToDouble(IntX.riduttore.Map_massimo.valore / 100)

        valoreMapMin = Convert.ToDouble(IntX.riduttore.Map_minimo.valore / 100)



        manometro_map.Scale.Thresholds(0).Value = valoreMapMin
        manometro_map.Scale.Thresholds(1).Value = valMap
        manometro_map.Needle.FillColor = Color.Yellow
        manometro_map.Scale.Thresholds(0).MarkColor = Color.Lime
        manometro_map.Scale.Thresholds(1).MarkColor = Color.Red
        ' The scale and the needle both start at 0.2 rather than 0, so a reading below 0.2 stays
        ' pinned at the bottom.
        manometro_map.Scale.Minimum = 0.2
        manometro_map.Needle.Minimum = 0.2

        ' Under 1.25 gives a 1.25 full scale with 0.2 marks; anything else gets 2.5 with 0.25
        ' marks, because the "under 2" branch and the Else branch set the same values. For
        ' example, valMap 1.8 gives 2.5.
        Select Case valMap
            Case Is < 1.25
                manometro_map.Scale.Maximum = 1.25
                manometro_map.Scale.MajorMarksRepeat = 0.2
                manometro_map.Needle.Maximum = 1.25

            Case Is < 2
                manometro_map.Scale.Maximum = 2.5
                manometro_map.Scale.MajorMarksRepeat = 0.25
                manometro_map.Needle.Minimum = 0.2
                manometro_map.Needle.Maximum = 2.5
            Case Else
                manometro_map.Scale.Maximum = 2.5
                manometro_map.Scale.MajorMarksRepeat = 0.25

                manometro_map.Needle.Minimum = 0.2
                manometro_map.Needle.Maximum = 2.5
        End Select
        ' The label's Tag holds the dictionary key, and the line after this block translates
        ' whichever key is chosen into the label text.
        If IntX.platform = "Platform : oCtANe" And MatrixIntFlag Then
            Label11.Tag = "MatrInt"
            Label17.Enabled = False
        Else
            Label11.Tag = "MapInt"
            Label17.Enabled = True
        End If

        Label11.Text = Languages.GetWord(Label11.Tag)

        ' Timer2 is enabled only once every dial is scaled; FormClosing is the place that turns it
        ' off.
        Timer2.Enabled = True
        resetchart()
    End Sub


    ''' <summary>
    ''' Gives the dial the signal's colour and copies the dial's current scale range to its needle.
    ''' A caller that changes the scale afterwards must update the needle range itself, as the gas
    ''' and MAP dials do.
    ''' </summary>
    Public Sub ConfiguraManometro(ByVal oggetto As Dial, ByVal segnale_corrisp As IntX.segnale, ByVal numero_marcatori As Integer)

        oggetto.BorderColor = segnale_corrisp.col
        oggetto.Needle.Color = segnale_corrisp.col
        oggetto.Needle.FillColor = segnale_corrisp.col
        oggetto.Needle.Maximum = oggetto.Scale.Maximum

        oggetto.Needle.Minimum = oggetto.Scale.Minimum
        oggetto.Update()

    End Sub

    ''' <summary>
    ''' Hides all eight channel groups (c, g and p controls), then shows the first N of them, where
    ''' N is the configured channel count.
    ''' </summary>
    Friend Sub channels_init()

        c1.Visible = False
        c2.Visible = False
        c3.Visible = False
        c4.Visible = False
        c5.Visible = False
        c6.Visible = False
        c7.Visible = False
        c8.Visible = False
        'colori s▒gnali
        g1s.Visible = False
        g2s.Visible = False
        g3s.Visible = False
        g4s.Visible = False
        g5s.Visible = False
        g6s.Visible = False
        g7s.Visible = False
        g8s.Visible = False
        'posizione canali
        p1s.Visible = False
        p2s.Visible = False
        p3s.Visible = False
        p4s.Visible = False
        p5s.Visible = False
        p6s.Visible = False
        p7s.Visible = False
        p8s.Visible = False

        ' The value tested is the count minus one. A count of 4 gives 3 and shows groups 1 to 4.
        Select Case (IntX.ECU.canali_impostati.valore - 1) 'case i control shows the number of setted channels, making easier the configurazione degli iniettori



            ' A count above 8, or a count of 0 or less (index below 0), shows all eight groups.
            Case 7, Is > 7, Is < 0
                c8.Visible = True
                p8s.Visible = True
                g8s.Visible = True

                c7.Visible = True
                p7s.Visible = True
                g7s.Visible = True
                c6.Visible = True
                p6s.Visible = True
                g6s.Visible = True
                c5.Visible = True
                p5s.Visible = True
                g5s.Visible = True
                c4.Visible = True
                p4s.Visible = True
                g4s.Visible = True
                c3.Visible = True
                p3s.Visible = True
                g3s.Visible = True
                c2.Visible = True
                p2s.Visible = True
                g2s.Visible = True
                c1.Visible = True
                p1s.Visible = True
                g1s.Visible = True
            Case 6
                c7.Visible = True
                p7s.Visible = True
                g7s.Visible = True
                c6.Visible = True
                p6s.Visible = True
                g6s.Visible = True
                c5.Visible = True
                p5s.Visible = True
                g5s.Visible = True
                c4.Visible = True
                p4s.Visible = True
                g4s.Visible = True
                c3.Visible = True
                p3s.Visible = True
                g3s.Visible = True
                c2.Visible = True
                p2s.Visible = True
                g2s.Visible = True
                c1.Visible = True
                p1s.Visible = True
                g1s.Visible = True
            Case 5
                c6.Visible = True
                p6s.Visible = True
                g6s.Visible = True
                c5.Visible = True
                p5s.Visible = True
                g5s.Visible = True
                c4.Visible = True
                p4s.Visible = True
                g4s.Visible = True
                c3.Visible = True
                p3s.Visible = True
                g3s.Visible = True
                c2.Visible = True
                p2s.Visible = True
                g2s.Visible = True
                c1.Visible = True
                p1s.Visible = True
                g1s.Visible = True
            Case 4
                c5.Visible = True
                p5s.Visible = True
                g5s.Visible = True
                c4.Visible = True
                p4s.Visible = True
                g4s.Visible = True
                c3.Visible = True
                p3s.Visible = True
                g3s.Visible = True
                c2.Visible = True
                p2s.Visible = True
                g2s.Visible = True
                c1.Visible = True
                p1s.Visible = True
                g1s.Visible = True
            Case 3

                c4.Visible = True
                p4s.Visible = True
                g4s.Visible = True
                c3.Visible = True
                p3s.Visible = True
                g3s.Visible = True
                c2.Visible = True
                p2s.Visible = True
                g2s.Visible = True
                c1.Visible = True
                p1s.Visible = True
                g1s.Visible = True
            Case 2
                c3.Visible = True
                p3s.Visible = True
                g3s.Visible = True
                c2.Visible = True
                p2s.Visible = True
                g2s.Visible = True
                c1.Visible = True
                p1s.Visible = True
                g1s.Visible = True
            Case 1
                c2.Visible = True
                p2s.Visible = True
                g2s.Visible = True
                c1.Visible = True
                p1s.Visible = True
                g1s.Visible = True
            Case 0
                c1.Visible = True
                p1s.Visible = True
                g1s.Visible = True
        End Select

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Only stores command code 68 in IntX.comando_out; this handler sends nothing itself.
        IntX.comando_out = 68
    End Sub
End Class

' Drives the real-time monitor form's display from the values held in IntX. Monitors switches the
' whole panel between an off state, where gauges are greyed, zeroed and given placeholder text,
' and an on state, where each gauge's scale is set from the ECU's stored limits. StatoIniettoriGas
' and StatoIniettoriBenzina turn register values into green or red indicator images, using one
' binary character per indicator read through getinjstat and getpinjstat. The remaining methods
' copy the injector resistance and write ECU, port and clock text to the status bar.
Imports RENTADEX.Languages
Imports System.Drawing
Imports System.Data.OleDb
Imports System.math

Partial Public Class RentaDex_RTMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Stato True shows and configures the live gauges; False hides the channel indicators and
    ''' resets every gauge to its minimum. Steps shared by both states run before and after the
    ''' Select, and the colour pair picked inside the branch is applied afterward, so each branch
    ''' must set both colore_interno and colore_scala.
    ''' </summary>
    Public Sub Monitors(ByVal Stato As Boolean)
        Dim colore_interno, colore_scala As Color
        ' These controls follow Stato directly; p1s and p2s are set again with the same value in
        ' the off branch.
        EMULAB.Visible = Stato
        p1sc.Visible = Stato
        p2sc.Visible = Stato
        p1s.Visible = Stato
        p2s.Visible = Stato
        EVGS.Visible = Stato
        EVGSC.Visible = Stato
        pp1s.Visible = Stato
        pp2s.Visible = Stato
        pg1s.Visible = Stato
        pg2s.Visible = Stato
        emups.Visible = Stato
        ComboBox1.Visible = Stato
        Button3.Enabled = Stato
        RadioButton1.Visible = Stato
        RadioButton2.Visible = Stato
        Me.monitor_iniezione.Series(0).Visible = Stato
        Me.monitor_iniezione.Series(1).Visible = Stato

        s1combo.Visible = Stato
        s2combo.Visible = Stato
        s3combo.Visible = Stato

        ' channels_init runs on every call, before the injector list is rebuilt, whatever the
        ' value of Stato.
        Me.channels_init()

        ' The injector list is rebuilt whenever the serial link is up, both when switching on and
        ' when switching off. A channel count of 0 is raised to 1 and written back to the shared
        ' ECU value, so the Byte counter's upper bound is never -1 and there is always an entry
        ' for index 0.
        If IntX.rs232_connection = True Then
            If IntX.ECU.canali_impostati.valore = 0 Then IntX.ECU.canali_impostati.valore = 1
            ComboBox1.Items.Clear()
            For i As Byte = 0 To IntX.ECU.canali_impostati.valore - 1
                ' The + binds tighter than &, so i + 1 is added as a number before joining. With 4
                ' channels this gives the GetWord("Iniettore") text followed by 1, 2, 3 and 4.
                ComboBox1.Items.Add(GetWord("Iniettore") & " " & i + 1)
            Next
            ComboBox1.SelectedIndex = 0
        End If

        Me.FLabelGas.Visible = Stato
        Me.FLabelPet.Visible = Stato

        Select Case Stato
            Case False
                colore_scala = Color.DimGray
                colore_interno = Color.OliveDrab
                Label3.BackColor = colore_interno
                c1.Visible = Stato
                c2.Visible = Stato
                c3.Visible = Stato
                c4.Visible = Stato
                c5.Visible = Stato
                c6.Visible = Stato
                c7.Visible = Stato
                c8.Visible = Stato
                p1s.Visible = Stato
                p2s.Visible = Stato
                p3s.Visible = Stato
                p4s.Visible = Stato
                p5s.Visible = Stato
                p6s.Visible = Stato
                p7s.Visible = Stato
                p8s.Visible = Stato
                g1s.Visible = Stato
                g2s.Visible = Stato
                g3s.Visible = Stato
                g4s.Visible = Stato
                g5s.Visible = Stato
                g6s.Visible = Stato
                g7s.Visible = Stato
                g8s.Visible = Stato
                r1.Visible = Stato
                v1.Visible = Stato
                v2.Visible = Stato
                v3.Visible = Stato
                v4.Visible = Stato
                vs.Visible = Stato
                rs.Visible = Stato
                ' Only the off branch touches these signal and Chart2 series; the on branch does
                ' not show them again here.
                Me.monitor_segnali.Series(0).Visible = False
                Me.monitor_segnali.Series(1).Visible = False
                Me.monitor_segnali.Series(2).Visible = False
                Me.monitor_segnali.Series(3).Visible = False
                Me.monitor_segnali.Series(4).Visible = False
                Me.monitor_segnali.Series(5).Visible = False
                Me.monitor_segnali.Series(6).Visible = False
                Me.monitor_segnali.Series(7).Visible = False
                Me.monitor_segnali.Series(8).Visible = False
                Me.monitor_segnali.Series(9).Visible = False
                Me.monitor_segnali.Series(10).Visible = False
                Me.monitor_segnali.Series(11).Visible = False
                Me.monitor_segnali.Series(12).Visible = False
                Me.monitor_segnali.Series(13).Visible = False
                Me.monitor_segnali.Series(14).Visible = False
                Me.monitor_segnali.Series(15).Visible = False
                Me.monitor_segnali.Series(16).Visible = False
                Me.monitor_segnali.Series(17).Visible = False
                Me.Chart2.Series(0).Visible = False
                Me.Chart2.Series(1).Visible = False
                Me.Chart2.Series(2).Visible = False
                Me.Chart2.Series(3).Visible = False
                Me.Chart2.Series(4).Visible = False
                Me.Chart2.Series(5).Visible = False
                ' Readouts get dash placeholders, and needles return to their own Needle.Minimum,
                ' so the map needle rests at 0.25 if an earlier on call set that minimum.
                e_manometro_gas.Text = "-.-- Bar"
                e_manometro_map.Text = "-.-- Bar"
                e_voltmetro_batt.Text = "-.--V"
                e_termometro_sk.Text = "--°C"
                trid_lab.Text = "--°C"
                tgas_lab.Text = "--°C"
                Label4.Text = "-"
                Label5.Text = "-"
                Label6.Text = "-"
                Label7.Text = "-"
                Label8.Text = "-"
                Label18.Text = "-"
                e_rpm.Text = "0"
                Me.Termometro_acqua.Needle.Value = Me.Termometro_acqua.Needle.Minimum
                Me.termometro_gas.Needle.Value = Me.termometro_gas.Needle.Minimum
                Me.manometro_gas.Needle.Value = Me.manometro_gas.Needle.Minimum
                Me.manometro_map.Needle.Value = Me.manometro_map.Needle.Minimum
                Me.contagiri.Needle.Value = Me.contagiri.Needle.Minimum
                Me.voltmetro_batteria.Needle.Value = Me.voltmetro_batteria.Needle.Minimum
                Me.termometro_sk.Needle.Value = Me.termometro_sk.Needle.Minimum
                Me.Termometro_acqua.BorderColor = Color.DarkGray
                Me.termometro_gas.BorderColor = Color.DarkGray
                Me.manometro_gas.BorderColor = Color.DarkGray
                Me.manometro_map.BorderColor = Color.DarkGray
                Me.contagiri.BorderColor = Color.DarkGray
                Me.voltmetro_batteria.BorderColor = Color.DarkGray
                Me.termometro_sk.BorderColor = Color.DarkGray
                ' While the monitor is off, the five LEDs all show the yellow image.
                led_termometro_ridutt.Image = My.Resources.led_medio_giallo
                led_termometro_gas.Image = My.Resources.led_medio_giallo
                led_manometro_map.Image = My.Resources.led_medio_giallo
                led_manometro_gas.Image = My.Resources.led_medio_giallo
                led_contagiri.Image = My.Resources.led_medio_giallo
            Case True
                Dim primo, a As Double
                colore_interno = Color.GreenYellow
                colore_scala = Color.White
                ' Each gauge is passed to ConfiguraManometro with its IntX source and a third
                ' argument of 2 or 3. Any threshold values set after that call replace whatever it
                ' left for those gauges.
                ConfiguraManometro(Me.voltmetro_batteria, IntX.ECU.tens_batteria, 3)
                Me.voltmetro_batteria.BorderColor = Color.DarkGray
                Me.voltmetro_batteria.Needle.Color = Color.Red
                ' Threshold values are fixed here for the voltmeter (12 and 16), the board
                ' thermometer (30 and 90) and the rev counter (8 and 70, with major marks every
                ' 10). Their bands are drawn only while the Enabled flags set at the end follow
                ' Stato.
                Me.voltmetro_batteria.Scale.Thresholds(0).Value = 12
                Me.voltmetro_batteria.Scale.Thresholds(1).Value = 16
                Dim colore_t_sk_1 As Color = Color.Red
                ConfiguraManometro(Me.termometro_sk, IntX.temperatura.scheda, 3)

                Me.termometro_sk.BorderColor = Color.DarkGray
                Me.termometro_sk.Needle.Color = Color.Red
                Me.termometro_sk.Scale.Thresholds(0).Value = 30
                Me.termometro_sk.Scale.Thresholds(1).Value = 90
                ConfiguraManometro(Me.contagiri, IntX.iniettore_benzina.rpm, 3)
                Me.contagiri.Needle.Color = Color.Red
                Me.contagiri.BorderColor = Color.DarkGray
                Me.contagiri.Scale.Thresholds(0).Value = 8
                Me.contagiri.Scale.Thresholds(1).Value = 70
                Me.contagiri.Scale.MajorMarksRepeat = 10
                ConfiguraManometro(Me.termometro_gas, IntX.temperatura.gas, 2)
                Me.termometro_gas.Scale.Thresholds(0).MarkColor = Color.Blue
                ConfiguraManometro(Me.Termometro_acqua, IntX.temperatura.riduttore, 2)
                Me.Termometro_acqua.Scale.Thresholds(0).MarkColor = Color.Blue
                ConfiguraManometro(Me.manometro_map, IntX.pressione.map, 3)
                ConfiguraManometro(Me.manometro_gas, IntX.pressione.gas, 3)
                ' primo is the stored map maximum divided by 100, and VB's / is floating-point
                ' division, so 150 gives 1.5. The scale starts at 0.25 in every case, and the
                ' first matching Case sets the top. Example: 1.5 is not below 1.25 but is below 2,
                ' so the top is 2.5 with marks every 0.25. A value of 2 or more matches no Case
                ' and leaves the scale and needle maximum as they were.
                primo = Convert.ToDouble(IntX.riduttore.Map_massimo.valore / 100)
                Me.manometro_map.Scale.Minimum = 0.25
                Me.manometro_map.Needle.Minimum = 0.25
                Select Case primo
                    Case Is < 1.25
                        Me.manometro_map.Scale.Maximum = 1.25
                        Me.manometro_map.Scale.MajorMarksRepeat = 0.2
                        Me.manometro_map.Needle.Maximum = 1.25
                    Case Is < 2
                        Me.manometro_map.Scale.Maximum = 2.5
                        Me.manometro_map.Scale.MajorMarksRepeat = 0.25
                        Me.manometro_map.Needle.Maximum = 2.5
                End Select

                ' DivisorePgas picks how the stored gas maximum is scaled: 1 divides by 100 and 10
                ' divides by 10. Any other divisor leaves a at its initial 0, which then selects
                ' the smallest range.
                Select Case IntX.pressione.DivisorePgas.valore
                    Case 1
                        a = IntX.riduttore.PGas_massimo.valore / 100
                    Case 10
                        a = IntX.riduttore.PGas_massimo.valore / 10
                End Select
                ' Bounds are tested in ascending order, so the first one the value is below picks
                ' the scale. Example: a maximum of 350 with divisor 1 gives 3.5, which is under 5,
                ' so the scale runs to 5 with marks every 1. The same 350 with divisor 10 gives
                ' 35, which matches no Case and keeps the previous maximum.
                Select Case Convert.ToDouble(a)
                    Case Is < 1.25
                        Me.manometro_gas.Scale.Maximum = 1.5
                        Me.manometro_gas.Scale.MajorMarksRepeat = 0.2
                    Case Is < 2
                        Me.manometro_gas.Scale.Maximum = 2.5
                        Me.manometro_gas.Scale.MajorMarksRepeat = 0.5
                    Case Is < 5
                        Me.manometro_gas.Scale.Maximum = 5
                        Me.manometro_gas.Scale.MajorMarksRepeat = 1
                    Case Is < 10
                        Me.manometro_gas.Scale.Maximum = 10
                        Me.manometro_gas.Scale.MajorMarksRepeat = 2.5
                    Case Is < 20
                        Me.manometro_gas.Scale.Maximum = 20
                        Me.manometro_gas.Scale.MajorMarksRepeat = 5
                End Select

                Me.manometro_gas.Scale.Minimum = 0
                ' The needle range is copied from the scale after it is chosen, so the needle
                ' limits match the drawn scale, even when no Case matched.
                Me.manometro_gas.Needle.Maximum = Me.manometro_gas.Scale.Maximum
                Me.manometro_gas.Needle.Minimum = Me.manometro_gas.Scale.Minimum

        End Select


        ' Applied after the branch so every label and scale takes the pair chosen for the current
        ' state: OliveDrab with DimGray when off, GreenYellow with White when on.
        trid_lab.BackColor = colore_interno
        tgas_lab.BackColor = colore_interno
        e_manometro_map.BackColor = colore_interno
        e_manometro_gas.BackColor = colore_interno
        e_termometro_sk.BackColor = colore_interno
        e_voltmetro_batt.BackColor = colore_interno
        e_rpm.BackColor = colore_interno
        Label12.BackColor = colore_interno
        Label4.BackColor = colore_interno
        Label5.BackColor = colore_interno
        Label6.BackColor = colore_interno
        Label7.BackColor = colore_interno
        Label8.BackColor = colore_interno
        Label18.BackColor = colore_interno
        Me.manometro_map.Scale.Color = colore_scala
        Me.Termometro_acqua.Scale.Color = colore_scala
        Me.termometro_gas.Scale.Color = colore_scala
        Me.manometro_gas.Scale.Color = colore_scala
        Me.contagiri.Scale.Color = colore_scala
        Me.voltmetro_batteria.Scale.Color = colore_scala
        Me.termometro_sk.Scale.Color = colore_scala

        ' Gauges, needle fills and threshold bands follow Stato. When off, no coloured bands are
        ' drawn, although the threshold values set while on remain.
        Label12.Visible = Stato
        Label13.Visible = Stato
        Me.termometro_gas.Enabled = Stato
        Me.termometro_gas.Scale.Thresholds(0).Enabled = Stato
        Me.termometro_sk.Enabled = Stato
        Me.manometro_gas.Enabled = Stato
        Me.manometro_map.Enabled = Stato
        Me.contagiri.Enabled = Stato
        Me.Termometro_acqua.Enabled = Stato

        Me.termometro_sk.Needle.FillEnabled = Stato
        Me.termometro_sk.Scale.Thresholds(0).Enabled = Stato
        Me.termometro_sk.Scale.Thresholds(1).Enabled = Stato
        Me.voltmetro_batteria.Enabled = Stato
        Me.voltmetro_batteria.Needle.FillEnabled = Stato
        Me.voltmetro_batteria.Scale.Thresholds(0).Enabled = Stato
        Me.voltmetro_batteria.Scale.Thresholds(1).Enabled = Stato
        Me.manometro_map.Needle.FillEnabled = Stato
        Me.manometro_map.Scale.Thresholds(0).Enabled = Stato
        Me.manometro_map.Scale.Thresholds(1).Enabled = Stato
        Me.manometro_gas.Needle.FillEnabled = Stato
        Me.manometro_gas.Scale.Thresholds(0).Enabled = Stato
        Me.manometro_gas.Scale.Thresholds(1).Enabled = Stato
        Me.contagiri.Needle.FillEnabled = Stato
        Me.contagiri.Scale.Thresholds(0).Enabled = Stato
        Me.contagiri.Scale.Thresholds(1).Enabled = Stato
        Me.Termometro_acqua.Needle.FillEnabled = Stato
        Me.Termometro_acqua.Scale.Thresholds(0).Enabled = Stato
        Me.termometro_gas.Needle.FillEnabled = Stato


    End Sub


    ''' <summary>
    ''' Sets x's image to green or red from one character of the binary text of a gas register, read
    ''' with Mid at 1-based position 3 + (6 - i), which is 9 - i: i = 0 reads position 9 and i = 7
    ''' reads position 2. reg 0 uses the presence register and reg 1 the actuator register, and both
    ''' show green when the character is 1. Any other reg leaves the image untouched. x is Object,
    ''' so .image is resolved at run time and x must have that property.
    ''' </summary>
    Public Sub getinjstat(ByVal x As Object, ByVal i As Short, ByVal reg As Short)
        Select Case reg
            Case 0
                Dim primo As Boolean = CDbl(Mid(IntX.ToBinary(IntX.iniettore_gas.presenza.valore), 3 + (6 - i), 1)) = 1
                If primo Then
                    x.image = My.Resources.led_piccolo_verde
                Else
                    x.image = My.Resources.led_piccolo_rosso
                End If
            Case 1
                Dim primo As Boolean = CDbl(Mid(IntX.ToBinary(IntX.iniettore_gas.stato_attuatori.valore), 3 + (6 - i), 1)) = 1
                If primo Then
                    x.image = My.Resources.led_piccolo_verde
                Else
                    x.image = My.Resources.led_piccolo_rosso
                End If
        End Select
    End Sub


    ''' <summary>
    ''' Uses the same position rule as getinjstat, but for petrol registers and with a different
    ''' sense: reg 0 (presence) shows green on 1, while reg 1 (stato_iniettori_2) and reg 2
    ''' (actuators) show green on 0. Other reg values leave the image as it is.
    ''' </summary>
    Public Sub getpinjstat(ByVal x As Object, ByVal i As Short, ByVal reg As Short)
        Select Case reg
            Case 0
                Dim primo As Boolean = CDbl(Mid(IntX.ToBinary(IntX.iniettore_benzina.presenza.valore), 3 + (6 - i), 1)) = 1
                If primo Then
                    x.image = My.Resources.led_piccolo_verde
                Else
                    x.image = My.Resources.led_piccolo_rosso
                End If
            Case 1
                Dim primo As Boolean = CDbl(Mid(IntX.ToBinary(IntX.iniettore_benzina.stato_iniettori_2.valore), 3 + (6 - i), 1)) = 0
                If primo Then
                    x.image = My.Resources.led_piccolo_verde
                Else
                    x.image = My.Resources.led_piccolo_rosso
                End If
            Case 2
                Dim primo As Boolean = CDbl(Mid(IntX.ToBinary(IntX.iniettore_benzina.stato_attuatori.valore), 3 + (6 - i), 1)) = 0
                If primo Then
                    x.image = My.Resources.led_piccolo_verde
                Else
                    x.image = My.Resources.led_piccolo_rosso
                End If
        End Select
    End Sub

    ''' <summary>
    ''' g1s to g8s map injector indices 0 to 7 onto the presence register, so g1s reads character 9
    ''' and g8s reads character 2. EVGS reads the actuator register at index 1, which is character
    ''' 8.
    ''' </summary>
    Friend Sub StatoIniettoriGas()
        getinjstat(g1s, 0, 0)
        getinjstat(g2s, 1, 0)
        getinjstat(g3s, 2, 0)
        getinjstat(g4s, 3, 0)
        getinjstat(g5s, 4, 0)
        getinjstat(g6s, 5, 0)
        getinjstat(g7s, 6, 0)
        getinjstat(g8s, 7, 0)
        getinjstat(pg1s, 0, 1)
        getinjstat(pg2s, 0, 1)
        getinjstat(EVGS, 1, 1)


        ' def is shown when character 4 of the actuator text is 1. This is the same position
        ' getinjstat reads for i = 5.
        If CDbl(Mid(IntX.ToBinary(IntX.iniettore_gas.stato_attuatori.valore), 4, 1)) = 1 Then
            Me.def.Visible = True
        Else
            Me.def.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' p1s to p8s read the petrol presence register for indices 0 to 7. pp1s and pp2s read
    ''' stato_iniettori_2 at indices 0 and 1, and emups reads the actuator register at index 4
    ''' (character 5); these three show green on a 0.
    ''' </summary>
    Friend Sub StatoIniettoriBenzina()
        getpinjstat(p1s, 0, 0)
        getpinjstat(p2s, 1, 0)
        getpinjstat(p3s, 2, 0)
        getpinjstat(p4s, 3, 0)
        getpinjstat(p5s, 4, 0)
        getpinjstat(p6s, 5, 0)
        getpinjstat(p7s, 6, 0)
        getpinjstat(p8s, 7, 0)

        getpinjstat(pp1s, 0, 1)
        getpinjstat(pp2s, 1, 1)

        getpinjstat(emups, 4, 2)
    End Sub

    ''' <summary>
    ''' Writes the single gas injector resistance into each of the first canali_impostati entries of
    ''' ir, so ir must hold at least that many. A count of 0 gives the range 0 To -1 and nothing is
    ''' written. After Monitors has run with the link up, the count is at least 1.
    ''' </summary>
    Friend Sub AggiornaResistenzaIniettoreGas()
        For i As Integer = 0 To IntX.ECU.canali_impostati.valore - 1
            ir(i) = IntX.iniettore_gas.resistenza.valore
        Next i
    End Sub

    Friend Sub AggiornaDiagnosi()
        For i As Short = 0 To 7
        Next i
        For i As Short = 0 To 7
        Next i
    End Sub


    ''' <summary>
    ''' member 1 writes the ECU identity to panel 0 and the connection text to panel 1, and member 2
    ''' writes the current date and time to panel 3. Any other value changes nothing, and panel 2 is
    ''' never written here.
    ''' </summary>
    Public Sub refresh_statusbar(ByVal member As Byte)
        Select Case member

            Case 1
                barra_stato.Panels(0).Text = "ECU : " & IntX.ECU.identita.valore
                Dim stato As String = ""
                ' The prefix follows portmirror.IsOpen at the moment of the call. Port name and
                ' baud rate are appended even when disconnected, so the text ends with the port,
                ' "@", the rate and "bps", for example 19200 bps.
                Select Case IntX.portmirror.IsOpen
                    Case False
                        stato = GetWord("Disconnected")
                    Case True
                        stato = GetWord("Connected")
                End Select
                barra_stato.Panels(1).Text = stato & GetWord("OnCom") & IntX.portmirror.Port & " @ " & IntX.portmirror.BaudRate & " bps"

            Case 2
                ' The time pattern separates minutes and seconds with a period, so a time of
                ' 14:05:09 appears as 14:05.09 after the dd/MM/yyyy date.
                barra_stato.Panels(3).Text = Format(Now, "dd/MM/yyyy") & " " & Format(Now, "HH:mm.ss")
        End Select
    End Sub

End Class

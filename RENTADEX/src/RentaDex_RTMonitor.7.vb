Option Strict Off
Option Explicit On
Partial Public Class RentaDex_RTMonitor
    Inherits System.Windows.Forms.Form
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.
#Disable Warning BC42105 ' Non è possibile convertire la funzione a un valore restituito 'Sub' in 'Integer' perché
#Disable Warning BC42106 ' alcuni percorsi di controllo della funzione non restituiscono un valore.

    
    ''' <summary>
    ''' Builds the caption for signal slot indice: the localized name, then valore times coeff in
    ''' that signal's format, then its unit.
    ''' </summary>
    Private Function get_sign_l(ByVal indice As Int16) As String
        Dim segnale As IntX.segnale
        Dim platform_crr_var As Integer = 0
        If RENTADEX.IntX.platform = "Platform : oCtANe" Then platform_crr_var = 1

        ' Example on that platform: index 5 gives gas pressure (6 - 1) and index 10 gives battery
        ' voltage (11 - 1). Index 13 then matches no case.
        Select Case indice
            Case 0 'rpm 1 contagiri
                segnale = RENTADEX.IntX.iniettore_benzina.rpm
                Return Languages.GetWord("rpm") & " " & Format(segnale.valore * segnale.coeff, "0") & " " & segnale.unita

            Case 1 'primofase 2 piofase
                segnale = RENTADEX.IntX.iniettore_benzina.apertura
                Return Languages.GetWord("PetTime") & " " & Format(segnale.valore * segnale.coeff, "0.0") & " " & segnale.unita

            Case 2 'primofaseGas
                segnale = RENTADEX.IntX.iniettore_gas.apertura
                Return Languages.GetWord("GasTime") & " " & Format(segnale.valore * segnale.coeff, "0.0") & " " & segnale.unita

            Case 3 'lambda1
                segnale = RENTADEX.IntX.lambda.primaria
                Return Languages.GetWord("Lambda1") & " " & Format(segnale.valore * segnale.coeff, "0.00") & " " & segnale.unita

            ' On the "Platform : oCtANe" platform this case becomes 4. Because it stands before
            ' Case 4, it catches index 4, so Lambda2 is never shown there and every later signal
            ' moves down one index.
            Case 5 - platform_crr_var 'map pressione 6 pressione
                segnale = RENTADEX.IntX.pressione.map
                Return Languages.GetWord("MAP") & " " & Format(segnale.valore * segnale.coeff, "0.00") & " " & segnale.unita

            Case 4 'lambda2
                segnale = RENTADEX.IntX.lambda.secondaria
                Return Languages.GetWord("Lambda2") & " " & Format(segnale.valore * segnale.coeff, "0.00") & " " & segnale.unita

            Case 6 - platform_crr_var 'pressione GAS
                segnale = RENTADEX.IntX.pressione.gas
                Return Languages.GetWord("snamepgas") & " " & Format(segnale.valore * segnale.coeff, "0.00") & " " & segnale.unita

            Case 7 - platform_crr_var 'ritardo chius gas
                segnale = RENTADEX.IntX.iniettore_gas.rit_chiusura
                Return Languages.GetWord("GasPostcloseTime") & " " & Format(segnale.valore * segnale.coeff, "0.0") & " " & segnale.unita

            Case 8 - platform_crr_var 'temperatura GAS
                segnale = RENTADEX.IntX.temperatura.gas
                Return Languages.GetWord("tgas") & " " & Format(segnale.valore * segnale.coeff, "0") & " " & segnale.unita

            Case 9 - platform_crr_var 'tempraridut
                segnale = RENTADEX.IntX.temperatura.riduttore
                Return Languages.GetWord("trid") & " " & Format(segnale.valore * segnale.coeff, "0") & " " & segnale.unita

            Case 10 - platform_crr_var 'temperature sk
                segnale = RENTADEX.IntX.temperatura.scheda
                Return Languages.GetWord("tempsk") & " " & Format(segnale.valore * segnale.coeff, "0") & " " & segnale.unita

            Case 11 - platform_crr_var 'tensione di batteria
                segnale = RENTADEX.IntX.ECU.tens_batteria
                Return Languages.GetWord("vbatt") & " " & Format(segnale.valore * segnale.coeff, "0.00") & " " & segnale.unita

            Case 12 - platform_crr_var
                segnale = RENTADEX.IntX.ECU.tens_batteria
                Return Languages.GetWord("vbatt") & " " & Format(segnale.valore * segnale.coeff, "0.00") & " " & segnale.unita

            Case 13 - platform_crr_var
                segnale = RENTADEX.IntX.ECU.tens_batteria
                Return Languages.GetWord("vbatt") & " " & Format(segnale.valore * segnale.coeff, "0.00") & " " & segnale.unita
            ' Any unmatched index returns 1, which becomes the text "1" under Option Strict Off.
            Case Else
                Return 1
        End Select
    End Function

    Public Sub ChartResetSeries(ByVal serie As Byte)

        Try
            Dim c As Integer
            With monitor_segnali
                ' The loop covers 0 to NValues inclusive. Any exception is swallowed and leaves
                ' the series partly reset.
                For c = 0 To .NValues : .Value(serie, c) = 12 : Next
            End With
            Exit Sub
        Catch
            Exit Sub
        End Try
    End Sub

    ''' <summary>
    ''' Sets the injection chart to 250 points in two series, each filled with a flat value.
    ''' </summary>
    Public Sub resetchart()

        Try
            With monitor_iniezione
                .NValues = 250
                .NSeries = 2
                Dim c As Integer
                For c = 0 To .NValues
                    .Value(0, c) = 9
                    .Value(1, c) = 6
                Next
                monitor_iniezione.Update()
                monitor_iniezione.Refresh()
            End With
            ' Reached only if the chart calls succeed, because an exception skips clearing these
            ' labels.
            Label1.Text = "" : Label12.Text = "" : Label13.Text = ""
            Exit Sub
        Catch : Exit Sub
        End Try
    End Sub


    Private Sub Timer2_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Only the first tick after loading hides load_frame, sets the 1000 ms period and clears
        ' the chart.
        If load_frame.Visible = True Then load_frame.Visible = False : Timer2.Interval = 1000 : resetchart()
        ' Turning the timer off and on restarts its interval, so the next tick counts from the end
        ' of refresh_statusbar. If that call throws, the timer stays off.
        Timer2.Enabled = False
        refresh_statusbar(2)
        Timer2.Enabled = True
    End Sub

    'refreshelse
    Public Sub refreshelse()

        Dim statogpl As String = ""
        StatoIniettoriBenzina()
        StatoIniettoriGas()
        Dim sc1 As String

        If RENTADEX.IntX.rs232_connection = True Then
            aggiorna_pilot(RENTADEX.IntX.commutatore.livello.valore, RENTADEX.IntX.commutatore.stato.valore)
            sc1 = RENTADEX.IntX.commutatore.DescrizioneStato.valore

            ' A state text not listed here leaves statogpl empty and Label3 in its previous
            ' colour.
            Select Case RENTADEX.IntX.commutatore.DescrizioneStato.valore
                Case "pg1"
                    statogpl = Variabili_applicazione.Wptg : statogpl = statogpl & " " & Variabili_applicazione.Wptg1d : Label3.BackColor = Color.Gold
                    ' F1R counts tenths of a second, so 57 shows "5 sec". The count appears only
                    ' above 10, that is from 1.1 s up; the same holds for F2R to F4R below.
                    If RENTADEX.IntX.commutatore.F1R.valore > 10 Then statogpl = statogpl & " (" & Int((RENTADEX.IntX.commutatore.F1R.valore / 10) + 0) & " sec)"

                Case "pg2"
                    statogpl = Variabili_applicazione.Wptg : statogpl = statogpl & " " & Variabili_applicazione.Wptg2d : Label3.BackColor = Color.Gold
                    If RENTADEX.IntX.commutatore.F2R.valore > 10 Then statogpl = statogpl & " (" & Int((RENTADEX.IntX.commutatore.F2R.valore / 10) + 0) & " sec)"

                Case "pg3"
                    statogpl = Variabili_applicazione.Wptg : Label3.BackColor = Color.Gold : statogpl = statogpl & " " & Variabili_applicazione.Wptg3d
                    If RENTADEX.IntX.commutatore.F3R.valore > 10 Then statogpl = statogpl & " (" & Int((RENTADEX.IntX.commutatore.F3R.valore / 10) + 0) & " sec)"

                Case "pg4"
                    statogpl = Variabili_applicazione.Wptg : statogpl = statogpl & " " & Variabili_applicazione.Wptg4d : Label3.BackColor = Color.Gold
                    If RENTADEX.IntX.commutatore.F4R.valore > 10 Then statogpl = statogpl & " (" & Int((RENTADEX.IntX.commutatore.F4R.valore / 10) + 0) & " sec)"

                Case "gas"
                    Label3.BackColor = Color.GreenYellow : statogpl = Variabili_applicazione.Wgas

                Case "pet"
                    Label3.BackColor = Color.OrangeRed : statogpl = Variabili_applicazione.Wpetrol
            End Select
        End If

        ' This is checked even without a serial link. When the bit is set, Weoff is appended and
        ' dark red replaces the colour chosen above.
        If CDbl(Mid(RENTADEX.IntX.ToBinary(RENTADEX.IntX.commutatore.stato.valore), 9, 1)) = 1 Then
            statogpl = statogpl & " " & Variabili_applicazione.Weoff : Label3.BackColor = Color.DarkRed
        End If

        If play = True Then Button1.Enabled = True Else Button1.Enabled = False
        Label3.Text = statogpl
        Dim framebin As String

        ' Each LED reads one character of the ErroriCorrenti1 string (positions 3, 4, 5, 6, 8, 9).
        ' led_contagiri reads character 9 of the switch state, the same one tested for Weoff.
        If play = True Then
            framebin = RENTADEX.IntX.ToBinary(RENTADEX.IntX.ECU.ErroriCorrenti1.valore)
            DevCkStat(led_termometro_ridutt, Mid(RENTADEX.IntX.ToBinary(RENTADEX.IntX.ECU.ErroriCorrenti1.valore), 3, 1))
            DevCkStat(led_termometro_gas, Mid(RENTADEX.IntX.ToBinary(RENTADEX.IntX.ECU.ErroriCorrenti1.valore), 4, 1))
            DevCkStat(led_manometro_gas, Mid(RENTADEX.IntX.ToBinary(RENTADEX.IntX.ECU.ErroriCorrenti1.valore), 5, 1))
            DevCkStat(led_manometro_map, Mid(RENTADEX.IntX.ToBinary(RENTADEX.IntX.ECU.ErroriCorrenti1.valore), 6, 1))
            DevCkStat(led_termometro_sk, Mid(RENTADEX.IntX.ToBinary(RENTADEX.IntX.ECU.ErroriCorrenti1.valore), 8, 1))
            DevCkStat(led_vbatt, Mid(RENTADEX.IntX.ToBinary(RENTADEX.IntX.ECU.ErroriCorrenti1.valore), 9, 1))
            DevCkStat(led_contagiri, Mid(RENTADEX.IntX.ToBinary(RENTADEX.IntX.commutatore.stato.valore), 9, 1))
        End If


    End Sub
    ''' <summary>
    ''' "0" shows green and "1" shows red; any other string leaves the image unchanged. oggetto is
    ''' late bound, so it must expose a settable image member at run time.
    ''' </summary>
    Public Sub DevCkStat(ByVal oggetto As Object, ByVal stato As String)

        Dim ON_IMA As Image : ON_IMA = My.Resources.led_medio_verde
        Dim OFF_IMA As Image : OFF_IMA = My.Resources.led_medio_giallo
        Dim full_IMA As Image : full_IMA = My.Resources.led_medio_rosso

        Select Case stato
            Case "0" : oggetto.image = ON_IMA
            Case "1" : oggetto.image = full_IMA
        End Select
    End Sub
    ''' <summary>
    ''' Draws the tank level and fuel-switch lamps. With play off, all lamps are hidden and Button3
    ''' is disabled.
    ''' </summary>
    Public Sub aggiorna_pilot(ByVal livello As Byte, ByVal stato As Byte)

        Dim stato_pilot As Byte

        If play = True Then
            ' Levels 1 to 4 light that many green bars, and level 0 lights only the red one. Any
            ' other value leaves the bars as they were.
            Select Case livello
                Case 4
                    r1.Visible = False : v1.Visible = True : v2.Visible = True : v3.Visible = True : v4.Visible = True
                Case 3
                    r1.Visible = False : v1.Visible = True : v2.Visible = True : v3.Visible = True : v4.Visible = False
                Case 2
                    r1.Visible = False : v1.Visible = True : v2.Visible = True : v3.Visible = False : v4.Visible = False
                Case 1
                    r1.Visible = False : v1.Visible = True : v2.Visible = False : v3.Visible = False : v4.Visible = False
                Case 0 : r1.Visible = True : v1.Visible = False : v2.Visible = False : v3.Visible = False : v4.Visible = False
            End Select
            ' Bit positions are characters of the ToBinary string, counted from the left by Mid.
            If CDbl(Mid(RENTADEX.IntX.ToBinary(stato), 6, 1)) = 1 Then vs.Visible = True : rs.Visible = False
            If CDbl(Mid(RENTADEX.IntX.ToBinary(stato), 8, 1)) = 1 Then vs.Visible = False : rs.Visible = True
            ' The Else belongs to the inner If, so with this bit set the two lamps swap on every
            ' call and blink across refreshes. Being tested last, it overrides what bits 6 and 8
            ' set.
            If CDbl(Mid(RENTADEX.IntX.ToBinary(stato), 7, 1)) = 1 Then If vs.Visible = True Then rs.Visible = True : vs.Visible = False Else rs.Visible = False : vs.Visible = True
            Button3.Enabled = True
            Label16.Text = Languages.GetWord("FuelLev") & " " & RENTADEX.IntX.commutatore.livello.valore & "/4" & vbNewLine
        Else
            r1.Visible = False : v1.Visible = False : v2.Visible = False : v3.Visible = False
            v4.Visible = False : vs.Visible = False : rs.Visible = False : Button3.Enabled = False
            Label16.Text = ""
        End If

    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

        ' SelectedIndex is 0-based while injectors count from 1. With no selection (-1), both
        ' fields get 0 and no injector stays lit. Both copies must hold the same value.
        Variabili_applicazione.iniettore_osservato = ComboBox1.SelectedIndex + 1
        RENTADEX.IntX.iniettore_osservato = ComboBox1.SelectedIndex + 1

        ' All eight are cleared first so that only the chosen injector stays highlighted.
        c1.Image = Nothing
        c2.Image = Nothing
        c3.Image = Nothing
        c4.Image = Nothing
        c5.Image = Nothing
        c6.Image = Nothing
        c7.Image = Nothing
        c8.Image = Nothing
        c1.ForeColor = Color.White
        c2.ForeColor = Color.White
        c3.ForeColor = Color.White
        c4.ForeColor = Color.White
        c5.ForeColor = Color.White
        c6.ForeColor = Color.White
        c7.ForeColor = Color.White
        c8.ForeColor = Color.White

        Select Case ComboBox1.SelectedIndex + 1
            Case 1 : c1.Image = My.Resources.led_piccolo_blu : c1.ForeColor = Color.Red
            Case 2 : c2.Image = My.Resources.led_piccolo_blu : c2.ForeColor = Color.Red
            Case 3 : c3.Image = My.Resources.led_piccolo_blu : c3.ForeColor = Color.Red
            Case 4 : c4.Image = My.Resources.led_piccolo_blu : c4.ForeColor = Color.Red
            Case 5 : c5.Image = My.Resources.led_piccolo_blu : c5.ForeColor = Color.Red
            Case 6 : c6.Image = My.Resources.led_piccolo_blu : c6.ForeColor = Color.Red
            Case 7 : c7.Image = My.Resources.led_piccolo_blu : c7.ForeColor = Color.Red
            Case 8 : c8.Image = My.Resources.led_piccolo_blu : c8.ForeColor = Color.Red
        End Select
    End Sub

    Private Sub RadioButton1_CheckedChanged(sender As Object, e As EventArgs) Handles RadioButton1.CheckedChanged
        chartmode_switch()
    End Sub

    Private Sub chartmode_switch()

        Try
            With monitor_segnali
                ' The series count is set before the fill loop, which writes series 0 to 17.
                .NSeries = 18
                If RadioButton1.Checked = True Then
                    ' Bar mode keeps a single point per series.
                    .Gallery = SysaVo.ChartFX.Gallery.Bar : .NValues = 1
                Else
                    ' Line mode keeps 101 points, zeroed here so earlier values do not show.
                    .Gallery = SysaVo.ChartFX.Gallery.Lines : .NValues = 101
                    Dim i As Integer
                    For i = 0 To 101
                        .Value(0, i) = 0 : .Value(1, i) = 0 : .Value(2, i) = 0 : .Value(3, i) = 0 : .Value(4, i) = 0
                        .Value(5, i) = 0 : .Value(6, i) = 0 : .Value(7, i) = 0 : .Value(8, i) = 0 : .Value(9, i) = 0
                        .Value(10, i) = 0 : .Value(11, i) = 0 : .Value(12, i) = 0 : .Value(13, i) = 0 : .Value(14, i) = 0
                        .Value(15, i) = 0 : .Value(16, i) = 0 : .Value(17, i) = 0
                    Next i
                End If
            End With
            Exit Sub
        Catch
            Exit Sub
        End Try
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Variabili_applicazione.ComunicazioneImpegnata = False : Timer1.Enabled = False
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        ' This only stores the command code in IntX.comando_out; nothing is sent from this
        ' handler. Button3 is enabled only while play is on.
        RENTADEX.IntX.comando_out = &H50
    End Sub

    Private Sub Frequenza_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Frequenza.ValueChanged
        ' The new rate reaches IntX.FreqRTM as soon as the control changes.
        RENTADEX.IntX.FreqRTM = Val(Frequenza.Value)
    End Sub

    Private Sub Button4_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub
    Private Sub ToolsRefresh(sender As Object, e As EventArgs) Handles CheckBox1.CheckedChanged, CheckBox2.CheckedChanged, _
        CheckBox3.CheckedChanged, CheckBox4.CheckedChanged, CheckBox5.CheckedChanged, _
        CheckBox6.CheckedChanged, CheckBox7.CheckedChanged, CheckBox8.CheckedChanged, _
        CheckBox11.CheckedChanged, CheckBox12.CheckedChanged, CheckBox13.CheckedChanged, _
        CheckBox14.CheckedChanged
        ToolsRefreshSub()
    End Sub
    Private Sub ToolsRefreshSub()

        ' Each option shows or hides a gauge, its caption and its error LED together, so an LED
        ' never shows without its gauge.
        Termometro_acqua.Visible = CheckBox6.Checked : trid_lab.Visible = CheckBox6.Checked : led_termometro_ridutt.Visible = CheckBox6.Checked
        termometro_gas.Visible = CheckBox5.Checked : tgas_lab.Visible = CheckBox5.Checked : led_termometro_gas.Visible = CheckBox5.Checked
        manometro_map.Visible = CheckBox1.Checked : e_manometro_map.Visible = CheckBox1.Checked : led_manometro_map.Visible = CheckBox1.Checked
        manometro_gas.Visible = CheckBox2.Checked : e_manometro_gas.Visible = CheckBox2.Checked : led_manometro_gas.Visible = CheckBox2.Checked
        voltmetro_batteria.Visible = CheckBox3.Checked : e_voltmetro_batt.Visible = CheckBox3.Checked : led_vbatt.Visible = CheckBox3.Checked
        termometro_sk.Visible = CheckBox8.Checked : e_termometro_sk.Visible = CheckBox8.Checked : led_termometro_sk.Visible = CheckBox8.Checked
        contagiri.Visible = CheckBox7.Checked : e_rpm.Visible = CheckBox7.Checked : led_contagiri.Visible = CheckBox7.Checked
        ' CheckBox13 governs both the chart and its series list.
        frame_manometri.Visible = CheckBox11.Checked : monitor_segnali.Visible = CheckBox13.Checked : CheckedListBox1.Visible = CheckBox13.Checked
        ' CheckBox9 is usable only while CheckBox4 is checked.
        CheckBox9.Enabled = CheckBox4.Checked
        meckstyle(CheckBox1) : meckstyle(CheckBox2) : meckstyle(CheckBox3)
        meckstyle(CheckBox4) : meckstyle(CheckBox5) : meckstyle(CheckBox6)
        meckstyle(CheckBox7) : meckstyle(CheckBox8) : meckstyle(CheckBox11)
        meckstyle(CheckBox12) : meckstyle(CheckBox13) : meckstyle(CheckBox14)

    End Sub
    Public Sub meckstyle(ByVal ck As CheckBox)
        If ck.Checked = True Then ck.Image = My.Resources.led_piccolo_verde Else ck.Image = My.Resources.led_piccolo_grigio
    End Sub
    Private Sub CheckedListBox1_SelectedValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedValueChanged
        CKLISTBOX_REFRESH()
    End Sub
    ''' <summary>
    ''' List item i drives chart series i, so the chart needs at least as many series as the list
    ''' has items; chartmode_switch sets 18.
    ''' </summary>
    Public Sub MonSerKeyItems()

        Dim i As Integer
        For i = 0 To CheckedListBox1.Items.Count - 1
            monitor_segnali.SerKey(i) = CheckedListBox1.Items(i) & "      "
            monitor_segnali.Series(i).Visible = CheckedListBox1.GetItemChecked(i)
            monitor_segnali.Series(i).Color = getcolor(i)
        Next
    End Sub

End Class

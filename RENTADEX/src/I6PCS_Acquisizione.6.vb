' Runs one pass of a closed-loop calibration that trims a gas correction until the sampled petrol
' injection time at minimum settles near the reference TInjMinimo, and is meant to be called
' repeatedly. Each pass refreshes the on-screen readings, pushes the latest injection time and
' reducer pressure into shift buffers, and averages the nonzero pressure samples. Only passes
' whose rpm, MAP and injection time fall inside the acquisition windows count. After a warm-up,
' every few such passes the integrators IntegratoreGas and IntegratoreGas2 are nudged up or down
' and the base map is rebuilt. ContatoreScansioni counts steady passes; reaching
' CalGasMinNScanCorr stores the trim, and the first success swaps Timer1 for Timer2.
Imports System.Drawing
Partial Public Class I6PCS_Acquisizione
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Depends on form-level state that persists between calls: ContatoreScansioni, prewait,
    ''' PrescalerCorrettore, PRESCALER2 and both integrators. Only the locals, including somma and
    ''' campioni, start from zero on each call, so the pressure average is recomputed from the whole
    ''' buffer every time.
    ''' </summary>
    Sub CalibraturaGasMinimo()

        Dim col As Integer
        Dim campioni As Integer
        Dim somma As Integer
        ' Signed distance of the current injection time from TInjMinimo, in the same units that
        ' are displayed divided by 10 as ms; a positive value means the petrol injector is running
        ' longer than the reference.
        Dim variazione_tinj As Short
        Dim Tinj_corrente As Short
        Dim incremento_GAS As Byte


        ' Bold font that highlights ls8 while the step is in progress; ls8 turns green on
        ' completion.
        Dim stileCella As New Font(ls1.Font, FontStyle.Bold)

        m1.Visible = True
        m2.Visible = True

        Lsnow.Text = Languages.GetWord("CalibGasTune") & " - " & Languages.GetWord("CalibMin")
        If CalibOk Then
            ' Once calibration has succeeded, the message also shows the stored average reducer
            ' pressure, kept in hundredths of a bar, so 120 is shown as 1.2 bar; the progress bar
            ' is not updated in this case.
            messaggio.Text = Languages.GetWord("CalibMinMsg") & vbCrLf & Languages.GetWord("CalibMsgDoWithPress") & CStr(PressioneMediaRiduttoreST / 100) & " bar"
        Else
            messaggio.Text = Languages.GetWord("CalibMinMsg")
            ' Progress is 100 / (N / count), which equals 100*count/N truncated by Int. For
            ' example, N = 20 and count = 5 give 100 / 4 = 25%. With count 0 the inner Double
            ' division is infinite and the result is 0.
            eseguito.Text = CStr(Int(100 / (CalGasMinNScanCorr / ContatoreScansioni))) + "%"
            ProgressBar1.Value = Int(100 / (CalGasMinNScanCorr / ContatoreScansioni))
        End If

        resettacelle()

        ' Times are shown divided by 10 as milliseconds, so a TInjMinimo of 45 reads "4.5 ms";
        ' pressures are divided by 100 and shown in bar.
        LC1.Text = "TInj@Min   : " & Format(TInjMinimo / 10, "0.0") + " ms"
        LC2.Text = "Tinj Curr  : " & Format(IntX.iniettore_benzina.iniezione_campionata.valore / 10, "0.0") + " ms"
        LC3.Text = "Gas Trim.  : " & IntegratoreGas2 / 10 & " ms"
        LC4.Text = "Gas Press. : " & Format(IntX.pressione.gas.valore / 100 / 1, "0.00") + " bar"
        LC5.Text = "RPM           : " & rpm

        ls8.ForeColor = Color.Red
        ls8.Font = stileCella

        ' The gauge works in hundreds of rpm, so thresholds 1 and 2 sit at 5 and 12 on that same
        ' scale.
        rpmmet.Needle.Value = rpm / 100
        rpmmet.Scale.Thresholds.Item(1).Value = 5
        rpmmet.Scale.Thresholds.Item(2).Value = 12
        testtimes(True)

        ' Shift buffer: the newest sample goes into slot N, then every slot takes its upper
        ' neighbour's value and slot 0's old value is dropped. Slots N-1 and N then both hold the
        ' newest value. With N = 3, [a,b,c,d] plus e becomes [a,b,c,e] and then [b,c,e,e]. CByte
        ' raises an overflow if the value is outside 0–255.
        ArrayTInj(CalGasMinNScanCorr) = CByte(IntX.iniettore_benzina.iniezione_campionata.valore)
        For col = 0 To CalGasMinNScanCorr - 1
            ArrayTInj(col) = ArrayTInj(col + 1)
        Next col
        ' The gear image marks the calibration as running; it is replaced by OK1 when the trim is
        ' accepted.
        fp5.BackgroundImage = MyResources.gear_321

        If LPGopt.Checked Then
            ' With LPG and a zero counter (the first pass, or right after a completion that left
            ' it at zero), the line is regenerated from the current trim before any sampling. The
            ' endpoints here carry one more unit than in the adjustment steps below.
            If ContatoreScansioni = 0 Then   'verifica preliminare 

                mkline(1, 250, CInt(1 + IntegratoreGas2 + 1), CInt(250 + IntegratoreGas2 + 1))


                ' IntX.RefreshTimer stays stopped for the whole AggiornaMappaBase rebuild and is
                ' restarted after it; every adjustment below repeats this order.
                IntX.RefreshTimer.Enabled = False
                AggiornaMappaBase()
                IntX.RefreshTimer.Enabled = True

            End If
        End If

        If LPGopt.Checked Then
            ' Steady-sample phase for LPG. All window bounds are exclusive. RPM or MAP outside its
            ' window turns the message red and restarts the count at 1. An injection time outside
            ' its window only skips the pass, leaving the counter as it was.
            If ContatoreScansioni < CalGasMinNScanCorr Then

                If rpm < AcquisizBenzMinRpmMax And rpm > AcquisizBenzMinRpmMin Then  ' approssimazioni rpmm#
                    If IntX.pressione.map_campionato.valore < AcquisizBenzMinMapMax And IntX.pressione.map_campionato.valore > AcquisizBenzMinMapMin Then
                        If IntX.iniettore_benzina.iniezione_campionata.valore < AcquisizBenzMinTempoMax And IntX.iniettore_benzina.iniezione_campionata.valore > AcquisizBenzMinTempoMin Then

                            Tinj_corrente = CShort(IntX.iniettore_benzina.iniezione_campionata.valore)    ' approssimazioni Tinj#

                            ' Default step of 2. It is replaced by the correction factor of the
                            ' last drift threshold that the tests below find exceeded.
                            incremento_GAS = 2
                            variazione_tinj = CShort(Tinj_corrente - TInjMinimo)
                            ' Counts every qualifying pass, warm-up passes included, so it may
                            ' already exceed 5 when the warm-up ends.
                            PrescalerCorrettore = PrescalerCorrettore + 1


                            m1.Needle.Value = CDbl(variazione_tinj / 10)


                            ' Same shift scheme as ArrayTInj, applied to the reducer pressure.
                            ArrayPressioneRiduttore(CalGasMinNScanCorr) = CByte(IntX.pressione.gas.valore)
                            For col = 0 To CalGasMinNScanCorr - 1
                                ArrayPressioneRiduttore(col) = ArrayPressioneRiduttore(col + 1)
                            Next col

                            ' Only nonzero slots enter the average, so slots left at zero by a
                            ' cleared buffer don't pull it down. For example, [0,120,130] gives
                            ' 250 / 2 = 125, and CShort rounds halves to even. When every slot is
                            ' zero, the average is set to 0 rather than dividing by a zero
                            ' campioni.
                            For col = 0 To CalGasMinNScanCorr
                                If ArrayPressioneRiduttore(col) > 0 Then
                                    somma = somma + ArrayPressioneRiduttore(col)
                                    campioni = campioni + 1
                                End If
                            Next

                            If somma > 0 Then
                                PressioneMediaRiduttore = CShort(somma / campioni)
                            Else : PressioneMediaRiduttore = 0
                            End If

                            ' Warm-up: the first tunewaittime qualifying passes only increment
                            ' prewait. After that prewait is pinned at tunewaittime, so each later
                            ' pass goes straight to the correction and counting steps.
                            If prewait < tunewaittime Then
                                prewait += 1
                            Else
                                prewait = tunewaittime

                                ' A correction is attempted at most on every sixth qualifying pass
                                ' after warm-up, because the prescaler is cleared once it passes
                                ' 5.
                                If PrescalerCorrettore > 5 Then
                                    PrescalerCorrettore = 0

                                    ' The dead band is asymmetric in integers. With TInjMinimo 40
                                    ' and a tolerance of 3, gas is raised when Tinj is 43 or more
                                    ' and lowered when it is 36 or less. Values from 37 to 42
                                    ' leave the integrators unchanged.
                                    If Tinj_corrente > TInjMinimo + CalGasMinTolleranzaTempo - 1 Then
                                        ' Raising stops once IntegratoreGas2 reaches
                                        ' CalGasMinIntegratoreMax.
                                        If IntegratoreGas2 < CalGasMinIntegratoreMax Then      ' Livello0 > Da integratore a finestra?
                                            ' The three drift tests run in sequence, so the last
                                            ' one passed sets the step. If variazione_tinj exceeds
                                            ' the small and large thresholds but not the very
                                            ' large one, the large factor is used.
                                            If variazione_tinj > CalgasMinDerivaPiccola Then   ' Livello1 > Funzione Granularità  - deriva piccola
                                                incremento_GAS = CalgasMinDerivaPiccolaFattoreCorrezione
                                            End If                                    '    Fine Livello1
                                            If variazione_tinj > CalgasMinDerivaGrande Then     ' Livello1 > Funzione Granularità - deriva grande
                                                incremento_GAS = CalgasMinDerivaGrandeFattoreCorrezione
                                            End If                                        ' Fine Livello1
                                            If variazione_tinj > CalgasMinDerivaGrandissima Then     ' Livello1 > Funzione Granularità - deriva grandissima
                                                incremento_GAS = CalgasMinDerivaGrandissimaFattoreCorrezione
                                            End If                                        ' Fine Livello1

                                            messaggio.Text = Languages.GetWord("CalibTrimming") & "+" & Languages.GetWord("CalibTrimmingSign")
                                            ' Repaints the form so the trimming message is visible
                                            ' before the map is rebuilt.
                                            Refresh()
                                            ' Both integrators move by the same step. Only
                                            ' IntegratoreGas2 is clamped for CNG below, so the two
                                            ' can drift apart.
                                            IntegratoreGas = IntegratoreGas + incremento_GAS
                                            IntegratoreGas2 = IntegratoreGas2 + incremento_GAS
                                            If CNGopt.Checked Then
                                                ' With CNG, IntegratoreGas2 is capped at
                                                ' IntgasMinimoReg even if the step would take it
                                                ' past that value.
                                                If IntegratoreGas2 > IntgasMinimoReg Then  'Verifica se supera valore min regolatore cng
                                                    IntegratoreGas2 = IntgasMinimoReg
                                                End If
                                            End If

                                            ' Both line endpoints are offset by the new trim, so
                                            ' an IntegratoreGas2 of 12 gives mkline(1, 250, 13,
                                            ' 262).
                                            mkline(1, 250, CInt(1 + IntegratoreGas2), CInt(250 + IntegratoreGas2))
                                            IntX.RefreshTimer.Enabled = False
                                            AggiornaMappaBase()
                                            IntX.RefreshTimer.Enabled = True
                                            ' After a change the count restarts; the increment at
                                            ' the end of this pass leaves it at 2.
                                            ContatoreScansioni = 1
                                        End If

                                    Else

                                        If Tinj_corrente < TInjMinimo - CalGasMinTolleranzaTempo Then  'verifica deriva lieve
                                            ' Lowering stops once IntegratoreGas2 is at or below
                                            ' CalGasMinIntegratoreMin. No clamp is applied, so one
                                            ' step may go below that limit.
                                            If IntegratoreGas2 > CalGasMinIntegratoreMin Then             ' Livello0 > Da integratore a finestra?
                                                ' Mirror of the raising tests, using the negated
                                                ' thresholds.
                                                If variazione_tinj < -CalgasMinDerivaPiccola Then        ' Livello1 > Funzione Granularità - deriva piccola
                                                    incremento_GAS = CalgasMinDerivaPiccolaFattoreCorrezione
                                                End If                                    ' Fine Livello1
                                                If variazione_tinj < -CalgasMinDerivaGrande Then     ' Livello1 > Funzione Granularità  - deriva grande
                                                    incremento_GAS = CalgasMinDerivaGrandeFattoreCorrezione
                                                End If
                                                If variazione_tinj < -CalgasMinDerivaGrandissima Then     ' Livello1 > Funzione Granularità - deriva grandissima
                                                    incremento_GAS = CalgasMinDerivaGrandissimaFattoreCorrezione
                                                End If
                                                messaggio.Text = Languages.GetWord("CalibTrimming") & "-" & Languages.GetWord("CalibTrimmingSign")
                                                Refresh()
                                                IntegratoreGas = IntegratoreGas - incremento_GAS      'Integratore a finestra
                                                IntegratoreGas2 = IntegratoreGas2 - incremento_GAS
                                                mkline(1, 250, CInt(1 + IntegratoreGas2), CInt(250 + IntegratoreGas2)) 'Salva tabella
                                                IntX.RefreshTimer.Enabled = False
                                                AggiornaMappaBase()
                                                IntX.RefreshTimer.Enabled = True
                                                ContatoreScansioni = 1

                                            End If

                                        End If

                                    End If
                                End If

                                ' The needle shows the current trim in ms, after dividing by 10.
                                m2.Needle.Value = CDbl(IntegratoreGas2 / 10)

                                ' The counter advances on every qualifying pass after warm-up,
                                ' whether or not an adjustment was made.
                                ContatoreScansioni += 1
                                messaggio.ForeColor = Color.Green
                            End If
                        End If 'Fine Verifica singola iniezione #Tinj       
                    Else
                        ' MAP outside its window; the steady count starts over.
                        messaggio.ForeColor = Color.Red
                        ContatoreScansioni = 1
                    End If 'Fine Verifica singola iniezione #MAP	
                Else
                    messaggio.ForeColor = Color.Red
                    ContatoreScansioni = 1
                End If 'Fine Verifica singola iniezione #RPM
            Else ' SE NUMERO MASSIMO DI Accumulazione TINJ RAGGIUNTE
                ' Completion: the correction fields for the four speed bands all become 100 plus
                ' IntegratoreGas, not IntegratoreGas2, so a value of 7 gives 107.
                correttore2000 = 100 + IntegratoreGas
                correttore3000 = 100 + IntegratoreGas
                correttore4000 = 100 + IntegratoreGas
                correttore5000 = 100 + IntegratoreGas

                messaggio.ForeColor = Color.Green
                messaggio.Text = Languages.GetWord("CalibTuneOk")

                Try
                    ' The gas minimum time is the reference plus the trim, so 40 + 12 = 52, shown
                    ' as "5.2 ms". Any exception here is discarded; if the first assignment fails,
                    ' both fields keep their earlier values.
                    TInjMinimoGas = TInjMinimo + IntegratoreGas2
                    IntGasMinimo = IntegratoreGas2
                Catch : End Try

                L41.Text = "   Ref.    : " & Format(TInjMinimo / 10, "0.0") + " ms"
                L42.Text = "   T.inj : " & Format(TInjMinimoGas / 10, "0.0") + " ms"
                L43.Text = "   Trimmer : " & Format(IntegratoreGas2 / 10, "0.0") + " ms"
                L44.Text = "   Press.Rid : " & Format(PressioneMediaRiduttore / 100, "0.00") + " bar"

                ' The counter is cleared so the next pass starts over; below, it is set to 5
                ' instead when calibration had already succeeded.
                ContatoreScansioni = 0

                ls8.ForeColor = Color.Green
                fp5.BackgroundImage = My.Resources.OK1


                ' First success: CalibOk is set, Button3 appears, Timer1 is stopped and Timer2
                ' started, the average pressure is saved, and " (pause)" is appended to the
                ' message.
                If Not CalibOk Then
                    CalibOk = True

                    Button3.Visible = True
                    Timer1.Enabled = False
                    Timer2.Enabled = True
                    ls8.ForeColor = Color.Green
                    fp5.BackgroundImage = My.Resources.OK1
                    PressioneMediaRiduttoreST = PressioneMediaRiduttore
                    messaggio.Text = messaggio.Text & " (pause)"
                Else
                    ' Later completions save the new pressure and resume counting from 5 instead
                    ' of 0. They also zero slots 0–100 of the pressure buffer, so the next average
                    ' uses only fresh samples; the buffer must have at least 101 entries.
                    PressioneMediaRiduttoreST = PressioneMediaRiduttore
                    ContatoreScansioni = 5
                    For col = 0 To 100
                        ArrayPressioneRiduttore(col) = 0
                    Next
                End If

            End If

        Else

            ' Non-LPG path with the same windows and buffers. Out-of-window passes reset the count
            ' to 0, and corrections are attempted on every eleventh qualifying pass. Each
            ' adjustment moves the integrators by exactly one unit; raising is capped by
            ' IntgasMinimoReg, and lowering stops at 1.
            If ContatoreScansioni < CalGasMinNScanCorr Then

                If rpm < AcquisizBenzMinRpmMax And rpm > AcquisizBenzMinRpmMin Then  ' approssimazioni rpmm#
                    If IntX.pressione.map_campionato.valore < AcquisizBenzMinMapMax And IntX.pressione.map_campionato.valore > AcquisizBenzMinMapMin Then
                        If IntX.iniettore_benzina.iniezione_campionata.valore < AcquisizBenzMinTempoMax And IntX.iniettore_benzina.iniezione_campionata.valore > AcquisizBenzMinTempoMin Then

                            Tinj_corrente = CShort(IntX.iniettore_benzina.iniezione_campionata.valore)     ' approssimazioni Tinj#

                            incremento_GAS = 2
                            variazione_tinj = CShort(Tinj_corrente - TInjMinimo)
                            PrescalerCorrettore = PrescalerCorrettore + 1

                            m1.Needle.Value = CDbl(variazione_tinj / 10)

                            ArrayPressioneRiduttore(CalGasMinNScanCorr) = CByte(IntX.pressione.gas.valore)
                            For col = 0 To CalGasMinNScanCorr - 1
                                ArrayPressioneRiduttore(col) = ArrayPressioneRiduttore(col + 1)
                            Next col

                            For col = 0 To CalGasMinNScanCorr
                                If ArrayPressioneRiduttore(col) > 0 Then
                                    somma = somma + ArrayPressioneRiduttore(col)
                                    campioni = campioni + 1
                                End If
                            Next

                            If somma > 0 Then
                                PressioneMediaRiduttore = CShort(somma / campioni)
                            Else : PressioneMediaRiduttore = 0
                            End If

                            If prewait < tunewaittime Then
                                prewait += 1
                            Else
                                prewait = tunewaittime

                                If PrescalerCorrettore > 10 Then
                                    PrescalerCorrettore = 0

                                    If Tinj_corrente > TInjMinimo + CalGasMinTolleranzaTempo - 1 Then
                                        ' The raising limit here is IntgasMinimoReg rather than
                                        ' CalGasMinIntegratoreMax.
                                        If IntegratoreGas2 < IntgasMinimoReg Then      ' Livello0 > Da integratore a finestra?
                                            If variazione_tinj > CalgasMinDerivaPiccola Then   ' Livello1 > Funzione Granularità  - deriva piccola
                                                incremento_GAS = CalgasMinDerivaPiccolaFattoreCorrezione
                                            End If                                    '    Fine Livello1
                                            If variazione_tinj > CalgasMinDerivaGrande Then     ' Livello1 > Funzione Granularità - deriva grande
                                                incremento_GAS = CalgasMinDerivaGrandeFattoreCorrezione
                                            End If                                        ' Fine Livello1
                                            If variazione_tinj > CalgasMinDerivaGrandissima Then     ' Livello1 > Funzione Granularità - deriva grandissima
                                                incremento_GAS = CalgasMinDerivaGrandissimaFattoreCorrezione
                                            End If                                        ' Fine Livello1

                                            messaggio.Text = Languages.GetWord("CalibTrimming") & "+" & Languages.GetWord("CalibTrimmingSign")
                                            Refresh()
                                            ' The integrators change by one unit, whatever step
                                            ' was chosen above.
                                            IntegratoreGas = IntegratoreGas + 1
                                            IntegratoreGas2 = IntegratoreGas2 + 1

                                            mkline(1, 250, CInt(1 + IntegratoreGas2), CInt(250 + IntegratoreGas2))
                                            IntX.RefreshTimer.Enabled = False
                                            AggiornaMappaBase()
                                            IntX.RefreshTimer.Enabled = True
                                            ' After an adjustment the count restarts from zero.
                                            ContatoreScansioni = 0

                                        End If

                                    Else

                                        If Tinj_corrente < TInjMinimo - CalGasMinTolleranzaTempo Then  'verifica deriva lieve
                                            ' Lowering only runs while IntegratoreGas2 is above 1,
                                            ' so unit steps never take it below 1.
                                            If IntegratoreGas2 > 1 Then             ' Livello0 > Da integratore a finestra?
                                                If variazione_tinj < -CalgasMinDerivaPiccola Then        ' Livello1 > Funzione Granularità - deriva piccola
                                                    incremento_GAS = CalgasMinDerivaPiccolaFattoreCorrezione
                                                End If                                    ' Fine Livello1
                                                If variazione_tinj < -CalgasMinDerivaGrande Then     ' Livello1 > Funzione Granularità  - deriva grande
                                                    incremento_GAS = CalgasMinDerivaGrandeFattoreCorrezione
                                                End If
                                                If variazione_tinj < -CalgasMinDerivaGrandissima Then     ' Livello1 > Funzione Granularità - deriva grandissima
                                                    incremento_GAS = CalgasMinDerivaGrandissimaFattoreCorrezione
                                                End If
                                                messaggio.Text = Languages.GetWord("CalibTrimming") & "-" & Languages.GetWord("CalibTrimmingSign")
                                                Refresh()
                                                IntegratoreGas = IntegratoreGas - 1       'Integratore a finestra
                                                IntegratoreGas2 = IntegratoreGas2 - 1
                                                mkline(1, 250, CInt(1 + IntegratoreGas2), CInt(250 + IntegratoreGas2)) 'Salva tabella

                                                IntX.RefreshTimer.Enabled = False
                                                AggiornaMappaBase()
                                                IntX.RefreshTimer.Enabled = True
                                                ContatoreScansioni = 0

                                            End If

                                        End If

                                    End If
                                End If

                                ' Only every third post-warm-up pass advances the counter and the
                                ' needle, since PRESCALER2 must pass 2. With N = 20, about 60
                                ' steady passes are needed after a reset.
                                PRESCALER2 = PRESCALER2 + 1
                                If PRESCALER2 > 2 Then
                                    m2.Needle.Value = CDbl(IntegratoreGas2 / 10)
                                    ContatoreScansioni += 1
                                    messaggio.ForeColor = Color.Green
                                    PRESCALER2 = 0
                                End If

                            End If
                        End If 'Fine Verifica singola iniezione #Tinj       
                    Else
                        ' MAP outside its window; the count restarts from zero.
                        messaggio.ForeColor = Color.Red
                        ContatoreScansioni = 0
                    End If 'Fine Verifica singola iniezione #MAP	
                Else
                    messaggio.ForeColor = Color.Red
                    ContatoreScansioni = 0
                End If 'Fine Verifica singola iniezione #RPM
            Else ' SE NUMERO MASSIMO DI Accumulazione TINJ RAGGIUNTE
                ' Completion handling, identical to the LPG branch.
                correttore2000 = 100 + IntegratoreGas
                correttore3000 = 100 + IntegratoreGas
                correttore4000 = 100 + IntegratoreGas
                correttore5000 = 100 + IntegratoreGas

                messaggio.ForeColor = Color.Green
                messaggio.Text = Languages.GetWord("CalibTuneOk")

                Try
                    TInjMinimoGas = TInjMinimo + IntegratoreGas2
                    IntGasMinimo = IntegratoreGas2
                Catch : End Try

                L41.Text = "   Ref.    : " & Format(TInjMinimo / 10, "0.0") + " ms"
                L42.Text = "   T.inj : " & Format(TInjMinimoGas / 10, "0.0") + " ms"
                L43.Text = "   Trimmer : " & Format(IntegratoreGas2 / 10, "0.0") + " ms"
                L44.Text = "   Press.Rid : " & Format(PressioneMediaRiduttore / 100, "0.00") + " bar"

                ContatoreScansioni = 0

                ls8.ForeColor = Color.Green
                fp5.BackgroundImage = My.Resources.OK1


                If Not CalibOk Then
                    CalibOk = True

                    Button3.Visible = True
                    Timer1.Enabled = False
                    Timer2.Enabled = True
                    ls8.ForeColor = Color.Green
                    fp5.BackgroundImage = My.Resources.OK1
                    PressioneMediaRiduttoreST = PressioneMediaRiduttore
                    messaggio.Text = messaggio.Text & " (pause)"
                Else
                    ' Later completions save the pressure, resume the count at 5, and zero slots
                    ' 0–100 of the buffer.
                    PressioneMediaRiduttoreST = PressioneMediaRiduttore
                    ContatoreScansioni = 5
                    For col = 0 To 100
                        ArrayPressioneRiduttore(col) = 0
                    Next
                End If


            End If
        End If

    End Sub

End Class

' Runs an engine idle gas calibration inside a form, one scan per step, driven by Timer1. Button1
' resets the shared state (steps, ContatoreScansioni, IntegratoreGas2, result labels) and starts
' Timer1, whose tick calls EsecuzioneStep. CalibraturaGasMinimoReg compares the live petrol
' injection time against the recorded reference AcquisizBenzRegTmin and nudges the gas trimmer
' IntegratoreGas2 up or down, pushing each change through AggiornaMappaBase. After
' CalGasRegNScanCorr valid scans it stores the results and advances steps.
' CalibraturaGasMinimoTerminata re-enables the integrators when FIFIT is set and jumps steps to
' 14, and Button2 aborts by stopping Timer1, calling SwitchPet and zeroing steps.
Imports KineticaRT.Controls
Imports VarApp

Partial Public Class I6PCS_Acquisizione
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Each call handles one scan. ContatoreScansioni at 0 means gas has not been switched on yet;
    ''' each valid scan raises it, and every trim correction sets it back to 1. Completion therefore
    ''' needs CalGasRegNScanCorr counted scans after the last correction.
    ''' </summary>
    Public Sub CalibraturaGasMinimoReg()
        ' A new bold font is built on every call. It is disposed if ls7 already carries an equal
        ' font, otherwise ls7 takes it over.
        Dim font1 As New Font(ls1.Font, FontStyle.Bold)
        Dim CorrezioneGas As Object
        ' Byte, so every correction factor assigned to it must fit in 0 to 255.
        Dim DeltaCorrezione As Byte
        Dim tinjattuale As Short

        Lsnow.Text = Languages.GetWord("CalibGasTune") + " - " + _
          Languages.GetWord("CalibOutMin")
        messaggio.Text = Languages.GetWord("CalibBringEngine") & _
          rrotnomreg & " " & Languages.GetWord("revolutions") & " (" & rpm & ")"

        resettacelle()

        ' Injection times and the trimmer are kept in tenths of a millisecond, so a raw 35 shows
        ' as "3.5 ms". Gas pressure is in hundredths of a bar.
        LC1.Text = "TInj@Reg   : " & Format(AcquisizBenzRegTmin / 10, "0.0") & " ms"
        LC2.Text = "Tinj Curr  : " & Format(IntX.iniettore_benzina.iniezione_campionata.valore / 10, "0.0") & " ms"
        LC3.Text = "Gas Trim.  : " & IntegratoreGas2 / 10 & " ms"
        LC4.Text = "Gas Press. : " & Format((IntX.pressione.gas.valore / 100) / 1, "0.00") & " bar"
        LC5.Text = "RPM           : " & rpm

        Label4.Visible = False
        m1.Visible = True
        m2.Visible = True

        ' The rpm gauge works in hundreds of rpm. Thresholds 1 and 2 mark the regulation window,
        ' which relies on the three thresholds created in Acquisizione_Load.
        rpmmet.Needle.Value = Convert.ToDouble(rpm / 100)
        rpmmet.Scale.Thresholds(1).Value = rrotminreg / 100
        rpmmet.Scale.Thresholds(2).Value = rrotmaxreg / 100
        ls7.ForeColor = Color.Red
        If ls7.Font.Equals(font1) Then
            font1.Dispose()
        Else
            ls7.Font = font1
        End If
        ' 100 / (N / count) equals 100 * count / N. With N = 50 and count = 10 this gives 100 / 5
        ' = 20%.
        eseguito.Text = Int(100 / (CalGasRegNScanCorr / ContatoreScansioni)) & "%"
        ProgressBar1.Value = Int(100 / (CalGasRegNScanCorr / ContatoreScansioni))

        fp4.BackgroundImage = MyResources.gear_321

        Call testtimes(True)

        ' Gas is switched on only once rpm lies strictly between rrotminreg and rrotmaxreg.
        ' Otherwise the count stays 0 and the next call tries again. Rpm equal to either bound
        ' does not qualify.
        If ContatoreScansioni = 0 Then
            rpmmet.Needle.Value = Convert.ToDouble(rpm / 100)
            ' These fixed marks replace, on this first scan only, the window marks set above.
            rpmmet.Scale.Thresholds(1).Value = 25
            rpmmet.Scale.Thresholds(2).Value = 80
            If rpm > rrotminreg And rpm < rrotmaxreg Then
                ' IntX's refresh timer is left off after the switch to gas. It comes back on only
                ' after a map update, or in CalibraturaGasMinimoTerminata.
                IntX.RefreshTimer.Enabled = False
                IntX.SwitchGas()
                monitortempi.Series(0).Visible = True
                monitortempi.Series(1).Visible = True
                ContatoreScansioni += 1
            End If
        End If

        ' A scan counts only when rpm, manifold pressure and petrol injection time all fall inside
        ' their windows. An injection time outside its window leaves the count and message colour
        ' untouched.
        If ContatoreScansioni < CalGasRegNScanCorr Then
            If rpm < rrotmaxreg And rpm > rrotminreg Then
                If IntX.pressione.map_campionato.valore > CalGasRegMapMin Then
                    If IntX.iniettore_benzina.iniezione_campionata.valore < AcquisizBenzMinTempoMax And IntX.iniettore_benzina.iniezione_campionata.valore > AcquisizBenzMinTempoMin Then

                        ' Default step of 2, used when the drift exceeds none of the three
                        ' thresholds.
                        DeltaCorrezione = 2
                        tinjattuale = IntX.iniettore_benzina.iniezione_campionata.valore
                        ' CorrezioneGas is an Object, so the arithmetic and comparisons on it are
                        ' late-bound. m1 shows this deviation in ms.
                        CorrezioneGas = tinjattuale - AcquisizBenzRegTmin
                        m1.Needle.Value = Convert.ToDouble(CorrezioneGas / 10)

                        ' Corrections are considered only when the prescaler passes 10. After a
                        ' reset to 0 that takes 11 qualifying scans, so the trimmer moves at most
                        ' once per 11 scans.
                        PrescalerCorrettore += 1

                        If PrescalerCorrettore > 10 Then
                            PrescalerCorrettore = 0
                            ' The tolerance band is asymmetric in form. With reference 30 and
                            ' tolerance 2, an injection time of 32 or more raises the trimmer, 27
                            ' or less lowers it, and 28 to 31 leaves it alone.
                            If tinjattuale > AcquisizBenzRegTmin + CalGasRegTolleranzaTempo - 1 Then
                                ' This only blocks starting a correction at the limit. The clamp
                                ' after the addition keeps the result from overshooting.
                                If IntegratoreGas2 < CalGasRegIntegratoreMax Then

                                    CorrezioneGas = tinjattuale - AcquisizBenzRegTmin
                                    If CorrezioneGas > CalgasMinDerivaPiccola Then
                                        DeltaCorrezione = CalgasMinDerivaPiccolaFattoreCorrezione
                                    End If

                                    ' The thresholds are tested in order and later matches
                                    ' overwrite earlier ones, so the largest threshold exceeded
                                    ' wins. With thresholds 5, 15 and 30 and a drift of 20, the
                                    ' large factor is used.
                                    If CorrezioneGas > CalgasMinDerivaGrande Then
                                        DeltaCorrezione = CalgasMinDerivaGrandeFattoreCorrezione
                                    End If

                                    If CorrezioneGas > CalgasMinDerivaGrandissima Then
                                        DeltaCorrezione = CalgasMinDerivaGrandissimaFattoreCorrezione
                                    End If


                                    ' A petrol time above the reference raises the gas trimmer.
                                    IntegratoreGas2 += DeltaCorrezione

                                    If IntegratoreGas2 > CalGasRegIntegratoreMax Then IntegratoreGas2 = CalGasRegIntegratoreMax

                                    messaggio.Text = Languages.GetWord("CalibTrimming") + "+" + _
                                      Languages.GetWord("CalibTrimmingSign")
                                    ' Repaints the message before the map update blocks the UI
                                    ' thread.
                                    Me.Refresh()
                                    mkline(1, 250, 1 + IntegratoreGas2, 250 + IntegratoreGas2)
                                    ' The refresh timer is off while AggiornaMappaBase runs and
                                    ' back on afterwards, even if the gas switch had disabled it.
                                    IntX.RefreshTimer.Enabled = False
                                    AggiornaMappaBase()
                                    IntX.RefreshTimer.Enabled = True
                                    ' Reset to 1 and then raised to 2 below, so the stable-scan
                                    ' count restarts after every correction.
                                    ContatoreScansioni = 1
                                End If
                            ElseIf tinjattuale < AcquisizBenzRegTmin - CalGasRegTolleranzaTempo Then
                                If IntegratoreGas2 > CalGasRegIntegratoreMin Then
                                    CorrezioneGas = AcquisizBenzRegTmin - tinjattuale

                                    If CorrezioneGas > CalgasMinDerivaPiccola Then
                                        DeltaCorrezione = CalgasMinDerivaPiccolaFattoreCorrezione
                                    End If

                                    If CorrezioneGas > CalgasMinDerivaGrande Then
                                        DeltaCorrezione = CalgasMinDerivaGrandeFattoreCorrezione
                                    End If

                                    If CorrezioneGas > CalgasMinDerivaGrandissima Then
                                        DeltaCorrezione = CalgasMinDerivaGrandissimaFattoreCorrezione
                                    End If

                                    IntegratoreGas2 -= DeltaCorrezione

                                    If IntegratoreGas2 < CalGasRegIntegratoreMin Then IntegratoreGas2 = CalGasRegIntegratoreMin

                                    messaggio.Text = Languages.GetWord("CalibTrimming") + "-" + _
                                      Languages.GetWord("CalibTrimmingSign")
                                    Me.Refresh()
                                    mkline(1, 250, 1 + IntegratoreGas2, 250 + IntegratoreGas2)
                                    IntX.RefreshTimer.Enabled = False
                                    AggiornaMappaBase()
                                    IntX.RefreshTimer.Enabled = True
                                    ContatoreScansioni = 1
                                End If
                            End If
                            ' Shows the trimmer in ms after every prescaler pass, whether or not
                            ' it changed.
                            m2.Needle.Value = Convert.ToDouble(IntegratoreGas2 / 10)
                        End If

                        ' Counts every scan that passed all windows, corrected or not.
                        ContatoreScansioni += 1

                        messaggio.ForeColor = Color.Green

                    End If
                Else
                    ' Manifold pressure too low: the scan is rejected and the stable count
                    ' restarts, while gas stays on.
                    messaggio.ForeColor = Color.Red
                    ContatoreScansioni = 1
                End If
            Else
                ' Rpm outside the window only turns the message red. The count is kept, so brief
                ' excursions do not restart it.
                messaggio.ForeColor = Color.Red
            End If

        Else
            ' The four correttore values come from IntegratoreGas plus 100, while IntgasMinimoReg
            ' takes IntegratoreGas2.
            correttore2000 = 100 + IntegratoreGas
            correttore3000 = 100 + IntegratoreGas
            correttore4000 = 100 + IntegratoreGas
            correttore5000 = 100 + IntegratoreGas
            IntgasMinimoReg = IntegratoreGas2

            ' The resulting gas idle time is reference plus trimmer. For example 30 + 4 = 34,
            ' shown as "3.4 ms".
            TInjRegGas = AcquisizBenzRegTmin + IntegratoreGas2
            L31.Text = "   Ref.    : " & Format((AcquisizBenzRegTmin / 10), "0.0") & " ms"
            L32.Text = "   T.Inj : " & Format((TInjRegGas / 10), "0.0") & " ms"
            L33.Text = "   Trimmer : " & Format((IntegratoreGas2 / 10), "0.0") & " ms"
            ' Zeroing the count lets the next step start with a fresh count, and steps += 1 moves
            ' to that step.
            ContatoreScansioni = 0
            ls7.ForeColor = Color.Green
            fp4.BackgroundImage = My.Resources.OK1
            steps += 1
        End If
    End Sub

    ''' <summary>
    ''' Sets steps to 14 outright instead of incrementing it. When FIFIT is set, the integrator
    ''' inhibition is lifted with the refresh timer stopped, with 100-unit waits around the call.
    ''' </summary>
    Public Sub CalibraturaGasMinimoTerminata()
        Lsnow.Text = Languages.GetWord("CalibGasTune") + " - " + _
          Languages.GetWord("CalibTuneOk")

        If FIFIT = True Then
            IntX.RefreshTimer.Enabled = False
            IntX.RefreshTimer.Stop()
            IntX.attendi(100)
            IntX.SetIntInhibition(False)
            IntX.attendi(100)
            IntX.RefreshTimer.Enabled = True
            IntX.RefreshTimer.Start()
            Label4.Text = "INTEGRATORS : ON"
        End If

        m1.Visible = False
        m2.Visible = False
        rpmmet.Visible = False
        resettacelle()
        ProgressBar1.Visible = True
        Lsnow.Text = ""
        eseguito.Text = ""
        LC2.Text = ""
        LC3.Text = ""
        steps = 14
    End Sub

    ''' <summary>
    ''' Lays out the result grid, builds the gauge thresholds and translates the form.
    ''' </summary>
    Private Sub Acquisizione_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = Variabili_applicazione.VarApp.Icon

        Me.Text = Languages.GetWord("Calibration") & " on " & IntX.ECU.identita.valore


        Call InizializzaLabel()

        Dim riga1, riga2, riga3, riga4, riga5 As Integer
        Dim colonna1, colonna2, colonna3, colonna4, colonna5 As Integer

        ' Rows take the Y position of the fp1 to fp5 panels and columns use fixed X offsets, so
        ' each label row lines up with its step panel.
        riga1 = fp1.Location.Y
        riga2 = fp2.Location.Y
        riga3 = fp3.Location.Y
        riga4 = fp4.Location.Y
        riga5 = fp5.Location.Y

        colonna1 = 200
        colonna2 = 350
        colonna3 = 500
        colonna4 = 650
        colonna5 = 800

        Label2.Visible = False

        l01.Location = New Point(colonna1, riga1)

        L11.Location = New Point(colonna1, riga2)
        L12.Location = New Point(colonna2, riga2)
        L13.Location = New Point(colonna3, riga2)
        L14.Location = New Point(colonna4, riga2)

        L21.Location = New Point(colonna1, riga3)
        L22.Location = New Point(colonna2, riga3)
        L23.Location = New Point(colonna3, riga3)
        L24.Location = New Point(colonna4, riga3)

        L31.Location = New Point(colonna1, riga4)
        L32.Location = New Point(colonna2, riga4)
        L33.Location = New Point(colonna3, riga4)
        L34.Location = New Point(colonna4, riga4)

        L41.Location = New Point(colonna1, riga5)
        L42.Location = New Point(colonna2, riga5)
        L43.Location = New Point(colonna3, riga5)
        L44.Location = New Point(colonna4, riga5)

        ' Each gauge is cleared and given exactly three thresholds, so the indices 0 to 2 used
        ' here and in CalibraturaGasMinimoReg exist.
        m1.Scale.Thresholds.Clear()
        m2.Scale.Thresholds.Clear()
        rpmmet.Scale.Thresholds.Clear()

        m1.Scale.Thresholds.AddRange(New Threshold() _
                         {New Threshold(), _
                          New Threshold(), _
                          New Threshold()})
        m2.Scale.Thresholds.AddRange(New Threshold() _
                         {New Threshold(), _
                          New Threshold(), _
                          New Threshold()})
        rpmmet.Scale.Thresholds.AddRange(New Threshold() _
                         {New Threshold(), _
                          New Threshold(), _
                          New Threshold()})


        m1.Scale.Thresholds(0).MarkColor = System.Drawing.Color.Red
        m1.Scale.Thresholds(0).MarkSize = 0.1
        m1.Scale.Thresholds(0).MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Internal
        m1.Scale.Thresholds(0).MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        m1.Scale.Thresholds(0).Value = m1.Scale.Minimum

        m1.Scale.Thresholds(1).MarkColor = Color.Lime
        m1.Scale.Thresholds(1).MarkSize = 0.1
        m1.Scale.Thresholds(1).MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Internal
        m1.Scale.Thresholds(1).MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line

        m1.Scale.Thresholds(2).MarkColor = Color.Yellow
        m1.Scale.Thresholds(2).MarkSize = 0.1
        m1.Scale.Thresholds(2).MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Internal
        m1.Scale.Thresholds(2).MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        ' m1 shows the injection deviation in ms, so these marks outline a band of plus or minus 1
        ' ms.
        m1.Scale.Thresholds(1).Value = -1
        m1.Scale.Thresholds(2).Value = 1


        m2.Scale.Thresholds(0).MarkColor = Color.Yellow
        m2.Scale.Thresholds(0).MarkSize = 0.1
        m2.Scale.Thresholds(0).MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Internal
        m2.Scale.Thresholds(0).MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        Me.m2.Scale.Thresholds(0).Value = Me.m2.Scale.Minimum

        m2.Scale.Thresholds(1).MarkColor = Color.Lime
        m2.Scale.Thresholds(1).MarkSize = 0.1
        m2.Scale.Thresholds(1).MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Internal
        m2.Scale.Thresholds(1).MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line

        m2.Scale.Thresholds(2).MarkColor = Color.Red
        m2.Scale.Thresholds(2).MarkSize = 0.1
        m2.Scale.Thresholds(2).MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Internal
        m2.Scale.Thresholds(2).MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        ' m2 shows the trimmer in ms, marked at 0 and 4.
        m2.Scale.Thresholds(1).Value = 0
        m2.Scale.Thresholds(2).Value = 4


        rpmmet.Scale.Thresholds(0).MarkColor = Color.Yellow
        rpmmet.Scale.Thresholds(0).MarkSize = 0.1
        rpmmet.Scale.Thresholds(0).MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Internal
        rpmmet.Scale.Thresholds(0).MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line
        rpmmet.Scale.Thresholds(0).Value = rpmmet.Scale.Minimum

        rpmmet.Scale.Thresholds(1).MarkColor = Color.Lime
        rpmmet.Scale.Thresholds(1).MarkSize = 0.1
        rpmmet.Scale.Thresholds(1).MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Internal
        rpmmet.Scale.Thresholds(1).MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line

        rpmmet.Scale.Thresholds(2).MarkColor = Color.Red
        rpmmet.Scale.Thresholds(2).MarkSize = 0.1
        rpmmet.Scale.Thresholds(2).MarkPosition = KineticaRT.Controls.ScaleMarkPositions.Internal
        rpmmet.Scale.Thresholds(2).MarkStyle = KineticaRT.Controls.ThresholdMarkStyles.Line


        rpmmet.Needle.FillStyle = KineticaRT.Controls.FillStyles.Solid




        m1.Needle.Value = Convert.ToDouble(0)
        m2.Needle.Value = Convert.ToDouble(0)
        rpmmet.Needle.Value = Convert.ToDouble(0)

        ' Run after the layout and gauge setup, once all controls exist.
        Languages.RefreshForm(Me, ToolTip1)

    End Sub

    ''' <summary>
    ''' Starts a fresh calibration at step 1 with scan count 0, the 101 pressure slots zeroed and
    ''' the trimmer at 0. Only the stop button is left enabled.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Dim i As Integer
        IntX.get_ecu_identity_only()
        Timer1.Enabled = True
        Button3.Visible = False
        steps = 1
        ContatoreScansioni = 0

        For i = 0 To 100
            ArrayPressioneRiduttore(i) = 0
        Next

        IntegratoreGas2 = 0

        fp1.BackgroundImage = MyResources.NoAction1
        fp2.BackgroundImage = MyResources.NoAction1
        fp3.BackgroundImage = MyResources.NoAction1
        fp4.BackgroundImage = MyResources.NoAction1
        fp5.BackgroundImage = MyResources.NoAction1
        ProgressBar1.Visible = True
        l01.Text = ""
        L11.Text = ""
        L12.Text = ""
        L13.Text = ""
        L14.Text = ""
        L15.Text = ""
        L21.Text = ""
        L22.Text = ""
        L23.Text = ""
        L24.Text = ""
        L25.Text = ""
        L31.Text = ""
        L32.Text = ""
        L33.Text = ""
        L34.Text = ""
        L35.Text = ""
        L41.Text = ""
        L42.Text = ""
        L43.Text = ""
        L44.Text = ""
        L45.Text = ""
        CalibOk = False
        Label2.Visible = False
        m1.Visible = True
        Button1.Enabled = False
        Button2.Enabled = True
        Label3.Visible = False
    End Sub

    ''' <summary>
    ''' Timer1 is off while the step runs and is always re-enabled afterwards. A Timer1.Enabled =
    ''' False set inside EsecuzioneStep is overwritten here.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Enabled = False
        Call EsecuzioneStep()
        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Aborts the run: stops the step timer, calls SwitchPet, resets steps to 0 and clears every
    ''' result and gauge, leaving only the start button enabled.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Timer1.Enabled = False
        messaggio.Text = Languages.GetWord("CalibProcInterr")
        IntX.SwitchPet()
        fp1.BackgroundImage = MyResources.NoAction1
        fp2.BackgroundImage = MyResources.NoAction1
        fp3.BackgroundImage = MyResources.NoAction1
        fp4.BackgroundImage = MyResources.NoAction1
        fp5.BackgroundImage = MyResources.NoAction1
        l01.Text = ""
        L11.Text = ""
        L12.Text = ""
        L13.Text = ""
        L14.Text = ""
        L15.Text = ""
        L21.Text = ""
        L22.Text = ""
        L23.Text = ""
        L24.Text = ""
        L25.Text = ""
        L31.Text = ""
        L32.Text = ""
        L33.Text = ""
        L34.Text = ""
        L35.Text = ""
        L41.Text = ""
        L42.Text = ""
        L43.Text = ""
        L44.Text = ""
        L45.Text = ""
        Button3.Visible = False
        ProgressBar1.Visible = True
        eseguito.Text = ""
        Lsnow.Text = ""
        steps = 0
        Label2.Visible = False
        ResettaColoriLabel()
        m1.Visible = False
        m2.Visible = False
        rpmmet.Visible = False
        Button2.Enabled = False
        Button1.Enabled = True
        Label3.Visible = True
    End Sub

    ''' <summary>
    ''' One-shot delay: Timer2 disables itself and hands control to Timer1.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        Timer2.Enabled = False
        Timer1.Enabled = True
    End Sub

End Class

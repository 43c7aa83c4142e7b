' Runs a multi-step petrol and gas calibration as a state machine. EsecuzioneStep dispatches on
' the shared `steps` value, and each call does one sampling pass of the current phase, so the
' sequence only moves forward through repeated calls. The phases are: wait for reducer temperature
' while configuring the ECU, average petrol idle samples, average petrol samples at a set engine
' speed, prepare the gas phase, run the gas routines, and finally copy all results into
' Variabili_applicazione and switch to gas. The phase routines share `rpm`, `ContatoreScansioni`
' and the ArrayTInj/ArrayMap/ArrayRPM buffers. Each routine resets the counter and changes `steps`
' itself when it finishes.
#Region "IMPORTS"

Imports System
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.Windows.Forms
Imports System.Math
Imports System.Runtime.InteropServices
Imports System.Security.Permissions
Imports Microsoft.Win32.SafeHandles
#End Region

#Region "EVENTI FORM PRINCIPALE"
Partial Public Class I6PCS_Acquisizione
    Inherits System.Windows.Forms.Form

    Sub EsecuzioneStep()
        ' rpm is re-read from the ECU before dispatching, so every phase routine sees the value
        ' for this pass; the mode is forced to "Pet" and the refresh timer is re-enabled on every
        ' call, whatever the step.
        rpm = IntX.iniettore_benzina.rpm.valore
        IntX.modalita = "Pet"
        IntX.RefreshTimer.Enabled = True

        Select Case steps

            ' Step 0 only resets the five phase icons and hides the integrator label; it does not
            ' change `steps`, so the machine stays here until `steps` is set elsewhere.
            Case 0 ' se non si è mai fatta la calibratura
                fp1.BackgroundImage = MyResources.NoAction1
                fp2.BackgroundImage = MyResources.NoAction1
                fp3.BackgroundImage = MyResources.NoAction1
                fp4.BackgroundImage = MyResources.NoAction1
                fp5.BackgroundImage = MyResources.NoAction1
                Label4.Visible = False

            Case 1
                ' Attendere temperatura riduttore
                IntX.modalita = "Pet"
                ' PreparazioneAcquisizioneBenzina sets `steps` straight to 2 once it has counted
                ' enough passes at working temperature.
                PreparazioneAcquisizioneBenzina()
            Case 2
                ' MinimoBenzina
                AcquisizioneBenzinaMinimo()


            Case 3
                ' Regimazione
                AcquisizioneBenzinaRegim()

            ' Steps 4, 5 and 13 only advance the counter, so each costs one pass; after the regime
            ' phase moves 3 to 4, two more calls reach step 6.
            Case 4
                IntX.modalita = "Pet"
                steps += 1

            Case 5
                steps += 1

            Case 6
                IntX.modalita = "Pet"
                ' PrepCalibraturaPressioneMinRiduttore sets `steps` directly to 10, so from this
                ' path steps 7 to 9 are not visited; steps 8 and 9 have no body and would hold the
                ' machine still.
                PrepCalibraturaPressioneMinRiduttore()

            Case 7
                IntX.modalita = "Pet"
                CalibraturaPressioneMinRiduttore()

            Case 8

            Case 9

            Case 10 '; NON UTILIZZARE WAIT ANZI FAI FARE UN ULTIMA SCRITTURA ALLA PIU VICINA AL REGIMIFICATO
                IntX.modalita = "Pet"
                CalibraturaGasMinimoReg()

            Case 11
                IntX.modalita = "Pet"
                CalibraturaGasMinimo()

            Case 12
                IntX.modalita = "Pet"
                CalibraturaGasMinimoTerminata()


            Case 13
                IntX.modalita = "Pet"
                steps += 1

            Case 14
                ' Final step: the buttons are disabled before any ECU writing, so the operator
                ' cannot restart or change phase while data is committed.
                Button1.Enabled = False
                Button2.Enabled = False
                Button3.Visible = False
                'Chiudi calibrazione CHIUSURA
                ' dichiari tutto uno alle variabili di applicazione
#Region "SCRITTURA DIRETTA IN VARIABILI DI APPLICAZIOMNE"
                ' Petrol idle values come from the idle-averaging phase. Both PetRegInjTime and
                ' GasRegRef take the regime injection time stored by AcquisizioneBenzinaRegim. The
                ' gas values come from the gas calibration routines.
                Variabili_applicazione.PetMinRPM = RPMMinimo
                Variabili_applicazione.PetMinMap = MapMinimo
                Variabili_applicazione.PetMinInjTime = TInjMinimo

                Variabili_applicazione.PetRegMap = MapRegim
                Variabili_applicazione.PetRegInjTime = Variabili_applicazione.AcquisizBenzRegTmin

                Variabili_applicazione.GasRegRef = Variabili_applicazione.AcquisizBenzRegTmin
                Variabili_applicazione.GasRegInjTime = TInjRegGas
                Variabili_applicazione.GasRegInt = IntegratoreGas2

                Variabili_applicazione.GasMinRef = TInjMinimo
                Variabili_applicazione.GasMinInjTime = TInjMinimoGas
                Variabili_applicazione.GasMinInt = IntGasMinimo

                Variabili_applicazione.GasPGas = PressioneMediaRiduttoreST
#End Region


                'Scrivi dati
                'Torna a benzina
                If IntX.commutatore.DescrizioneStato.valore = "gas" Then
                    IntX.SwitchPet()
                End If
                ScritturaMappa()
                'Porta tutto su gas
                IntX.RebootEcu()
                IntX.attendinoev(200)
                IntX.SwitchGasEESet()
                IntX.SwitchGas()
                Button4.Visible = True
        End Select

    End Sub

#End Region


    ''' <summary>
    ''' Runs one pass of the temperature wait. While the counter is 1 it configures the ECU for
    ''' acquisition: it selects petrol and saves the auto-switch pressure test setting into
    ''' autocommsettata before disabling it. It sets XPtres to 12 and the starting RPM dividers,
    ''' then sends command 55 and basemapcalib. The counter advances only on passes where the
    ''' reducer is at switching temperature.
    ''' </summary>
    Public Sub PreparazioneAcquisizioneBenzina()

        Dim T As Integer
        Dim rpmm As Integer
        Dim N_campionamenti As Short
        ' Fifty counted passes at temperature are required before moving on.
        N_campionamenti = 50
        Dim bfont As New Font(ls1.Font, FontStyle.Bold)
        Label4.Visible = False
        Lsnow.Text = Languages.GetWord("PetScan") & " - " & Languages.GetWord("1Prepare")
        If IntX.rs232_connection = True Then
            messaggio.Text = Languages.GetWord("CalibPrepareMsg") & vbNewLine & Languages.GetWord("CalibFanOffAck")
        Else
            messaggio.Text = Languages.GetWord("NoConnECU")
        End If
        prewait = 0
        messaggio.ForeColor = Color.Red
        LC1.Text = "Temp Min  : 30°C"
        LC2.Text = "Temp Curr : " & CStr(IntX.temperatura.riduttore.valore) & "°C"
        ResettaColoriLabel()
        resettacelle()

        ls1.ForeColor = Color.Red
        ' The bold font is assigned only if the label is not already bold; otherwise the new font
        ' is disposed, so repeated calls do not leave undisposed fonts.
        If ls1.Font.Bold Then bfont.Dispose() Else ls1.Font = bfont


        ' Progress is 100 / (50 / counter): with the counter at 10, 50/10 = 5 and 100/5 = 20%.
        eseguito.Text = CStr(Int(100 / (N_campionamenti / ContatoreScansioni))) & "%"
        ProgressBar1.Value = Int(100 / (N_campionamenti / ContatoreScansioni))
        m1.Visible = False
        m2.Visible = False
        rpmmet.Visible = True
        rpmmet.Needle.Value = Convert.ToDouble(rpm / 100)
        rpmmet.Scale.Thresholds(1).Value = 5
        rpmmet.Scale.Thresholds(2).Value = 10
        monitortempi.Series(0).Visible = False
        monitortempi.Series(1).Visible = False

        ' This block runs on any pass where the counter equals 1. The refresh timer is off while
        ' channel and RPM setup are written.
        If ContatoreScansioni = 1 Then
            fp1.BackgroundImage = MyResources.gear_321
            l01.Text = "   " & Languages.GetWord("CalibTempOk")
            IntX.RefreshTimer.Enabled = False
            IntX.SwitchPet()
            IntX.LeggiSetupCanali()
            autocommsettata = IntX.commutatore.TestPressAutoCommutaz
            IntX.commutatore.TestPressAutoCommutaz = False
            IntX.iniettore_benzina.XPtres.valore = 12
            IntX.ScriviSetupCanali(IntX.ECU.canali_impostati.valore)
            IntX.attendi(100)
            IntX.AggiornaOpzioniUtente()

            IntX.iniettore_benzina.RPMdiv0.valore = 128
            IntX.iniettore_benzina.RPMdiv1.valore = 79
            IntX.iniettore_benzina.RPMdiv2.valore = 18
            IntX.ScriviSetupRPM()
            IntX.comando_out = 55
            IntX.attendi(300)
            basemapcalib() ' 2

            Try
                ' Temporary integrator inhibition is chosen when the platform string matches or
                ' characters 5 to 8 of the EEPROM version parse to 313 or more. For example,
                ' "V01-0315" gives "0315", which is 315. Otherwise the integrators are zeroed, and
                ' FIFIT records which route was taken.
                If IntX.platform = "Platform : oCtANe" Or Val(Mid(IntX.ECU.versioneEE.valore, 5, 4)) >= 313 Then

                    ' ripristino temp FIFIT
                    IntX.RefreshTimer.Enabled = False
                    ' The refresh timer is stopped, with 100 ms pauses, around SetIntInhibition,
                    ' so no periodic refresh runs while the inhibition command is sent.
                    IntX.RefreshTimer.Stop()
                    IntX.attendi(100)
                    IntX.SetIntInhibition(True)
                    IntX.attendi(100)
                    IntX.RefreshTimer.Enabled = True
                    IntX.RefreshTimer.Start()

                    Label4.Text = "INTEGRATORS : TEMP.OFF"
                    FIFIT = True
                Else
                    FIFIT = False
                    AzzeraIntegratori()

                    Label4.Text = "INTEGRATORS : PERM.OFF"
                End If
            Catch

                ' Any exception in the version check, such as an unexpected version string, falls
                ' back to the permanent zeroing route.
                FIFIT = False
                AzzeraIntegratori()

                Label4.Text = "INTEGRATORS : PERM.OFF"
            End Try
        End If
        IntX.RefreshTimer.Enabled = True
        ' On counter values 11 and 12, the RPM dividers are chosen again from the measured rpm.
        ' Above 3900, above 2600 and above 1300 each select a different set. At 1300 or below, the
        ' dividers written while the counter was 1 stay; for example, rpm 3000 selects 224/147/4.
        If ContatoreScansioni > 10 And ContatoreScansioni < 13 Then
            If rpm > 3900 Then
                IntX.iniettore_benzina.RPMdiv0.valore = 64
                IntX.iniettore_benzina.RPMdiv1.valore = 13
                IntX.iniettore_benzina.RPMdiv2.valore = 3
                IntX.ScriviSetupRPM()
                IntX.comando_out = 55
                IntX.attendi(300)
                basemapcalib() ' 5
            Else
                If rpm > 2600 Then
                    IntX.iniettore_benzina.RPMdiv0.valore = 224
                    IntX.iniettore_benzina.RPMdiv1.valore = 147
                    IntX.iniettore_benzina.RPMdiv2.valore = 4
                    IntX.ScriviSetupRPM()
                    IntX.comando_out = 55
                    IntX.attendi(300)
                    basemapcalib() ' 4
                Else
                    If rpm > 1300 Then
                        IntX.iniettore_benzina.RPMdiv0.valore = 192
                        IntX.iniettore_benzina.RPMdiv1.valore = 39
                        IntX.iniettore_benzina.RPMdiv2.valore = 9
                        IntX.ScriviSetupRPM()
                        IntX.comando_out = 55
                        IntX.attendi(300)
                        basemapcalib() ' 3
                    End If
                End If
            End If
        End If
        T = IntX.temperatura.riduttore.valore
        rpmm = IntX.commutatore.tcomm.valore
        ' Below the switching temperature tcomm, the counter is held and the message shows current
        ' and target temperatures; otherwise one pass is counted.
        If IntX.temperatura.riduttore.valore < IntX.commutatore.tcomm.valore Then
            messaggio.Text = Languages.GetWord("CalibTempWait") & " (" & CStr(IntX.temperatura.riduttore.valore) & ")" & " - " & CStr(IntX.commutatore.tcomm.valore)
        Else
            ContatoreScansioni += 1
        End If

        ' At 50 the counter is cleared for the next phase, and `steps` is set to 2, not
        ' incremented.
        If ContatoreScansioni = N_campionamenti Then
            ContatoreScansioni = 0
            ls1.ForeColor = Color.Green
            fp1.BackgroundImage = My.Resources.OK1
            monitortempi.Series(0).Visible = True
            monitortempi.Series(1).Visible = False
            steps = 2
        End If

    End Sub

    ''' <summary>
    ''' Runs one pass of the petrol idle acquisition. A sample is stored only when rpm, sampled MAP
    ''' and sampled injection time all lie strictly inside their Variabili_applicazione windows. If
    ''' rpm or MAP falls outside its window, the counter is reset to 0, so the samples must be
    ''' consecutive. If only injection time is outside, the pass is skipped without reset. Once
    ''' AcquisizBenzMinNScan samples exist, the stored values are averaged.
    ''' </summary>
    Public Sub AcquisizioneBenzinaMinimo()
        Dim appo As Object
        Dim ExSynch As Integer
        Dim bfont As New Font(ls1.Font, FontStyle.Bold)
        Lsnow.Text = Languages.GetWord("CalibPetrolScan") & " - " & Languages.GetWord("CalibMin")
        messaggio.Text = Languages.GetWord("CalibMinMsg")
        resettacelle()
        ls2.ForeColor = Color.Red
        If ls2.Font.Bold Then bfont.Dispose() Else ls2.Font = bfont
        LC1.Text = "RPM      : " & CStr(rpm)
        ' Raw units: MAP is shown divided by 100 as bar and injection time divided by 10 as ms; a
        ' MAP of 45 shows 0.45 bar and an injection time of 32 shows 3.2 ms.
        LC2.Text = "Map        : " & Format(IntX.pressione.map_campionato.valore / 100, "0.00") & " bar"
        LC3.Text = "Inj.Time : " & Format(IntX.iniettore_benzina.iniezione_campionata.valore / 10, "0.0") & " ms"
        eseguito.Text = CStr(Int(100 / (Variabili_applicazione.AcquisizBenzMinNScan / ContatoreScansioni))) & "%"
        ProgressBar1.Value = Int(100 / (Variabili_applicazione.AcquisizBenzMinNScan / ContatoreScansioni))
        rpmmet.Visible = True
        rpmmet.Needle.Value = Convert.ToDouble(rpm / 100)
        rpmmet.Scale.Thresholds(1).Value = 5
        rpmmet.Scale.Thresholds(2).Value = 10
        fp2.BackgroundImage = MyResources.gear_321
        appo = 0
        For ExSynch = 0 To ContatoreScansioni
            appo = appo + ArrayTInj(ExSynch)
        Next

        testtimes(False)

        ' The window checks are strict, so a reading equal to a limit counts as outside.
        If ContatoreScansioni < Variabili_applicazione.AcquisizBenzMinNScan Then
            If rpm < Variabili_applicazione.AcquisizBenzMinRpmMax And rpm > Variabili_applicazione.AcquisizBenzMinRpmMin Then
                If IntX.pressione.map_campionato.valore < Variabili_applicazione.AcquisizBenzMinMapMax And IntX.pressione.map_campionato.valore > Variabili_applicazione.AcquisizBenzMinMapMin Then
                    If IntX.iniettore_benzina.iniezione_campionata.valore < Variabili_applicazione.AcquisizBenzMinTempoMax And IntX.iniettore_benzina.iniezione_campionata.valore > Variabili_applicazione.AcquisizBenzMinTempoMin Then

                        ArrayTInj(ContatoreScansioni) = IntX.iniettore_benzina.iniezione_campionata.valore
                        ArrayMap(ContatoreScansioni) = IntX.pressione.map_campionato.valore
                        ArrayRPM(ContatoreScansioni) = rpm
                        ContatoreScansioni += 1
                        messaggio.ForeColor = Color.Green
                    End If
                Else
                    messaggio.ForeColor = Color.Red
                    ContatoreScansioni = 0
                End If
            Else
                messaggio.ForeColor = Color.Red
                ContatoreScansioni = 0
            End If
        Else
            appo = 0

            ' Each stored series is summed and divided by AcquisizBenzMinNScan. For example, an
            ' injection sum of 320 with NScan 10 gives 32.0, shown as 3.2 ms. Format rounds
            ' TInjMinimo and MapMinimo to one decimal and RPMMinimo to a whole number.
            For ExSynch = 0 To Variabili_applicazione.AcquisizBenzMinNScan
                appo = appo + ArrayTInj(ExSynch)
            Next
            appo = appo / Variabili_applicazione.AcquisizBenzMinNScan
            TInjMinimo = Format((appo), "0.0")
            L13.Text = "   Inj.Time : " & Format(TInjMinimo / 10, "0.0") & " ms"
            appo = 0

            For ExSynch = 0 To Variabili_applicazione.AcquisizBenzMinNScan
                appo = appo + ArrayMap(ExSynch)
            Next
            appo = appo / Variabili_applicazione.AcquisizBenzMinNScan
            MapMinimo = Format((appo), "0.0")
            L12.Text = "   Map : " & Format(MapMinimo / 100, "0.00") & " bar"
            appo = 0
            For ExSynch = 0 To Variabili_applicazione.AcquisizBenzMinNScan
                appo = appo + ArrayRPM(ExSynch)
            Next
            appo = appo / Variabili_applicazione.AcquisizBenzMinNScan
            RPMMinimo = Format((appo), "0")
            L11.Text = "   RPM : " & CStr(RPMMinimo)

            mkline(0, 250, 0, 250)
            messaggio.ForeColor = Color.Green
            messaggio.Text = Languages.GetWord("CalibTuneOk")
            ls2.ForeColor = Color.Red
            ' The counter is cleared and `steps` advances to 3, so the regime phase starts with
            ' empty counting.
            ContatoreScansioni = 0

            ls2.ForeColor = Color.Green
            steps += 1
            fp2.BackgroundImage = My.Resources.OK1
        End If

    End Sub

    ''' <summary>
    ''' Runs one pass of the regime acquisition. The engine must stay inside rrotminreg–rrotmaxreg
    ''' and the live MAP inside CalGasRegMapMin–CalGasRegMapMax. The first RegStab passes inside
    ''' both windows only count the stabilisation wait. Later passes store samples and recompute
    ''' their means. Once more than 80 positive samples of each kind exist, the results are saved
    ''' and the phase ends.
    ''' </summary>
    Public Sub AcquisizioneBenzinaRegim()

        Dim bfont As New Font(ls1.Font, FontStyle.Bold)
        eseguito.Text = CStr(Int(100 / (Variabili_applicazione.AcquisizBenzRegNScan / ContatoreScansioni))) & "%"
        Dim ii As Integer
        Dim aa As Integer
        Dim contatore As Integer
        Dim contatore1 As Integer
        Dim MediaMap As Integer
        Dim InjRegim As Integer
        ' The counter is clamped to AcquisizBenzRegNScan so progress never exceeds 100%. With
        ' NScan 100 and counter 120, it becomes 100, and 100/(100/100) = 100%.
        If ContatoreScansioni > Variabili_applicazione.AcquisizBenzRegNScan Then
            ContatoreScansioni = Variabili_applicazione.AcquisizBenzRegNScan
        End If
        ProgressBar1.Value = Int(100 / (Variabili_applicazione.AcquisizBenzRegNScan / ContatoreScansioni))
        Lsnow.Text = Languages.GetWord("CalibPetrolScan") & " - " & Languages.GetWord("CalibOutMin")
        resettacelle()
        ls3.ForeColor = Color.Red
        If ls3.Font.Bold Then bfont.Dispose() Else ls3.Font = bfont
        LC1.Text = "RPM      : " & CStr(rpm)
        LC2.Text = "Map        : " & Format(IntX.pressione.map_campionato.valore / 100, "0.00") & " bar"
        LC3.Text = "Inj.Time : " & Format(IntX.iniettore_benzina.iniezione_campionata.valore / 10, "0.0") & " ms"
        Label4.Text = ""
        rpm = IntX.iniettore_benzina.rpm.valore

        fp3.BackgroundImage = MyResources.gear_321
        rpmmet.Needle.Value = Convert.ToDouble(rpm / 100)
        ' The needle shows rpm/100, so the thresholds use the same scale; rrotminreg 2500 marks
        ' 25.
        rpmmet.Scale.Thresholds(1).Value = Convert.ToDouble(Variabili_applicazione.rrotminreg / 100)
        rpmmet.Scale.Thresholds(2).Value = Convert.ToDouble(Variabili_applicazione.rrotmaxreg / 100)

        testtimes(False)

        If rpm > Variabili_applicazione.rrotminreg And rpm < Variabili_applicazione.rrotmaxreg Then
            messaggio.Text = Languages.GetWord("CalibBringEngine") & Variabili_applicazione.rrotnomreg & Languages.GetWord("revolutions") & " (" & rpm & ")" 'messaggio Programma Usarlo
            messaggio.ForeColor = Color.Green

            If IntX.pressione.map.valore > Variabili_applicazione.CalGasRegMapMin And IntX.pressione.map.valore < Variabili_applicazione.CalGasRegMapMax Then
                If ContPartScanReg < Variabili_applicazione.RegStab Then
                    ContPartScanReg = ContPartScanReg + 1
                    messaggio.Text = messaggio.Text & Languages.GetWord("CalibStabWait") & CStr(Variabili_applicazione.RegStab - ContPartScanReg) & ")"
                Else
                    ArrayMap(ContatoreScansioni) = IntX.pressione.map_campionato.valore
                    ArrayTInj(ContatoreScansioni) = IntX.iniettore_benzina.iniezione_campionata.valore

                    ContatoreScansioni += 1

                    contatore = 0
                    aa = 0
                    contatore1 = 0

                    ' Only positive entries enter each mean, so empty or zero slots are ignored.
                    ' MAP values 150, 152 and 0 give 302 / 2 = 151. With no positive entry,
                    ' MediaMap stays 0 for this call.
                    For ii = 0 To ContatoreScansioni - 1

                        If ArrayMap(ii) > 0 Then
                            contatore = contatore + ArrayMap(ii)
                            aa = aa + 1
                        End If
                    Next


                    If contatore > 0 And aa > 0 Then MediaMap = contatore / aa
                    contatore = 0

                    For ii = 0 To ContatoreScansioni - 1

                        If ArrayTInj(ii) > 0 Then
                            contatore = contatore + ArrayTInj(ii)
                            contatore1 = contatore1 + 1
                        End If
                    Next

                    If contatore > 0 And contatore1 > 0 Then InjRegim = contatore / contatore1
                    LC4.Text = "  Av.Inj.Time : " & Format(InjRegim / 10, "0.0") & " ms"
                    LC5.Text = "  Av.Map : " & Format(MediaMap / 100, "0.0") & " bar"

                    ' At most 250 samples are gathered; after that the phase ends without saving.
                    If ContatoreScansioni < 250 Then

                        ' Both counts must exceed 80, so at least 81 positive MAP and 81 positive
                        ' injection samples are needed.
                        If aa > 80 Then
                            If contatore1 > 80 Then
                                ' XPtres becomes 10 below the regime injection time, with a floor
                                ' of 2. InjRegim 45 gives 35, and 11 or less gives 2.
                                If InjRegim > 11 Then
                                    IntX.iniettore_benzina.XPtres.valore = InjRegim - 10
                                Else
                                    IntX.iniettore_benzina.XPtres.valore = 2
                                End If
                                IntX.ScriviSetupCanali(IntX.ECU.canali_impostati.valore)
                                IntX.attendi(200)
                                ' `steps` moves from 3 to 4. AcquisizBenzRegTmin and MapRegim are
                                ' later copied into the application variables at step 14.
                                steps += 1  ' aggiornamento variabili applicazione MapRegim e Tregim 
                                Variabili_applicazione.AcquisizBenzRegTmin = InjRegim 'nella variabile 
                                'temporanea applicativa puoi scrivere subito anche la tua variabile che poi sarà uguale al regime 
                                Variabili_applicazione.AcquisizBenzRegMapMin = MediaMap
                                ls3.ForeColor = Color.Green
                                L23.Text = "   Inj.Time : " & CStr(InjRegim / 10) & " ms"
                                L22.Text = "   Map : " & CStr(MediaMap / 100) & " bar"
                                MapRegim = MediaMap
                                fp3.BackgroundImage = My.Resources.OK1
                            End If
                        End If
                    Else
                        ' Reaching 250 samples without enough positive ones advances the step but
                        ' leaves AcquisizBenzRegTmin and MapRegim unchanged.
                        steps += 1
                        fp3.BackgroundImage = My.Resources.OK1
                    End If
                End If
            End If
        Else
            messaggio.Text = Languages.GetWord("CalibBringEngine") & Variabili_applicazione.rrotnomreg & Languages.GetWord("revolutions") & " (" & rpm & ")" 'messaggio Programma Usarlo
            messaggio.ForeColor = Color.Red
            ' Leaving the rpm window resets only the stabilisation count. The sample counter and
            ' the arrays keep what was stored.
            ContPartScanReg = 0
        End If
    End Sub

    ''' <summary>
    ''' Waits for idle before the gas phase. The step advances only when rpm lies strictly between
    ''' 500 and 1200; rpm 800 advances, while 1200 shows the idle message. Gauge thresholds 5 and 12
    ''' mark the same limits on the rpm/100 scale.
    ''' </summary>
    Public Sub AttesaPassaggioGas()

        Dim bfont As New Font(ls1.Font, FontStyle.Bold)

        Lsnow.Text = Languages.GetWord("CalibGasTune") & " - " & Languages.GetWord("CalibRedPress")

        resettacelle()
        LC1.Text = "RPM           : " & CStr(rpm)
        rpmmet.Needle.Value = Convert.ToDouble(rpm / 100)
        rpmmet.Scale.Thresholds(1).Value = CDbl(5)
        rpmmet.Scale.Thresholds(2).Value = CDbl(12)

        If rpm < 1200 And rpm > 500 Then
            steps += 1
            messaggio.ForeColor = Color.Red
        Else
            messaggio.Text = Languages.GetWord("CalibMinMsgPro")
            messaggio.ForeColor = Color.Red
        End If
    End Sub

    ''' <summary>
    ''' Resets the display and sends the machine straight to step 10, the first gas idle routine.
    ''' Switching Timer1 off and on restarts its interval, and the counter is cleared so the gas
    ''' phase counts from zero.
    ''' </summary>
    Public Sub PrepCalibraturaPressioneMinRiduttore()
        Dim bfont As New Font(ls1.Font, FontStyle.Bold)
        Dim N_secondiaspetta As Short
        N_secondiaspetta = 50
        Lsnow.Text = Languages.GetWord("CalibGasTune") & " - " & Languages.GetWord("CalibRedPress")
        resettacelle()
        rpmmet.Needle.Value = Convert.ToDouble(rpm / 100)
        rpmmet.Scale.Thresholds(1).Value = 5
        rpmmet.Scale.Thresholds(2).Value = 12
        Timer1.Enabled = False
        steps = 10
        Timer1.Enabled = True
        ContatoreScansioni = 0
    End Sub

End Class

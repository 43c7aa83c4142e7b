' Calibration steps for a gas injection controller, run from the acquisition form through the
' shared IntX object. The code builds and writes the base gas map, keeps running petrol and gas
' injection-time limits for a chart, and fills or resets the integrator tables. It also applies
' typed functions to ranges of base-map cells and filters live rpm, MAP and injection samples to
' see whether the engine is holding one map cell. Routines that change tables stop
' IntX.RefreshTimer, read the table block, edit IntX.array_tabella, write it back and then restart
' the timer, so polling does not run during the edit.
Imports SysaVo.ChartFX
Imports System.Drawing

Partial Public Class I6PCS_Acquisizione
    Inherits System.Windows.Forms.Form

    Public Sub basemapcalib()

        Dim mtgb As Integer = 30
        IntX.attendi(100)
        IntX.LeggiSetupIniettoreGas()
        mtgb = IntX.iniettore_gas.RispApertura.valore
        IntX.attendi(100)

        ' With LPG selected, both gas offsets become 10, then two lines are drawn. Cells 1 to
        ' XPtres get their own values. From XPtres to 250 the values are shifted by the offset, so
        ' with XPtres 40 the line runs from value 50 to value 260. Otherwise the offsets are 1 and
        ' reset_mappabase runs instead of mkline.
        If LPGopt.Checked = True Then
            IntegratoreGas2 = 10
            IntegratoreGas = 10
            mkline(1, IntX.iniettore_benzina.XPtres.valore, 1, IntX.iniettore_benzina.XPtres.valore)
            mkline(IntX.iniettore_benzina.XPtres.valore, 250, IntX.iniettore_benzina.XPtres.valore + IntegratoreGas, 250 + IntegratoreGas)
        Else
            IntegratoreGas2 = 1
            IntegratoreGas = 1
            reset_mappabase()
        End If

        ' The map built above is sent with a False argument; ScritturaMappa sends it with False
        ' and then again with True.
        IntX.WriteMap_No_Switch(False)

    End Sub
    ''' <summary>
    ''' stato False tracks petrol limits in chart series 0. stato True tracks gas limits in series
    ''' 1, where each sample is raised by IntegratoreGas2 first. The chart is only rewritten when a
    ''' sample passes a stored limit, and both ends of the series are written each time. With
    ''' tminpet 40, tmaxpet 50 and a sample of 35, series 0 becomes 35 to 50. Any exception is
    ''' swallowed, so a failed chart update leaves no trace.
    ''' </summary>
    Public Sub testtimes(ByVal stato As Boolean)

        Try

            If stato = False Then
                If IntX.iniettore_benzina.iniezione_campionata.valore < tminpet Then
                    tminpet = IntX.iniettore_benzina.iniezione_campionata.valore
                    monitortempi.OpenData(COD.Values, 0, 0)
                    monitortempi.OpenData(COD.IniValues, 0, 0)
                    monitortempi.IniValue(0, 0) = tminpet
                    monitortempi.Value(0, 0) = tmaxpet
                    monitortempi.CloseData(COD.Values)
                    monitortempi.CloseData(COD.IniValues)
                End If
                If IntX.iniettore_benzina.iniezione_campionata.valore > tmaxpet Then
                    tmaxpet = IntX.iniettore_benzina.iniezione_campionata.valore
                    monitortempi.OpenData(COD.Values, 0, 0)
                    monitortempi.OpenData(COD.IniValues, 0, 0)
                    monitortempi.IniValue(0, 0) = tminpet
                    monitortempi.Value(0, 0) = tmaxpet
                    monitortempi.CloseData(COD.Values)
                    monitortempi.CloseData(COD.IniValues)
                End If
            Else
                ' The gas minimum and the gas maximum below are both compared with
                ' IntegratoreGas2 added to the sample.
                If (IntX.iniettore_benzina.iniezione_campionata.valore + IntegratoreGas2) < tmingas Then
                    tmingas = IntX.iniettore_benzina.iniezione_campionata.valore + IntegratoreGas2
                    monitortempi.OpenData(COD.Values, 0, 0)
                    monitortempi.OpenData(COD.IniValues, 0, 0)
                    monitortempi.IniValue(1, 0) = tmingas
                    monitortempi.Value(1, 0) = tmaxgas
                    monitortempi.CloseData(COD.Values)
                    monitortempi.CloseData(COD.IniValues)
                End If
                If (IntX.iniettore_benzina.iniezione_campionata.valore + IntegratoreGas2) > tmaxgas Then
                    tmaxgas = IntX.iniettore_benzina.iniezione_campionata.valore + IntegratoreGas2
                    monitortempi.OpenData(COD.Values, 0, 0)
                    monitortempi.OpenData(COD.IniValues, 0, 0)
                    monitortempi.IniValue(1, 0) = tmingas
                    monitortempi.Value(1, 0) = tmaxgas
                    monitortempi.CloseData(COD.Values)
                    monitortempi.CloseData(COD.IniValues)
                End If
            End If

        Catch

        End Try

    End Sub
    Public Sub ScritturaMappa()

        messaggio.Text = Languages.GetWord("CalibMapWrite")
        Me.Refresh()

        ' Timer1 stays off while the map is built and written, and is only re-enabled at the end.
        Timer1.Enabled = False

        steps = 0

        Dim valtmp2_ As Integer
        Dim mtgb As Integer

        ' AGGIORNAMENTO MAPPA A SEGUITO DI CHIUSURA MODULO MOTORE

        mtgb = IntX.iniettore_benzina.XPtres.valore

        'cella di partenza, cella di arrivo,minimo,regimato sottomappa a regime
        If CNGopt.Checked = False Then
            mkline(1, mtgb, 1, mtgb)
            mkline(mtgb, (Variabili_applicazione.AcquisizBenzRegTmin - 2), mtgb, TInjRegGas)
            mkline((Variabili_applicazione.AcquisizBenzRegTmin - 2), TInjMinimo, TInjRegGas, TInjMinimoGas)
            mkline(TInjMinimo, 250, TInjMinimoGas, 250)
        Else
            mkline(1, mtgb, 1, mtgb)
            mkline(mtgb, TInjMinimo, mtgb, TInjMinimoGas)
            mkline(TInjMinimo, 250, TInjMinimoGas, 250)
        End If

        messaggio.Text = Languages.GetWord("CalibMapWrite")
        Me.Refresh()

        messaggio.ForeColor = Color.Green


        IntX.attendinoev(200)

        ' Before each map write, modalita is cleared and the refresh timer is stopped. The map is
        ' written first with False and then with True, with pauses around the second write.
        IntX.modalita = ""
        IntX.RefreshTimer.Enabled = False

        IntX.WriteMap_No_Switch(False)

        IntX.modalita = ""
        IntX.RefreshTimer.Enabled = False
        IntX.attendinoev(500)
        IntX.WriteMap_No_Switch(True)
        IntX.attendinoev(500)

        ' The stored auto-switch setting is restored before the switch setup is written back with
        ' its current values.
        IntX.commutatore.TestPressAutoCommutaz = autocommsettata

        IntX.AggiornaOpzioniUtente()

        IntX.ScriviSetupCommutatore(IntX.commutatore.tcomm.valore, IntX.commutatore.tacomm.valore, IntX.commutatore.pcommup.valore, IntX.commutatore.lowpcomm.valore, IntX.commutatore.F1.valore, IntX.commutatore.F2.valore, IntX.commutatore.F3.valore, IntX.commutatore.F4.valore)

        ' The measured minimum and regime injection times are stored in the petrol injector
        ' record, so ScriviParIniez sends them.
        IntX.iniettore_benzina.Tinj_Minimo.valore = TInjMinimo
        IntX.iniettore_benzina.Tinj_Reg.valore = Variabili_applicazione.AcquisizBenzRegTmin

        ' The base-map values are centred on 128. With map(TInjMinimo+1)=150, minmaptabella is 22.
        ' With map(249)=200 the span is 50, and Int(100/(249/50)) gives 20, so edit point 8
        ' becomes 148 and Offset_time becomes 150.
        Dim minmaptabella As Integer = IntX.array_mappa_base_gas(TInjMinimo + 1) - 128
        valtmp2_ = Int(100 / (249 / (IntX.array_mappa_base_gas(249) - 128 - minmaptabella)))
        IntX.MapEditPoints(8) = valtmp2_ + 128
        IntX.iniettore_gas.Offset_time.valore = minmaptabella + 128
        IntX.ScriviMapEditPoints()
        IntX.ScriviParIniez()
        IntX.ScriviSetupCalibratura()

        TuneLog()

        ' Device polling restarts before Timer1, so the next form tick sees live data.
        Timer1.Enabled = False
        IntX.RefreshTimer.Enabled = True
        Timer1.Enabled = True

        messaggio.Text = Languages.GetWord("CalibTuneOk")

    End Sub
    ''' <summary>
    ''' Fills the 24 MAP integrator cells. Cell num stands for a MAP value of (num+4)*5, for example
    ''' num 0 gives 20 and num 16 gives 100, in the same units as MapMinimo. Cells below MapMinimo
    ''' get 148, which the log text shows as +20%. All other cells get 128, shown as 0%.
    ''' </summary>
    Public Sub CompilaIntegratoreMap()

        Dim valore As Integer = MapMinimo
        Dim integratore As Integer
        Dim num As Integer
        Dim linehis As String = "Integratore Map elaborato:" & vbCrLf & "Map Minimo = " & MapMinimo / 100 & vbCrLf & "Map Regimato = " & MapRegim / 100 & vbCrLf
        Dim mapcurr As Integer

        IntX.modalita = "Idle"
        IntX.RefreshTimer.Enabled = False

        ' The block is read first so cells this loop does not touch keep their values when it is
        ' written back.
        IntX.ReadTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)

        integratore = 128
        For num = 0 To 23
            mapcurr = (num + 4) / 20 * 100
            If mapcurr < valore Then
                integratore = 148
            Else
                integratore = 128
            End If
            IntX.array_tabella(IntX.iniettore_gas.TabellaIntegratoreMAP.indirizzo + num) = integratore
            linehis = linehis & vbCrLf & Format((mapcurr / 100), "0.00") & " = " & integratore - 128 & "%"
        Next

        IntX.WriteTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)

        IntX.RefreshTimer.Enabled = True

    End Sub
    ''' <summary>
    ''' Sets the first 24 cells of the MAP, RPM, gas temperature and gas pressure tables to 128. In
    ''' CompilaIntegratoreMap's log, 128 is reported as 0%.
    ''' </summary>
    Public Sub AzzeraIntegratori()

        Dim integratore As Integer
        Dim num As Integer

        IntX.modalita = "Idle"
        IntX.RefreshTimer.Enabled = False

        IntX.ReadTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)

        integratore = 128
        For num = 0 To 23
            integratore = 128
            IntX.array_tabella(IntX.iniettore_gas.TabellaIntegratoreMAP.indirizzo + num) = integratore
            IntX.array_tabella(IntX.iniettore_gas.TabellaIntegratoreRPM.indirizzo + num) = integratore
            IntX.array_tabella(IntX.iniettore_gas.TabellaIntegratoreTGAS.indirizzo + num) = integratore
            IntX.array_tabella(IntX.iniettore_gas.TabellaCompensatorePressioneGas.indirizzo + num) = integratore
        Next

        IntX.WriteTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)

        IntX.RefreshTimer.Enabled = True

    End Sub
    Public Sub AggiornaMappaBase()
        Dim no_interp_ As Boolean = False
        ' Samples above 62 make WriteMapFastLow run with its no-interpolation flag set.
        If IntX.iniettore_benzina.iniezione_campionata.valore > 62 Then no_interp_ = True
        IntX.WriteMapFastLow(no_interp_)
    End Sub
    ''' <summary>
    ''' ARG1 is text applied to base-map cells tst*10 through tsp*10. A trailing "%" makes it a
    ''' percentage, and a leading "+" or "-" makes it relative to the current cell. Number
    ''' conversions happen late-bound on Object, so text that is not numeric falls to the outer
    ''' Catch and its message box.
    ''' </summary>
    Public Sub ApplicaFunzione(ByVal ARG1 As Object, ByVal vmn As Object, ByVal vmx As Object, ByVal tst As Short, ByVal tsp As Integer)

        Dim per As Boolean

        Dim contapoints As Integer
        Dim increm_ As Object
        Dim incremento2_ As Object

        If Mid(ARG1, Len(ARG1), 1) = "%" Then per = True Else per = False

        Try

            If per = False Then
                If (Mid(ARG1, 1, 1) <> "+") And (Mid(ARG1, 1, 1) <> "-") Then
                    ' A plain value is clamped to vmn..vmx with a warning, but 0 is exempt from
                    ' the lower limit. Each cell becomes 127-cell+ARG1*10, so ARG1 5 at cell 20
                    ' gives 157.
                    If (ARG1 <> 0 And ARG1 < vmn) Then
                        ARG1 = vmn
                        MsgBox("Underflow Value Error", MsgBoxStyle.Critical, "Underflow Value Error")
                    End If
                    If (ARG1 > vmx) Then
                        ARG1 = vmx
                        MsgBox("Overflow Value Error", MsgBoxStyle.Critical, "Overflow Value Error")
                    End If
                    For contapoints = tst * 10 To tsp * 10
                        IntX.array_mappa_base_gas(contapoints) = (127 - contapoints) + (ARG1 * 10)
                    Next
                Else
                    For contapoints = tst * 10 To tsp * 10
                        IntX.array_mappa_base_gas(contapoints) = IntX.array_mappa_base_gas(contapoints) + (ARG1 * 10)
                    Next
                End If

            Else
                If per = True Then
                    If (Mid(ARG1, 1, 1) <> "+") And (Mid(ARG1, 1, 1) <> "-") Then
                        ' A plain percentage becomes a change from 100, so "80%" gives -20 and
                        ' "120%" gives 20. Cell c then gets 127+c/100*change, so c 50 with 20
                        ' gives 137. If the assignment throws, the cell is set to 254.
                        ARG1 = Mid(ARG1, 1, Len(ARG1) - 1)
                        If ARG1 < 100 Then
                            ARG1 = -(100 - ARG1)
                        Else
                            ARG1 = ARG1 - 100
                        End If
                        For contapoints = tst * 10 To tsp * 10
                            Try
                                increm_ = (contapoints / 100) * (ARG1)
                                IntX.array_mappa_base_gas(contapoints) = 127 + increm_
                            Catch
                                IntX.array_mappa_base_gas(contapoints) = 254
                            End Try
                        Next
                    Else
                        ' A relative percentage scales the cell's distance from 127. With "+10%"
                        ' and a cell of 177, (50/100)*10 rounds to 5, giving 182. If this throws,
                        ' the cell is set to 255.
                        ARG1 = Mid(ARG1, 1, Len(ARG1) - 1)
                        For contapoints = tst * 10 To tsp * 10
                            Try
                                incremento2_ = ((IntX.array_mappa_base_gas(contapoints) - 127) / 100) * (ARG1)
                                IntX.array_mappa_base_gas(contapoints) = IntX.array_mappa_base_gas(contapoints) + Math.Round(incremento2_)
                            Catch
                                IntX.array_mappa_base_gas(contapoints) = 255
                            End Try
                        Next
                    End If
                End If
            End If

        Catch
            MsgBox("Errore compatibilità dati", MsgBoxStyle.Critical, "Errore")
        Finally

        End Try

    End Sub

    Private Function Acquisisci() As Integer

        Dim colonnarriv As Short
        Dim rigaarriv As Short
        Dim tmparray As Byte
        Dim mtempo As Byte

        Dim set_t As Integer
        ' BUFFER LETTURA RPM
        If rpmBackUp = 0 Then
            rpm = IntX.iniettore_benzina.rpm.valore
            rpmBackUp = rpm
        Else
            If (IntX.iniettore_benzina.rpm.valore - rpmBackUp) > 1200 Then
                rpm = rpmBackUp
                rpmBackUp = 0
                contatoreErrori = contatoreErrori + 1
                If contatoreErrori = 20 Then
                    rpmBackUp = 0
                    contatoreErrori = 0
                End If
            Else
                If (rpmBackUp - IntX.iniettore_benzina.rpm.valore) > 1200 Then
                    rpm = 0
                    rpmBackUp = rpm
                    rpmBackUp = 0
                Else
                    rpm = IntX.iniettore_benzina.rpm.valore
                    rpmBackUp = rpm
                    contatoreErrori = 0
                End If
            End If
        End If


        ' Row 7 corresponds to MAP 30 and row 0 to MAP 100. The Double result rounds on the way
        ' into Short, so MAP 45 gives 5.5, which rounds to 6. Column is Int(rpm/250)-1, so rpm
        ' 1000 gives column 3. Readings outside rows 0-7 or columns 0-31 skip the stability check.
        rigaarriv = 7 - ((IntX.pressione.map_campionato.valore / 10) - 3)
        colonnarriv = Int(rpm / 250) - 1

        If rigaarriv < 0 Then rigaarriv = 0

        If rigaarriv < 8 Then
            If (colonnarriv > -1 And colonnarriv < 32) Then

                mtempo = 0

                For mtempo = 0 To 49
                Next

                If IntX.iniettore_benzina.iniezione_campionata.valore > UltimoValore Then VariazioneTempoApertura = IntX.iniettore_benzina.iniezione_campionata.valore - UltimoValore
                If IntX.iniettore_benzina.iniezione_campionata.valore < UltimoValore Then VariazioneTempoApertura = UltimoValore - IntX.iniettore_benzina.iniezione_campionata.valore
                If IntX.iniettore_benzina.iniezione_campionata.valore = UltimoValore Then VariazioneTempoApertura = 0
                If colonnarriv > UltimaColonna Then VariazioneColonne = colonnarriv - UltimaColonna
                If colonnarriv < UltimaColonna Then VariazioneColonne = UltimaColonna - colonnarriv
                If colonnarriv = UltimaColonna Then VariazioneColonne = 0
                If rigaarriv > UltimaRiga Then VariazioneRighe = rigaarriv - UltimaRiga
                If rigaarriv < UltimaRiga Then VariazioneRighe = UltimaRiga - rigaarriv
                If rigaarriv = UltimaRiga Then VariazioneRighe = 0

                ' Counts consecutive calls where row and column each move by less than 2 and
                ' injection time moves by less than 5. On the fifth such call, the sample is
                ' captured and the count restarts. Any larger move resets the count to 0.
                If VariazioneRighe < 2 Then
                    If VariazioneColonne < 2 Then
                        If VariazioneTempoApertura < 5 Then
                            ContatoreStabilita = ContatoreStabilita + 1
                            If ContatoreStabilita = 5 Then
                                tmparray = IntX.iniettore_benzina.iniezione_campionata.valore
                                ContatoreStabilita = 0
                            End If
                        Else
                            ContatoreStabilita = 0
                        End If
                    Else
                        ContatoreStabilita = 0
                    End If
                Else
                    ContatoreStabilita = 0
                End If

                ' The last row, column and injection time are only updated for in-range cells, so
                ' an out-of-range reading does not reset the comparison base.
                UltimaColonna = colonnarriv
                UltimoValore = IntX.iniettore_benzina.iniezione_campionata.valore
                UltimaRiga = rigaarriv


                indice_scansione = 0
                set_t = 0
                For mtempo = 0 To 50
                    indice_scansione = indice_scansione + 1
                Next
                If set_t > 0 Then set_t = (set_t / (indice_scansione))

            End If
        End If

    End Function
    Public Sub resettacelle()

        LC1.Text = ""
        LC2.Text = ""
        LC3.Text = ""
        LC4.Text = ""
        LC5.Text = ""
        LC6.Text = ""

    End Sub

#Region "Label routines"

    ''' <summary>
    ''' Greys the status labels ls1-ls3, ls7 and ls8.
    ''' </summary>
    Private Sub ResettaColoriLabel()
        ls1.ForeColor = Color.Gray
        ls2.ForeColor = Color.Gray
        ls3.ForeColor = Color.Gray
        ls7.ForeColor = Color.Gray
        ls8.ForeColor = Color.Gray
    End Sub

    ''' <summary>
    ''' Clears Lsnow and greys the status labels through ResettaColoriLabel.
    ''' </summary>
    Private Sub InizializzaLabel()
        Lsnow.Text = ""
        ResettaColoriLabel()
    End Sub

#End Region
End Class

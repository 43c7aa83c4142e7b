' Runs the gas pressure-reducer calibration as a set of per-scan handlers that share the form's
' ContatoreScansioni counter, the ArrayPgas sample buffer, the MediaPgas average and the steps
' stage index. Each handler call stores the current gas pressure reading at the counter's index,
' averages the non-zero samples from index 1 up to the counter, and updates the labels, rpm gauge
' and progress. On the first scan each handler switches the engine to gas through IntX.SwitchGas,
' with IntX.RefreshTimer held off around the call. PrepCalibraturaPressioneMaxRiduttore must run
' between the minimum and maximum captures, because it clears the buffer and resets the counter.
' Once the counter passes 50, a handler changes steps.
Partial Public Class I6PCS_Acquisizione
    Inherits System.Windows.Forms.Form

    Public Sub CalibraturaPressioneMinRiduttore()
        Dim bigfont As New Font(ls1.Font, FontStyle.Bold)
        Dim InteratePgas As Byte
        Dim eventi As Short = 50
        Dim ArrayMultLenght As Int16
        Dim PgasMax, PgasMin As Byte

        Lsnow.Text = Languages.GetWord("CalibGasTune") & " - " & Languages.GetWord("CalibRedPress")
        resettacelle()
        LC1.Text = "RPM           : " & rpm
        LC2.Text = "Gas. Press : " & Format(IntX.pressione.gas.valore / 100 / IntX.pressione.DivisorePgas.valore, "0.00") & " bar"
        LC4.Text = "Map    : " & Format(IntX.pressione.map.valore / 100, "0.00") & " bar"
        ' At the first scan the counter is 0, so 50/0 is floating-point infinity and 100/infinity
        ' gives 0%. At counter 25 the figure is 100/(50/25) = 50%.
        eseguito.Text = Int(100 / (eventi / ContatoreScansioni)) & "%"
        ProgressBar1.Value = Int(100 / (eventi / ContatoreScansioni))
        ArrayPgas(ContatoreScansioni) = IntX.pressione.gas.valore
        ' The engine is switched to gas only above 2500 rpm, and the counter then moves to 1 so
        ' later calls take the averaging branch. Below that speed the counter stays at 0 and the
        ' operator is prompted on every call.
        If ContatoreScansioni = 0 Then
            rpmmet.Needle.Value = rpm / 100
            rpmmet.Scale.Thresholds(1).Value = 25
            rpmmet.Scale.Thresholds(2).Value = 80
            If rpm > 2500 Then
                IntX.RefreshTimer.Enabled = False
                IntX.SwitchGas()
                monitortempi.Series(0).Visible = True
                monitortempi.Series(1).Visible = True
                IntX.RefreshTimer.Enabled = True
                steps = 10
                ContatoreScansioni += 1
            Else
                messaggio.Text = Languages.GetWord("CalibRegMsg")
                messaggio.ForeColor = Color.Red
            End If
        Else
            rpmmet.Needle.Value = rpm / 100
            rpmmet.Scale.Thresholds(1).Value = 5
            rpmmet.Scale.Thresholds(2).Value = 12
            ' Samples count only while rpm is strictly between 500 and 1200. Outside that window
            ' the counter does not advance, so the sample at its index is overwritten on the next
            ' call.
            If rpm < 1200 And rpm > 500 Then
                'pressione gas
                Dim Sommat As Object = 0
                ' Index 0, written on the first scan, is left out, and zero readings are skipped
                ' for both sum and count. Example: samples 300, 0, 320 at indices 1 to 3 give 620
                ' over 2, so MediaPgas is 310, shown as 3.10 divided by DivisorePgas.
                For InteratePgas = 1 To ContatoreScansioni
                    If ArrayPgas(InteratePgas) <> 0 Then
                        Sommat += ArrayPgas(InteratePgas)
                        ArrayMultLenght += 1
                    End If
                Next
                ' With no non-zero sample, MediaPgas keeps its earlier value.
                If ArrayMultLenght > 0 Then MediaPgas = Sommat / ArrayMultLenght
                ContatoreScansioni += 1
                'acquisizione pressione maxima
                PgasMin = IntX.riduttore.PGas_minimo.valore
                PgasMax = IntX.riduttore.PGas_massimo.valore
                ' After more than 50 scans, the raw average divided only by 100 is shown as the
                ' minimum.
                If ContatoreScansioni > eventi Then
                    steps = 10
                    L31.Text = "Min Gas Press :" & MediaPgas / 100 & " bar"
                End If
                LC3.Text = "Press. Aver.: " & Format(MediaPgas / 100 / IntX.pressione.DivisorePgas.valore, "0.00") & " bar"
            End If
        End If
    End Sub
    Public Sub PrepCalibraturaPressioneMaxRiduttore()
        Dim bigfont As New Font(ls1.Font, FontStyle.Bold)
        Dim eventi As Short = 50
        Dim eventsux As Integer
        Lsnow.Text = Languages.GetWord("CalibGasTune") & " - " & Languages.GetWord("CalibRedPress")
        resettacelle()
        rpmmet.Needle.Value = rpm / 100
        rpmmet.Scale.Thresholds(1).Value = 5
        rpmmet.Scale.Thresholds(2).Value = 10
        ' Timer1 is stopped while the modal instruction box is up.
        Timer1.Enabled = False
        ' No MsgBoxResult value is 0, so any way of closing the box advances steps and restarts
        ' Timer1.
        If MsgBox("Acquisizione Pressione Massima del Gas,accertarsi che il condotto del sistema di compensazione del riduttore sia scollegato,portare il motore a 2500 giri e premere OK quando pronti.") <> 0 Then
            steps = steps + 1
            Timer1.Enabled = True
            ' Clearing matters because the capture's first averaging pass reads index 1 before
            ' this phase writes it. A zero there is skipped instead of carrying over a
            ' minimum-phase sample.
            For eventsux = 0 To ArrayPgas.Length - 1
                ArrayPgas(eventsux) = 0
            Next
        End If
        ' The reset runs whatever the answer, so the next capture call takes its first-scan
        ' branch.
        ContatoreScansioni = 0
    End Sub

    Public Sub CalibraturaPressioneMaxRiduttore()
        Dim bigfont As New Font(ls1.Font, FontStyle.Bold)
        Dim eventi As Short = 50
        Dim InteratePgas As Byte
        Dim ArrayMultLenght As Int16
        Dim PgasMax, PgasMin As Byte

        Lsnow.Text = Languages.GetWord("CalibGasTune") & " - " & Languages.GetWord("CalibRedPress")
        messaggio.Text = Languages.GetWord("CalibRegMsg")
        messaggio.ForeColor = Color.Green
        resettacelle()
        LC1.Text = "RPM           : " & rpm
        LC2.Text = "Gas. Press : " & Format(IntX.pressione.gas.valore / 100 / IntX.pressione.DivisorePgas.valore, "0.00") & " bar"
        LC4.Text = "Map    : " & Format(IntX.pressione.map.valore / 100, "0.00") & " bar"
        rpmmet.Needle.Value = rpm / 100
        rpmmet.Scale.Thresholds(1).Value = 25
        rpmmet.Scale.Thresholds(2).Value = 80
        eseguito.Text = Int(100 / (eventi / ContatoreScansioni)) & "%"
        ProgressBar1.Value = Int(100 / (eventi / ContatoreScansioni))
        ArrayPgas(ContatoreScansioni) = IntX.pressione.gas.valore
        ' There is no engine-speed check here. The counter is bumped again after averaging, so the
        ' first call leaves it at 2.
        If ContatoreScansioni = 0 Then
            IntX.RefreshTimer.Enabled = False
            IntX.SwitchGas()
            IntX.RefreshTimer.Enabled = True
            ContatoreScansioni += 1
        End If
        'pressione gas
        Dim Sommat As Object = 0
        For InteratePgas = 1 To ContatoreScansioni
            If ArrayPgas(InteratePgas) <> 0 Then
                Sommat += ArrayPgas(InteratePgas)
                ArrayMultLenght += 1
            End If
        Next
        If ArrayMultLenght > 0 Then MediaPgas = Sommat / ArrayMultLenght
        ContatoreScansioni += 1
        'acquisizione pressione maxima
        PgasMin = IntX.riduttore.PGas_minimo.valore
        PgasMax = IntX.riduttore.PGas_massimo.valore
        ' Past 50 scans Timer1 is stopped. Only an Ok answer advances steps, shows the maximum and
        ' restarts the timer; otherwise the timer stays off.
        If ContatoreScansioni > eventi Then
            Timer1.Enabled = False
            If MsgBox(Languages.GetWord("CalibRedPamOK")) = MsgBoxResult.Ok Then
                steps = steps + 1
                L32.Text = "Max Gas Press : " & MediaPgas / 100 & "bar"
                Timer1.Enabled = True
            End If
        End If
        LC3.Text = "Press. Aver.: " & Format(MediaPgas / 100 / IntX.pressione.DivisorePgas.valore, "0.00") & " bar"
    End Sub
    Public Sub CalibraturaPressioneRiduttore()
        Dim bigfont As New Font(ls1.Font, FontStyle.Bold)
        Dim eventi As Short = 50
        Dim InteratePgas As Byte


        Lsnow.Text = Languages.GetWord("CalibGasTune") & " - " & Languages.GetWord("CalibRedPress")
        resettacelle()
        LC1.Text = "RPM           : " & rpm
        LC2.Text = "Gas. Press: " & Format(IntX.pressione.gas.valore / 100 / IntX.pressione.DivisorePgas.valore, "0.00") & " bar"
        eseguito.Text = Int(100 / (eventi / ContatoreScansioni)) & "%"
        ArrayPgas(ContatoreScansioni) = IntX.pressione.gas.valore
        ' As in the minimum capture, gas is engaged only above 2500 rpm, and the counter stays at
        ' 0 until then.
        If ContatoreScansioni = 0 Then
            If rpm > 2500 Then
                IntX.RefreshTimer.Enabled = False
                IntX.SwitchGas()
                IntX.RefreshTimer.Enabled = True
                ContatoreScansioni += 1
                messaggio.Text = Languages.GetWord("CalibMinMsgPro")
                messaggio.ForeColor = Color.Red
            Else
                messaggio.Text = Languages.GetWord("CalibRegMsg")
                messaggio.ForeColor = Color.Red
            End If
        Else
            'pressione gas
            Dim Sommat As Object = 0
            Dim ArrayMultLenght As Short
            ' The average is recomputed on every later call, even outside the speed window.
            For InteratePgas = 1 To ContatoreScansioni
                If ArrayPgas(InteratePgas) <> 0 Then
                    Sommat += ArrayPgas(InteratePgas)
                    ArrayMultLenght += 1
                End If
            Next
            If ArrayMultLenght > 0 Then MediaPgas = Sommat / ArrayMultLenght
            If rpm < 1200 And rpm > 500 Then
                ContatoreScansioni += 1
                'acquisizione pressione maxima
                Dim PgasMin, PgasMax As Int16
                ' Both limits are compared with MediaPgas in the same raw units, before any
                ' division by 100 or by DivisorePgas.
                PgasMin = IntX.riduttore.PGas_minimo.valore
                PgasMax = IntX.riduttore.PGas_massimo.valore
                ' An average equal to either limit matches none of the three tests and leaves the
                ' previous message in place.
                If MediaPgas < PgasMin Then
                    messaggio.Text = Languages.GetWord("PressRidLow")
                    messaggio.ForeColor = Color.Red
                End If
                If MediaPgas > PgasMax Then
                    messaggio.Text = Languages.GetWord("PressRidHigh")
                    messaggio.ForeColor = Color.Red
                End If
                ' An in-range average advances the counter a second time. So 25 in-range scans
                ' from counter 1 reach 51, about half the calls needed when out of range.
                If MediaPgas < PgasMax And MediaPgas > PgasMin Then
                    messaggio.Text = Languages.GetWord("PressRidOk")
                    messaggio.ForeColor = Color.Green
                    ContatoreScansioni += 1
                End If
            Else
                messaggio.Text = Languages.GetWord("MessProCalibMinMsg")
                messaggio.ForeColor = Color.Red
            End If
        End If
        ' This test runs on every call, so each call made while the counter stays above 50
        ' increments steps again.
        If (ContatoreScansioni > eventi) Then
            steps = steps + 1
        End If
    End Sub
End Class

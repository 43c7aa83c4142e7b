' Editor window for an injection map: REFMAP copies IntX's gain, offset and MapEditPoints cells
' into scroll bars and labels, and the scroll and wheel handlers pass each change on to
' MapConstrVar. Timer1 polls live readings from IntX and draws them as labels, chart reference
' lines and a state-coloured Button7. NewSample2 logs a snapshot row into POINTGRID on demand.
' Timer3 triggers MapCorrect, which pauses that poll while IntX.WriteMap_No_Switch runs.
Partial Public Class RentaDex_InjCurveEditor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by every instance of the editor; while True, RTMrefresh skips the fetch and only
    ''' redraws from values IntX already holds.
    ''' </summary>
    Private Shared FlagWRRD As Boolean

    ''' <summary>
    ''' Each control is loaded inside its own Try, so one bad cell falls back to its default without
    ''' stopping the rest.
    ''' </summary>
    Public Sub REFMAP()


        Gain_par = IntX.iniettore_gas.Gain.valore
        Offset_par = IntX.iniettore_gas.Offset_time.valore
        Try
            S0.Value = IntX.MapEditPoints(9)  ' cella sottoterra da leggere 
        Catch
            S0.Value = 1
            S0.Maximum = 250
            S0.Minimum = 1
        End Try
        Try
            ' Offset is stored biased by 128, so a stored 138 shows as 10; a result outside SOFF's
            ' range throws, and the Catch sets 1 with a range of -10 to 50.
            SOFF.Value = Offset_par - 128
        Catch
            SOFF.Value = 1
            SOFF.Maximum = 50
            SOFF.Minimum = -10
        End Try

        Try

            ' A zero cell is pushed to 10000; if that is outside SA's range the setter throws, and
            ' the Catch seeds cell 0 with 60 and a range of 1 to 250.
            If IntX.MapEditPoints(0) = 0 Then SA.Value = 10000
            SA.Value = IntX.MapEditPoints(0)
            ' The label shows a tenth of the stored cell, so 60 appears as 6.
            TA.Text = IntX.MapEditPoints(0) / 10
        Catch
            IntX.MapEditPoints(0) = 60
            SA.Value = 60
            SA.Maximum = 250
            SA.Minimum = 1
        End Try
        Try

            ' Points B, C and D repeat the pattern of A, with defaults 120, 180 and 240, so the
            ' fallback points stay in rising order.
            If IntX.MapEditPoints(1) = 0 Then SB.Value = 10000
            SB.Value = IntX.MapEditPoints(1)
            TB.Text = IntX.MapEditPoints(1) / 10
        Catch
            IntX.MapEditPoints(1) = 120
            SB.Value = 120
            SB.Maximum = 250
            SB.Minimum = 1
        End Try
        Try

            If IntX.MapEditPoints(2) = 0 Then SC.Value = 10000
            SC.Value = IntX.MapEditPoints(2)
            TC.Text = IntX.MapEditPoints(2) / 10
        Catch
            IntX.MapEditPoints(2) = 180
            SC.Value = 180
            SC.Maximum = 250
            SC.Minimum = 1
        End Try
        Try

            If IntX.MapEditPoints(3) = 0 Then SD.Value = 10000
            SD.Value = IntX.MapEditPoints(3)
            TD.Text = IntX.MapEditPoints(3) / 10
        Catch
            IntX.MapEditPoints(3) = 240
            SD.Value = 240
            SD.Maximum = 250
            SD.Minimum = 1
        End Try

        Dim SINT As Object = IntX.MapEditPoints
        Dim MBASE As Object = IntX.array_mappa_base_gas
        Dim Pdelta1 As Integer = IntX.MapEditPoints(0) + (IntX.array_mappa_base_gas(IntX.MapEditPoints(0)) - 127)
        Dim Pdelta2 As Integer = IntX.MapEditPoints(0) + ((Offset_par) - 128)
        Dim Ppar As Integer = IntX.MapEditPoints(0)


        Dim S1 As Object
        Dim S2, S3, S4 As Object
        S1 = (IntX.MapEditPoints(0) + (IntX.array_mappa_base_gas(IntX.MapEditPoints(0)) - 128) - (IntX.MapEditPoints(0) + ((Offset_par) - 127))) / (IntX.MapEditPoints(0)) * 100
        S2 = (IntX.MapEditPoints(1) + (IntX.array_mappa_base_gas(IntX.MapEditPoints(1)) - 128) - (IntX.MapEditPoints(1) + ((Offset_par) - 127))) / (IntX.MapEditPoints(1)) * 100
        S3 = (IntX.MapEditPoints(2) + (IntX.array_mappa_base_gas(IntX.MapEditPoints(2)) - 128) - (IntX.MapEditPoints(2) + ((Offset_par) - 127))) / (IntX.MapEditPoints(2)) * 100
        S4 = (IntX.MapEditPoints(3) + (IntX.array_mappa_base_gas(IntX.MapEditPoints(3)) - 128) - (IntX.MapEditPoints(3) + ((Offset_par) - 127))) / (IntX.MapEditPoints(3)) * 100

        Try

            If IntX.MapEditPoints(4) = 0 Then STA.Value = 0
            ' Trim cells 4 to 7 are stored biased by 128: a stored 128 gives 0 and 140 gives +12;
            ' a value outside STA's range throws and leaves the trim at 0.
            STA.Value = (IntX.MapEditPoints(4) - 128)
        Catch
            STA.Value = 0
        End Try
        Try

            If IntX.MapEditPoints(5) = 0 Then STB.Value = 0
            STB.Value = (IntX.MapEditPoints(5) - 128)
        Catch
            STB.Value = 0
        End Try
        Try

            If IntX.MapEditPoints(6) = 0 Then STC.Value = 0
            STC.Value = (IntX.MapEditPoints(6) - 128)
        Catch
            STC.Value = 0
        End Try
        Try

            If IntX.MapEditPoints(7) = 0 Then STD.Value = 0
            STD.Value = (IntX.MapEditPoints(7) - 128)
        Catch
            STD.Value = 0
        End Try

        Try
            ' Cell 8 uses the same 128 bias for SCOMP.
            If IntX.MapEditPoints(8) = 128 Then SCOMP.Value = 0
            SCOMP.Value = IntX.MapEditPoints(8) - 128
        Catch
            SCOMP.Value = 0
        End Try

        Try

            If IntX.MapEditPoints(10) = 0 Then ST0.Value = 0
            ' Cell 10 is loaded as stored, without the 128 bias used for cells 4 to 8.
            ST0.Value = (IntX.MapEditPoints(10))

        Catch

            ST0.Value = 0
        End Try

    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Button7 defers to RentaDex_Browser.switchfeed; RTMAPPA later recolours it from the
        ' commutatore state.
        Call RentaDex_Browser.switchfeed()
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        If Button8.Enabled Then NewSample2()
    End Sub

    Private Sub Button9_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        POINTGRID.Rows.Clear()
    End Sub

    ''' <summary>
    ''' States other than "pet" and "gas" are logged as "-" on a white cell.
    ''' </summary>
    Public Sub NewSample2()
        Try

            Dim cargas As Boolean = True
            Dim impulso, rpm, cod_map As Integer
            Dim descriz_iniezione As String = "-"
            Dim unico0 As Color = Color.White

            Select Case IntX.commutatore.DescrizioneStato.valore
                Case "pet"
                    descriz_iniezione = ("PET")
                    unico0 = Color.Red
                Case "gas"
                    descriz_iniezione = "GAS"
                    unico0 = Color.GreenYellow
            End Select
            impulso = IntX.iniettore_benzina.iniezione_campionata.valore

            rpm = IntX.iniettore_benzina.rpm.valore
            cod_map = IntX.pressione.map.valore

            ' The row is added first and then filled by index at RowCount - 1; any exception is
            ' swallowed by the outer Catch.
            POINTGRID.RowCount = POINTGRID.RowCount + 1
            POINTGRID.Item(0, POINTGRID.RowCount - 1).Value = Now.ToString
            POINTGRID.Item(1, POINTGRID.RowCount - 1).Value = descriz_iniezione
            POINTGRID.Item(1, POINTGRID.RowCount - 1).Style.BackColor = unico0
            POINTGRID.Item(2, POINTGRID.RowCount - 1).Value = Format(rpm, "0")
            ' Raw values are scaled for display: pressure in hundredths (105 shows 1.05) and
            ' injection time in tenths (42 shows 4.2).
            POINTGRID.Item(3, POINTGRID.RowCount - 1).Value = Format(cod_map / 100, "0.00")
            POINTGRID.Item(4, POINTGRID.RowCount - 1).Value = Format(impulso / 10, "0.0")

        Catch
        End Try
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Timer1 is stopped during the refresh so the next interval counts from its end; when
        ' there is no connection, RTMrefresh returns without restarting it, but the last line
        ' re-enables it so polling keeps retrying.
        Timer1.Enabled = False
        Timer1.Stop()
        RTMrefresh()
        Timer1.Enabled = True
    End Sub
    Private Sub RTMrefresh()
        If IntX.rs232_connection Then
            ' IntX is switched to real-time mode before each fetch, and RTMAPPA runs even when the
            ' fetch is skipped.
            IntX.modalita = "RealTimeX"

            If FlagWRRD = False Then IntX.refreshdata2(True)
            RTMAPPA()
            Timer1.Start()
        Else
            Return
        End If
    End Sub


    ''' <summary>
    ''' Any missing reading aborts the remaining updates silently through the empty Catch.
    ''' </summary>
    Private Sub RTMAPPA()
        Try

            TJLAB.Text = Format(IntX.iniettore_benzina.apertura.valore / 10, "0.0")
            MAP.Text = Format(IntX.pressione.map.valore / 100, "0.00")
            RPM.Text = Format(IntX.iniettore_benzina.rpm.valore, "0")
            lambda.Text = Format(IntX.lambda.primaria.valore, "0")
            Dim tCONT As Integer = 0

            tCONT = IntX.iniettore_benzina.apertura.valore
            constantLine.Value = tCONT

            ' The line adds iniettore_gas.rit_chiusura and subtracts rit_apertura from the sampled
            ' time, then divides by ten with floating division: 50 + 12 - 8 = 54 gives 5.4.
            tCONT = IntX.iniettore_benzina.iniezione_campionata.valore + IntX.iniettore_gas.rit_chiusura.valore - IntX.iniettore_gas.rit_apertura.valore
            constantLineH.Value = tCONT / 10

            Select Case IntX.commutatore.DescrizioneStato.valore
                Case "pet"
                    Button7.BackColor = Color.Red
                Case "gas"
                    Button7.BackColor = Color.GreenYellow
            End Select

        Catch
        End Try
    End Sub
    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Timer3 acts as a one-shot delay: it stops itself before MapCorrect, so later ticks do
        ' not repeat the write.
        Timer3.Stop()
        Timer3.Enabled = False
        MapCorrect()
    End Sub
    Public Sub MapCorrect()
        ' Timer1 is held off so no real-time poll runs during WriteMap_No_Switch, and it resumes
        ' afterwards.
        Timer1.Enabled = False
        Call IntX.WriteMap_No_Switch(False)
        Timer1.Enabled = True
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Me.Close()
    End Sub


    Private Sub SCOMP_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SCOMP.Scroll
        MapConstrVar()
    End Sub

    Private Sub TOFF_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TOFF.TextChanged

    End Sub

    Private Sub TCOMP_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TCOMP.MouseWheel
        Try
            ' A standard wheel notch has a Delta of 120, so each notch moves one step; a step past
            ' the scroll bar's Minimum or Maximum throws and is swallowed, leaving the value and
            ' the map unchanged.
            SCOMP.Value = SCOMP.Value + (e.Delta / 120)
            MapConstrVar()
        Catch

        End Try

    End Sub

    Private Sub TCOMP_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub S0_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles S0.Scroll
        ' The direction is judged against seg_0: a larger value calls ScrollUp, and an equal or
        ' smaller one calls ScrollDo, before MapConstrVar runs.
        If S0.Value > seg_0 Then ScrollUp() Else ScrollDo()
        MapConstrVar()
    End Sub


    Private Sub ST0_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles ST0.Scroll
        MapConstrVar()
    End Sub

    Private Sub TT0_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TT0.MouseWheel
        Try
            ST0.Value = ST0.Value + (e.Delta / 120)
            ' ST0's new value is compared with trim_0 rather than seg_0 to choose between ScrollUp
            ' and ScrollDo.
            If ST0.Value > trim_0 Then ScrollUp() Else ScrollDo()
            MapConstrVar()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub TT0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub TTA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TTA.TextChanged

    End Sub

    Private Sub TA_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TA.TextChanged

    End Sub

    Private Sub T0_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles T0.MouseWheel
        Try
            ' Same wheel stepping as TCOMP, applied to S0 and followed by the seg_0 direction
            ' check used in S0_Scroll.
            S0.Value = S0.Value + (e.Delta / 120)
            If S0.Value > seg_0 Then ScrollUp() Else ScrollDo()
            MapConstrVar()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub T0_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub


    Private Sub POINTGRID_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles POINTGRID.CellContentClick

    End Sub

    Private Sub SMIN_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles SMIN.Scroll

    End Sub
End Class

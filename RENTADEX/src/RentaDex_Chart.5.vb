' Shows and edits a 256-entry gas base map held in IntX.array_mappa_base_gas, keeping it in step
' with the Mappa grid, the Chart1 chart and the ECU or XLC source. Timerchart ticks poll live
' values and mark the grid cell that matches the current petrol injection time. Button2 reads the
' map and its parameters into text boxes, grid and chart, and Button1 and Button6 write them back.
' The shared flag cvc is cleared while code refills the grid, so Mappa_CellValueChanged does not
' copy the refill back into the map. Timer1 fires once after loading, blanks the chart and then
' runs the Button2 read path.
Imports SysaVo.ChartFX
Imports System.ComponentModel
Imports System.Drawing.Color

Partial Public Class RentaDex_Chart
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents Timerchart As System.Windows.Forms.Timer
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents load_frame As System.Windows.Forms.GroupBox
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents TrackBar1 As System.Windows.Forms.TrackBar

    ''' <summary>
    ''' Copies of TextBox5, TextBox7 and TextBox11 as decimals, taken by Button2 only when the
    ''' source is "XLC".
    ''' </summary>
    Public txt_5, txt_7, txt_11 As Decimal

    ''' <summary>
    ''' Handles Timerchart, not Timer1. The timer is stopped for the length of the work and
    ''' restarted at the end, so the next interval counts from when this tick finishes.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timerchart.Tick
        Timerchart.Enabled = False
        Timerchart.Stop()

        IntX.FreqRTM = Val(10)
        IntX.modalita = "RealTime"

        Dim rpm As Integer
        ' rpmBackUp is the last accepted reading, and 0 means there is none, so the first reading
        ' is taken as it is.
        If Variabili_applicazione.rpmBackUp = 0 Then
            rpm = IntX.iniettore_benzina.rpm.valore
            Variabili_applicazione.rpmBackUp = rpm
        Else
            ' A rise of more than 1000 over the last accepted reading shows the old value and
            ' clears the reference, so the next tick accepts whatever arrives. For example,
            ' reference 2000 and reading 3500 show 2000 and then 3500 one tick later.
            If (IntX.iniettore_benzina.rpm.valore - Variabili_applicazione.rpmBackUp) > 1000 Then
                rpm = Variabili_applicazione.rpmBackUp
                Variabili_applicazione.rpmBackUp = 0

                ' Counts rejected rises. At 20 the count and the reference are reset.
                Variabili_applicazione.contatoreErrori += 1
                If Variabili_applicazione.contatoreErrori = 20 Then
                    Variabili_applicazione.rpmBackUp = 0
                    Variabili_applicazione.contatoreErrori = 0
                End If

            ElseIf (Variabili_applicazione.rpmBackUp - IntX.iniettore_benzina.rpm.valore) > 1000 Then
                ' A drop of more than 1000 shows 0 and clears the reference.
                rpm = 0
                Variabili_applicazione.rpmBackUp = rpm
                Variabili_applicazione.rpmBackUp = 0
            Else
                ' A reading within 1000 of the reference is accepted and clears the error count.
                rpm = IntX.iniettore_benzina.rpm.valore
                Variabili_applicazione.rpmBackUp = rpm
                Variabili_applicazione.contatoreErrori = 0
            End If
        End If
        TextBox2.Text = Format(Int(rpm), "0")

        Select Case Variabili_applicazione.tipo_grafico
            Case "mappa_base"
                ' TextBox8 still holds the previous tick's injection time in tenths, so
                ' multiplying by 10 returns raw units. The markers therefore trail the text boxes
                ' by one tick.
                constantLine.Value = CDbl(TextBox8.Text) * 10
                Select Case RadioButton1.Checked
                    Case False
                        ' With RadioButton1 unchecked the horizontal marker is the
                        ' gas-minus-petrol difference. When it is checked, the marker is the
                        ' absolute gas time.
                        constantLineH.Value = (CDbl(TextBox9.Text) - CDbl(TextBox8.Text)) * 1
                    Case True
                        constantLineH.Value = CDbl(TextBox9.Text) * 1
                End Select
                ' The integer part of the petrol time picks the row and the tenths digit picks the
                ' column. For example, "12.7" gives row 12, cell 7.
                Dim bst As Byte = CByte(Int(TextBox8.Text))
                Dim gas As Byte = ((TextBox8.Text - bst) * 10)

                Mappa.ClearSelection()
                ' Indexes outside the grid are swallowed so the rest of the tick still runs.
                Try
                    Mappa.Rows(bst).Cells(gas).Selected = True
                Catch
                End Try

            Case "mappa_benzina"
        End Select

        ' Gas pressure is scaled by 100 and then by the configured DivisorePgas.
        TextBox3.Text = Format(IntX.pressione.gas.valore / 100 / IntX.pressione.DivisorePgas.valore, "0.00")
        TextBox8.Text = Format(IntX.iniettore_benzina.iniezione_campionata.valore / 10, "0.0")
        Try
            ' The gas time is the sampled petrol time plus the closing delay, minus the opening
            ' delay, minus 1, in tenths. For example, 120 + 5 - 8 - 1 = 116 shows "11.6". Any
            ' failure shows "0".
            TextBox9.Text = Format(((IntX.iniettore_benzina.iniezione_campionata.valore + IntX.iniettore_gas.rit_chiusura.valore - IntX.iniettore_gas.rit_apertura.valore - 1) / 10), "0.0")
        Catch
            TextBox9.Text = "0"
        End Try
        TextBox1.Text = Format(IntX.pressione.map.valore / 100, "0.00")

        TextBox14.Text = Format(IntX.lambda.primaria.valore / 1000, "0.000")

        Select Case RadioButton1.Checked
            Case False

            Case True

        End Select

        Timerchart.Start()
        Timerchart.Enabled = True


        ' The LED on Button10 is refreshed on every fifth tick. Bits 6, 8 and 7 of the state
        ' string are checked in that order, so a later match overrides an earlier one. Bit 7
        ' alternates the image through rosso.
        If counter = 5 Then
            If CDbl(Mid(IntX.ToBinary(IntX.commutatore.stato.valore), 6, 1)) = 1 Then
                Button10.Image = My.Resources.led_medio_verde
            End If
            If CDbl(Mid(IntX.ToBinary(IntX.commutatore.stato.valore), 8, 1)) = 1 Then
                Button10.Image = My.Resources.led_medio_rosso
            End If
            If CDbl(Mid(IntX.ToBinary(IntX.commutatore.stato.valore), 7, 1)) = 1 Then
                If rosso = True Then
                    Button10.Image = My.Resources.led_medio_verde
                    rosso = False
                Else
                    Button10.Image = My.Resources.led_medio_rosso
                    rosso = True
                End If

            End If
            ' Reset to 0 and then incremented below, so four more ticks pass before the next
            ' check.
            counter = 0
        End If
        counter += 1

    End Sub

    ''' <summary>
    ''' Tick counter used only for the LED refresh interval.
    ''' </summary>
    Private counter As Integer

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' The timer state is saved here and restored after the write. Live mode resumes only if
        ' the timer had been running.
        Dim st = Timerchart.Enabled
        Button1.Enabled = False
        Button2.Enabled = False

        Chart1.AllowDrag = False
        Chart1.AllowDrop = False

        Timerchart.Enabled = False
        IntX.modalita = "Idle"

        ' On an ECU the map is written with SOWResInh raised, then written again with it lowered,
        ' with pauses between steps. Without an ECU, the on-screen values are copied into the
        ' parameters in raw units, tenths times 10.
        If IntX.SOURCE = "ECU" Then
            'Scrittura mappa base
            IntX.StartIntQuery("Basemap Writing..", 15)

            IntX.SOWResInh = True

            basemapdata_write(False)
            IntX.attendinoev(100)

            IntX.SOWResInh = False
            IntX.WriteMap(True)
            IntX.attendinoev(100)

            IntX.StopIntQuery()

            IntX.send_comm(55)

            IntX.attendi(1000)
        Else
            IntX.iniettore_gas.RispApertura.valore = CDbl(TextBox5.Text) * 10
            IntX.iniettore_benzina.Tinj_Minimo.valore = CDbl(TextBox7.Text) * 10
            IntX.iniettore_benzina.XPtres.valore = CDbl(TextBox11.Text) * 10
        End If

        ' These two boxes show values offset by 128, so the offset is added back before storing.
        ' For example, -5 on screen stores 123.
        IntX.MapEditPoints(8) = CDbl(TextBox13.Text) + 128
        IntX.iniettore_gas.Offset_time.valore = CDbl(TextBox12.Text) + 128

        ' Edit points and injection parameters reach the ECU only after the map write and a pause.
        If IntX.SOURCE = "ECU" Then
            IntX.attendi(100)
            IntX.ScriviMapEditPoints()
            IntX.attendi(100)
            IntX.ScriviParIniez()
        End If

        Text = Variabili_applicazione.VarApp.nome_applicazione + "-BaseMap From " + IntX.ECU.identita.valore

        test_modalita()

        Button1.Enabled = True
        Button2.Enabled = True
        Timerchart.Enabled = st

        ' In XLC mode the configuration is saved to the target file and the viewer reloads it.
        If IntX.SOURCE = "XLC" Then
            XLC.SalvaConfig(XLCViewer.TARGETFILE)
            XLCViewer.LoadXLC(XLCViewer.TARGETFILE)
        End If

        If st Then IntX.modalita = "RealTime"

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' cvc stays False while the grid is refilled, so the refill is not copied back into the
        ' map.
        cvc = False

        Button1.Enabled = False
        Button2.Enabled = False
        Timerchart.Enabled = False

        Chart1.AllowDrag = False
        Chart1.AllowDrop = False

        ' The form and the browser form stay disabled until the read finishes, so no edit can
        ' overlap it.
        Enabled = False

        RentaDex_Browser.Enabled = False

        ' Only an ECU source is re-read from the device. Other sources show what IntX already
        ' holds.
        If IntX.SOURCE = "ECU" Then
            basemapdata_refresh()
            IntX.LeggiSetupCalibratura()
            IntX.LeggiMapEditPoint()
            IntX.LeggiParIniez()
        End If

        ' Raw values are shown in tenths, the inverse of Button1's multiply by 10.
        TextBox7.Text = IntX.iniettore_benzina.Tinj_Minimo.valore / 10
        TextBox11.Text = IntX.iniettore_benzina.XPtres.valore / 10
        TextBox5.Text = IntX.iniettore_gas.RispApertura.valore / 10

        If IntX.SOURCE = "XLC" Then
            txt_5 = TextBox5.Text
            txt_7 = TextBox7.Text
            txt_11 = TextBox11.Text
        End If

        ' The 128 offset is removed for display, the inverse of Button1.
        TextBox12.Text = IntX.iniettore_gas.Offset_time.valore - 128
        TextBox13.Text = IntX.MapEditPoints(8) - 128

        ' The grid is filled before the chart, both from the map array.
        aggiorna_griglia_da_mappabase()
        aggiorna_grafico_da_mappabase()

        Text = Variabili_applicazione.VarApp.nome_applicazione + "-BaseMap From " + IntX.ECU.identita.valore

        aggtrbar()

        Enabled = True

        Me.BringToFront()

        RentaDex_Browser.Enabled = True
        Button1.Enabled = True
        Button2.Enabled = True
        cvc = True

    End Sub

    ''' <summary>
    ''' Sets the two trackbars and their text boxes from the stored values with the 128 offset
    ''' removed. aggmaplock is held True throughout.
    ''' </summary>
    Public Sub aggtrbar()
        aggmaplock = True
        Try
            ' A value outside the trackbar's range throws and leaves the bar as it was. The text
            ' boxes below are still updated.
            TrackBar1.Value = IntX.iniettore_gas.Offset_time.valore - 128
        Catch
        End Try
        Try
            TrackBar2.Value = IntX.MapEditPoints(8) - 128
        Catch
        End Try
        'decodifica mappa red in TextBox
        TextBox12.Text = IntX.iniettore_gas.Offset_time.valore - 128
        'decodifica mappa red in TextBox
        TextBox13.Text = IntX.MapEditPoints(8) - 128

        aggmaplock = False

    End Sub

    ''' <summary>
    ''' Toggles live mode. Running makes TextBox8 read-only because each tick overwrites it.
    ''' Stopping makes it editable again.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        With Me.Timerchart
            If .Enabled = False Then
                .Start()
                TextBox8.ReadOnly = True
                .Enabled = True
                ' Live polling restarts with indice_scansione at 0 and IntX.RefreshTimer enabled.
                Variabili_applicazione.indice_scansione = 0

                IntX.modalita = "RealTime"
                IntX.RefreshTimer.Enabled = True
                PictureBox3.Image = My.Resources.triangolo_grande_verde
                GroupBox4.Enabled = True

            ElseIf .Enabled = True Then
                .Stop()
                TextBox8.ReadOnly = False
                .Enabled = False

                PictureBox3.Image = My.Resources.quadrato_grande_rosso

                GroupBox4.Enabled = False

                IntX.modalita = "Idle"

                ' Stopping with the petrol map shown copies the chart edits into that map and
                ' redraws the chart from it.
                Select Case Variabili_applicazione.tipo_grafico
                    Case "mappa_benzina"
                        aggiorna_mappabenzina_da_grafico()
                        aggiorna_grafico_da_mappabenzina()
                End Select

            End If
        End With
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Dim i As Integer
        ' Fills all 256 cells as 127 + i/100 × the factor. Example: factor 10 at i = 50 gives 132.
        For i = 0 To 255
            IntX.array_mappa_base_gas(i) = 127 + (CDbl(i / 100) * CDbl(TextBox6.Text))
        Next
        aggiorna_grafico_da_mappabase()
        aggiorna_griglia_da_mappabase()
    End Sub

    ''' <summary>
    ''' Writes only the map, not the parameters Button1 writes. Chart dragging is blocked during the
    ''' write and allowed again afterwards.
    ''' </summary>
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        Chart1.AllowDrag = False
        Chart1.AllowDrop = False
        Dim st = Timerchart.Enabled
        Timerchart.Enabled = False
        IntX.modalita = "Idle"
        IntX.WriteMap(True)
        test_modalita()

        Chart1.AllowDrag = True
        Chart1.AllowDrop = True
        Timerchart.Enabled = st
        If st Then IntX.modalita = "RealTime"
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        test_modalita()
    End Sub

    ''' <summary>
    ''' Only user edits reach the map, because every programmatic refill clears cvc first. The map
    ''' is read from the grid and the chart is redrawn.
    ''' </summary>
    Private Sub Mappa_CellValueChanged(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Mappa.CellValueChanged
        If cvc Then
            aggiorna_mappabase_da_griglia()
            aggiorna_grafico_da_mappabase()
            If Variabili_applicazione.ModType = "FULL" Or Variabili_applicazione.ModType = "PRO" Then

            End If

        End If
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click

        ' TextBox6 selects the mode. "M3EXP" exports the table, any other text is applied as a
        ' function, and an empty box draws a line segment from the four start and stop boxes.
        If TextBox6.Text = "M3EXP" Then
            Dim line As String
            line = "Table_read    ; Esportata da: " & Me.Text & " il giorno " & Format(Now, "dd/MM/yyy") & " alle ore " & Format(Now, "HH:mm.ss") & Chr(13) & Chr(10) &
                   "   addwf    PCL, f  " & Chr(13) & Chr(10)
            ' Only entries 0 to 249 are exported. Each becomes a retlw line holding the value
            ' minus 127, numbered from 1, after a header with the form title and current time.
            Dim x_front(250) As Integer
            For i As Integer = 0 To 249
                x_front(i) = IntX.array_mappa_base_gas(i)
                line = line & "   retlw     ." & CType(x_front(i) - 127, String) & "  ; " & CType(i + 1, String) & Chr(13) & Chr(10)
            Next
            System.Windows.Forms.Clipboard.SetText(line)
            MsgBox("La tabella è stata convertita e copiata nella clipboard.", MsgBoxStyle.Information, "M3 Map Exporting tool")

        ElseIf TextBox6.Text <> "" Then
            ' Without both petrol bounds the function covers the default range. With both, the
            ' bounds are converted to tenths, so "2.5" gives 25.
            If pet_start.Text = "" Or pet_stop.Text = "" Then
                cvc = False
                ApplicaFunzione(TextBox6.Text, 0.1, 25.5, "0,1", "25")
                aggiorna_griglia_da_mappabase()
                cvc = True
                aggiorna_grafico_da_mappabase()
            Else
                cvc = False
                ApplicaFunzione(TextBox6.Text, 2, 25.5, pet_start.Text * 10, pet_stop.Text * 10)
                aggiorna_griglia_da_mappabase()
                cvc = True
                aggiorna_grafico_da_mappabase()
            End If
        Else
            ' Segments chain: after drawing, the stop point becomes the next start and the stop
            ' boxes are cleared for the next point.
            If pet_start.Text <> "" And gas_start.Text <> "" And pet_stop.Text <> "" And gas_stop.Text <> "" Then
                CreaLinea()
                Chart1.Refresh()
                pet_start.Text = pet_stop.Text
                gas_start.Text = gas_stop.Text
                pet_stop.Text = Nothing
                gas_stop.Text = Nothing
                aggiorna_mappabase_da_grafico()
                aggiorna_griglia_da_mappabase()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Draws a straight line into the map from index bst to bsp, with gas times going from gst to
    ''' gsp. Each entry stores 127 plus the gas-minus-petrol offset at that point. For example, 10
    ''' to 20 with gas 12 to 22 has slope 1 and stores 129 throughout. Results above 255 are
    ''' clipped.
    ''' </summary>
    Sub mkline(ByVal bst As Integer, ByVal bsp As Integer, ByVal gst As Integer, ByVal gsp As Integer)
        Try
            ' Equal petrol bounds are skipped because the slope would divide by zero. When bsp is
            ' below bst the loop does not run.
            If Not bsp - bst = 0 Then
                Dim m = (gsp - gst) / (bsp - bst)
                For i As Integer = 0 To bsp - bst
                    Dim t As Integer
                    t = (127 + (gst + (i * m) - (bst + i)))
                    If t > 255 Then t = 255
                    IntX.array_mappa_base_gas(bst + i) = t
                Next
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Applies ARG1 to every selected cell. A plain number sets the cells, clamped to vmn and vmx
    ''' except that 0 passes. A leading "+" or "-" adds to each cell. A trailing "%" scales each
    ''' cell, so "10%" turns 40 into 44.
    ''' </summary>
    Sub CORREZMANU(ByVal ARG1 As Object, ByVal grid As DataGridView, ByVal vmn As Object, ByVal vmx As Object, ByVal formato As String)
        Dim io_MANU As Boolean
        If Mid(ARG1, Len(ARG1), 1) = "%" Then
            io_MANU = True
        Else
            io_MANU = False
        End If

        Try
            Select Case io_MANU
                Case False
                    If Mid(ARG1, 1, 1) <> "+" And Mid(ARG1, 1, 1) <> "-" Then
                        If (ARG1 <> 0 And ARG1 < vmn) Then
                            ARG1 = vmn
                            MsgBox("Underflow Value Error", vbCritical, "Underflow Value Error")
                        End If
                        If (ARG1 > vmx) Then
                            ARG1 = vmx
                            MsgBox("Overflow Value Error", vbCritical, "Overflow Value Error")
                        End If
                        For i = 0 To grid.SelectedCells.Count - 1
                            grid.SelectedCells(i).Value = Format((ARG1 * 1), formato)
                        Next i
                    Else
                        For i = 0 To grid.SelectedCells.Count - 1
                            grid.SelectedCells(i).Value = Format((grid.SelectedCells(i).Value + (ARG1 * 1)), formato)
                        Next i
                    End If

                Case True
                    ARG1 = Mid(ARG1, 1, Len(ARG1) - 1)
                    For i = 0 To grid.SelectedCells.Count - 1
                        grid.SelectedCells(i).Value = Format((grid.SelectedCells(i).Value + ((grid.SelectedCells(i).Value * ARG1) / 100)), formato)
                    Next i
            End Select
        Catch
            MsgBox("Errore compatibilità dati", MsgBoxStyle.Critical, "Errore")
        Finally
        End Try
        ' Mappa is redrawn whichever grid was passed in.
        Mappa.Update()
        Mappa.Refresh()
    End Sub

    Private Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click
        ' The grid is refilled in the newly chosen display mode with cvc cleared, so the refill is
        ' not copied back into the map.
        cvc = False
        aggiorna_griglia_da_mappabase()
        cvc = True
    End Sub

    Private Sub RadioButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.Click
        cvc = False
        aggiorna_griglia_da_mappabase()
        cvc = True
    End Sub

    ''' <summary>
    ''' Fires once at startup. It blanks and hides the three chart series and then loads data by
    ''' running the Button2 read path with Nothing arguments.
    ''' </summary>
    Private Sub Timer1_Tick_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Timer1.Stop()
        Timer1.Enabled = False
        load_frame.Visible = False

        ' Every point of series 0 to 2 is set to 1 before the series are hidden.
        For i = 0 To Chart1.NValues - 1
            Chart1.Value(0, i) = 1
            Chart1.Value(1, i) = 1
            Chart1.Value(2, i) = 1
        Next

        Chart1.Refresh()

        Chart1.Visible = True
        Chart1.Series(0).Visible = False
        Chart1.Series(1).Visible = False
        Chart1.Series(2).Visible = False


        Chart1.Update()
        Chart1.Refresh()
        Button2_Click(Nothing, Nothing)
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        ' Button10 also shows the LED state set every fifth tick by Timerchart.
        RentaDex_Browser.switchfeed()
    End Sub
End Class

' Lets the user reshape a base gas map, drawn on Chart1 and shown in the Mappa grid, from a few
' edit points, two trackbars and three threshold text boxes. aggiornamappa_am is the hub: it puts
' the thresholds in order and stores them in IntX.MapEditPoints. It then passes chained segment
' endpoints to mkline and calls aggiorna_grafico_da_mappabase and aggiorna_griglia_da_mappabase.
' Loading a file through OpenFile fills the text boxes and trackbars from cells 249–253 of the map
' array, while aggmaplock holds back the rebuild. The cvc flag stops each trackbar and its mirror
' text box from retriggering each other, and inibsetstripe pauses setstripe while a grid selection
' writes the range boxes it reads.
Imports System.Math
Imports System.Drawing
Partial Public Class RentaDex_Chart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its FileOk handler loads the chosen file into the map array and refills the controls from
    ''' it.
    ''' </summary>
    Friend WithEvents OpenFile As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Shown only while more than one Mappa cell is selected; GroupBox3 is shown otherwise.
    ''' </summary>
    Friend WithEvents GroupBox22 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' The value here times 10 is the map cell that Button5 and Button7 start their added line
    ''' from.
    ''' </summary>
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox

    ''' <summary>
    ''' Also runs while aggmaplock is True, but then only the threshold ordering and
    ''' MapEditPoints(9) and (10) are updated, and the map is not rebuilt.
    ''' </summary>
    Public Sub aggiornamappa_am() ' sub per variazione mappa base gas datagrid->aggiorna_grafico_da_mappabase->aggiorna_griglia_da_mappabase
        'controllo scalini

        If IsNumeric(TextBox7.Text) AndAlso IsNumeric(TextBox11.Text) AndAlso CDbl(TextBox7.Text) < CDbl(TextBox11.Text) Then
            TextBox11.Text = TextBox7.Text
        End If
        If IsNumeric(TextBox5.Text) AndAlso IsNumeric(TextBox11.Text) AndAlso CDbl(TextBox5.Text) < CDbl(TextBox11.Text) Then
            TextBox5.Text = TextBox11.Text
        End If

        Try
            If TextBox11.Text <> "" Then
                ' Thresholds are stored scaled by 10: TextBox11 = 1.2 gives 12. A non-numeric
                ' entry lands in the Catch and stores 1.
                IntX.MapEditPoints(9) = CDbl(TextBox11.Text) * 10
            End If
        Catch
            IntX.MapEditPoints(9) = 1
        End Try

        If IsNumeric(TextBox5.Text) Then
            ' Stores the gap above MapEditPoints(9): TextBox5 = 2.0 with (9) = 12 gives 8. So (9)
            ' + (10) is TextBox5 × 10, which the second segment below ends at.
            IntX.MapEditPoints(10) = CDbl(TextBox5.Text) * 10 - IntX.MapEditPoints(9)
        End If

        If aggmaplock = False Then
            Try
                Dim tq As Integer 'quota rif
                Dim tt As Integer 'tempo rif
                Dim rq As Integer 'riga rif quota
                Dim p1 As Integer 'riga punto 1 da modificare
                Dim p2 As Integer 'riga punto 2 da modificare
                Dim p3 As Integer 'riga punto 3 da modificare
                Dim p4 As Integer 'riga punto 4 da modificare
                Dim rt As Integer 'riga tempo rif

                Dim ev1 As Integer 'valore attuale punto 1
                Dim ev2 As Integer 'valore attuale punto 2
                Dim ev3 As Integer 'valore attuale punto 3
                Dim ev4 As Integer 'valore attuale punto 4
                Dim tv As Integer 'valore attuale tempo rif
                Dim qt1 As Integer  'quota trackbar 1
                Dim qt2 As Integer  'quota trackbar 2
                Dim rif As Integer 'valore attuale quota rif
                Dim sv4 As Integer ' valore di riferimento


                ' Replaces a set of edit points that are all 255 or all 0 with 60/120/180/240.
                ' Only the all-255 case also resets (9).
                If IntX.MapEditPoints(0) = 255 And IntX.MapEditPoints(1) = 255 And IntX.MapEditPoints(2) = 255 And IntX.MapEditPoints(3) = 255 And IntX.MapEditPoints(9) = 255 Then
                    IntX.MapEditPoints(0) = 60
                    IntX.MapEditPoints(1) = 120
                    IntX.MapEditPoints(2) = 180
                    IntX.MapEditPoints(3) = 240
                    IntX.MapEditPoints(9) = 1
                ElseIf IntX.MapEditPoints(0) = 0 And IntX.MapEditPoints(1) = 0 And IntX.MapEditPoints(2) = 0 And IntX.MapEditPoints(3) = 0 Then ' si evitano tutti zeri
                    IntX.MapEditPoints(0) = 60
                    IntX.MapEditPoints(1) = 120
                    IntX.MapEditPoints(2) = 180
                    IntX.MapEditPoints(3) = 240
                End If
                ev1 = IntX.MapEditPoints(0)
                ev2 = IntX.MapEditPoints(1)
                ev3 = IntX.MapEditPoints(2)
                ev4 = IntX.MapEditPoints(3)
                rq = IntX.MapEditPoints(9)
                p1 = 0
                p2 = 0
                p3 = 0
                p4 = 0
                rt = IntX.MapEditPoints(10)

                ' p1..p4 are always 0 here, so each segment's slope term reduces to
                ' TrackBar2.Value.
                qt1 = TrackBar2.Value ' segmento 1
                sv4 = IntX.iniettore_benzina.XPtres.valore

                If TextBox7.Text <> "" And TextBox5.Text <> "" Then
                    tt = CDbl(TextBox7.Text) * 10 + TrackBar1.Value
                    If tt < (CDbl(TextBox5.Text) * 10) Then
                        tt = (CDbl(TextBox5.Text) * 10)
                    End If
                    tq = Val(CDbl(TextBox7.Text) * 10)
                    qt2 = TrackBar1.Value + 128
                    ' Each call's third argument equals the previous call's fourth, so the
                    ' segments join end to end from 0 to 254. Past tq, every end value is the X
                    ' value plus the TrackBar1 offset (qt2 − 128), plus (X − tq)/100 × TrackBar2.
                    ' For example, tq = 5, offset 10, TrackBar2 = 20 and ev1 = 60 give 60 + 10 +
                    ' 55/100 × 20 = 81.
                    mkline(0, rq, 0, rq)
                    mkline(rq, tq, rq + rt, tq + (qt2 - 128))
                    mkline(tq, ev1, tq + (qt2 - 128), ev1 + (qt2 - 128) + (ev1 - tq) / (100) * (p1 + qt1))
                    mkline(ev1, ev2, ev1 + (qt2 - 128) + (ev1 - tq) / (100) * (p1 + qt1), ev2 + (qt2 - 128) + (ev2 - tq) / (100) * (p2 + qt1))
                    mkline(ev2, ev3, ev2 + (qt2 - 128) + (ev2 - tq) / (100) * (p2 + qt1), ev3 + (qt2 - 128) + (ev3 - tq) / (100) * (p3 + qt1))
                    mkline(ev3, ev4, ev3 + (qt2 - 128) + (ev3 - tq) / (100) * (p3 + qt1), ev4 + (qt2 - 128) + (ev4 - tq) / (100) * (p4 + qt1))
                    mkline(ev4, 254, ev4 + (qt2 - 128) + (ev4 - tq) / (100) * (p4 + qt1), 254 + (qt2 - 128) + (254 - tq) / (100) * (0 + qt1))

                    'si aggiornano le variabili value dei punti e quota ritorno e tempo di ritorno
                End If
                ' Writes the edit points back even when the text boxes were empty and no segments
                ' were drawn, and zeroes entries 4–7.
                IntX.MapEditPoints(0) = ev1
                IntX.MapEditPoints(1) = ev2
                IntX.MapEditPoints(2) = ev3
                IntX.MapEditPoints(3) = ev4
                IntX.MapEditPoints(9) = rq
                IntX.MapEditPoints(4) = p1
                IntX.MapEditPoints(5) = p2
                IntX.MapEditPoints(6) = p3
                IntX.MapEditPoints(7) = p4
                aggiorna_grafico_da_mappabase()
                aggiorna_griglia_da_mappabase()
            Catch ex As Exception

            End Try
            Chart1.Refresh()
        End If
    End Sub

    Private Sub OpenFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk
        Select Case Variabili_applicazione.tipo_grafico

            Case "mappa_base"
                ' Keeps aggiornamappa_am from rebuilding the map while the text boxes and
                ' trackbars below are filled in.
                aggmaplock = True
                If Me.TextBox6.Text = "M3IMP" Then
                    Variabili_applicazione.ApriFileM3(OpenFile.FileName, IntX.array_mappa_base_gas, 253, 0)
                Else

                    ' For non-M3IMP files the edit points return to the 60/120/180/240 defaults,
                    ' and (9) takes cell 253 unscaled.
                    Variabili_applicazione.ApriFile(OpenFile.FileName, IntX.array_mappa_base_gas, 253, 0, 0)
                    IntX.MapEditPoints(0) = 60
                    IntX.MapEditPoints(1) = 120
                    IntX.MapEditPoints(2) = 180
                    IntX.MapEditPoints(3) = 240
                    IntX.MapEditPoints(9) = IntX.array_mappa_base_gas(253)
                End If
                Call test_modalita()
                Call aggiorna_griglia_da_mappabase()
                Call aggiorna_grafico_da_mappabase()

                ' Cells 251, 252 and 253 hold the TextBox5, TextBox7 and TextBox11 thresholds
                ' times 10.
                TextBox5.Text = (IntX.array_mappa_base_gas(251) / 10)
                TextBox7.Text = (IntX.array_mappa_base_gas(252) / 10)
                TextBox11.Text = (IntX.array_mappa_base_gas(253) / 10)
                ' Saved so the LostFocus handlers rebuild only when the user changes a value from
                ' what was loaded.
                txt_5 = CDec(TextBox5.Text)
                txt_7 = CDec(TextBox7.Text)
                txt_11 = CDec(TextBox11.Text)
                aggmaplock = True
                Try
                    ' TrackBar1 becomes the cell just past the TextBox7 threshold, as an offset
                    ' from 127.
                    TrackBar1.Value = IntX.array_mappa_base_gas(CDbl(TextBox7.Text) * 10 + 1) - 127
                    ' Reduces to (cell 249 − 127 − TrackBar1) × 100 / 249. For example, cell 249 =
                    ' 177 and TrackBar1 = 10 give 40 × 100 / 249 ≈ 16. An out-of-range result is
                    ' dropped by the Catch, and the trackbar keeps its old value.
                    TrackBar2.Value = 100 / ((249 / (IntX.array_mappa_base_gas(249) - 127 - TrackBar1.Value)))
                Catch
                End Try
                TextBox12.Text = TrackBar1.Value
                TextBox13.Text = TrackBar2.Value
                aggmaplock = False
            Case "mappa_benzina"
                Call aggiorna_grafico_da_mappabenzina()
        End Select
        Chart1.Refresh()
        Me.Text = Variabili_applicazione.VarApp.nome_applicazione & "-" & OpenFile.FileName

    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    'mappa_base render box editing
    Private Sub Mappa_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mappa.SelectionChanged
        ' A grid cell at row r and column c maps to chart X index r × 10 + c. For example, row 3,
        ' column 4 is 34 and appears in pet_start or pet_stop as 3.4.
        If Mappa.SelectedCells.Count > 1 Then
            GroupBox22.Visible = True
            GroupBox3.Visible = False
            Dim bx As SysaVo.ChartFX.Stripe = Chart1.Stripes(1)
            Dim bz As SysaVo.ChartFX.Stripe = Chart1.Stripes(0)
            bx.Axis = SysaVo.ChartFX.AxisItem.X
            bz.Axis = SysaVo.ChartFX.AxisItem.Y
            bx.Color = Color.FromArgb(255, 192, 192)
            bz.Color = Color.FromArgb(192, 192, 255)
            Try
                bx.From = Mappa.SelectedCells(0).RowIndex * 10 + Mappa.SelectedCells(0).ColumnIndex
                bx.To = Mappa.SelectedCells(Mappa.SelectedCells.Count - 1).RowIndex * 10 + Mappa.SelectedCells(Mappa.SelectedCells.Count - 1).ColumnIndex
                bz.From = Mappa.SelectedCells(0).Value
                bz.To = Mappa.SelectedCells(Mappa.SelectedCells.Count - 1).Value
                ' The first and last selected cells can come in either order, so the smaller X
                ' index is always written to pet_start. The gas boxes take the values of the
                ' matching cells.
                If bx.From > bx.To Then
                    ' The range boxes' TextChanged handlers call setstripe, so it is paused until
                    ' all four are written.
                    inibsetstripe = True
                    pet_start.Text = bx.To / 10
                    pet_stop.Text = bx.From / 10
                    gas_start.Text = bz.To
                    gas_stop.Text = bz.From
                    Chart1.Point(0, CInt(bx.From)).MarkerShape = SysaVo.ChartFX.MarkerShape.InvertedTriangle
                    Chart1.Point(0, CInt(bx.To)).MarkerShape = SysaVo.ChartFX.MarkerShape.InvertedTriangle
                    inibsetstripe = False
                Else
                    inibsetstripe = True
                    pet_stop.Text = bx.To / 10
                    pet_start.Text = bx.From / 10
                    gas_start.Text = bz.From
                    gas_stop.Text = bz.To
                    Chart1.MarkerToPixel(0, CInt(bz.To))
                    Chart1.MarkerToPixel(0, CInt(bz.From))
                    inibsetstripe = False
                End If
                bz.Visible = True
                bx.Visible = True
            Catch
                bx.Visible = False
                bz.Visible = False
                inibsetstripe = False
            Finally


            End Try
        Else
            GroupBox22.Visible = False
            GroupBox3.Visible = True
        End If
    End Sub

    Private Sub Button5_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' selezione strisce x e z da mappa benzina per aggiunta punto fuori briglia (aggiunta linea)
        Dim zl As Integer ' z di partenza
        Dim zf As Integer ' z di arrivo
        ' Both ends are offsets from 127, the start at cell TextBox4*10 and the end at cell 249.
        zl = IntX.array_mappa_base_gas((Val(TextBox4.Text)) * 10) - 127 ' z di partenza
        zf = IntX.array_mappa_base_gas(249) - 127 ' z di arrivo
        ' The end value is cell 249's offset from 127 plus 249 + 2. For example, zf = 13 gives 264
        ' here, while Button7 gives 260.
        mkline(Val(TextBox4.Text) * 10, 249, Val(TextBox4.Text) * 10 + zl, zf + 249 + 2)
        Call aggiorna_griglia_da_mappabase()
        Call aggiorna_grafico_da_mappabase()
    End Sub

    Private Sub Button7_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' selezione strisce x e z da mappa benzina per aggiunta punto fuori briglia (aggiunta linea)
        Dim zl As Integer
        Dim zf As Integer
        zl = IntX.array_mappa_base_gas((Val(TextBox4.Text)) * 10) - 127
        zf = IntX.array_mappa_base_gas(249) - 127
        ' Same as Button5 except that the end value is lowered by 2 instead of raised.
        mkline(Val(TextBox4.Text) * 10, 249, Val(TextBox4.Text) * 10 + zl, zf + 249 - 2)
        Call aggiorna_griglia_da_mappabase()
        Call aggiorna_grafico_da_mappabase()
    End Sub

    Private Sub Mappa_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Mappa.CellContentClick
        ' Re-enables the text-box handlers that test cvc before recomputing.
        cvc = True
    End Sub

    Private Sub pet_start_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pet_start.TextChanged
        Call setstripe()
    End Sub
    ''' <summary>
    ''' Draws four chart stripes: 3 on Y from 0 to TextBox5, 2 on X from 0 to TextBox11 × 10, and 1
    ''' and 0 over the pet and gas ranges. Pet values are scaled by 10 to chart X indexes. A stripe
    ''' whose box holds non-numeric text is hidden.
    ''' </summary>
    Sub setstripe()
        If Not inibsetstripe Then
            Dim rz As SysaVo.ChartFX.Stripe = Chart1.Stripes(3)
            Dim ry As SysaVo.ChartFX.Stripe = Chart1.Stripes(2)
            Dim rx As SysaVo.ChartFX.Stripe = Chart1.Stripes(1)
            Dim rz1 As SysaVo.ChartFX.Stripe = Chart1.Stripes(0)
            rz.Axis = SysaVo.ChartFX.AxisItem.Y
            ry.Axis = SysaVo.ChartFX.AxisItem.X
            rx.Axis = SysaVo.ChartFX.AxisItem.X
            rz1.Axis = SysaVo.ChartFX.AxisItem.Y
            ry.Color = Color.FromArgb(200, 210, 200)
            rx.Color = Color.FromArgb(255, 192, 192)
            rz1.Color = Color.FromArgb(192, 192, 255)
            rz.Color = Color.FromArgb(200, 210, 200)
            If TextBox5.Text <> "" Then
                Try
                    rz.From = 0
                    rz.To = Convert.ToDouble(TextBox5.Text)
                    rz.Visible = True
                Catch
                    rz.Visible = False
                End Try
            End If

            If TextBox11.Text <> "" Then
                Try
                    ry.From = 0
                    ' Relies on Visual Basic converting the text to a number for the
                    ' multiplication; text that cannot convert throws and hides the stripe.
                    ry.To = Convert.ToDouble(TextBox11.Text * 10)
                    ry.Visible = True
                Catch
                    ry.Visible = False
                End Try
            End If

            If gas_start.Text <> "" And gas_stop.Text <> "" Then
                Try
                    rz1.From = Convert.ToDouble(gas_start.Text)
                    rz1.To = Convert.ToDouble(gas_stop.Text)
                    rz1.Visible = True
                Catch
                    rz1.Visible = False
                End Try
            End If

            If pet_start.Text <> "" And pet_stop.Text <> "" Then
                Try
                    rx.From = Convert.ToDouble(pet_start.Text * 10)
                    rx.To = Convert.ToDouble(pet_stop.Text * 10)
                    rx.Visible = True
                Catch
                    rx.Visible = False
                End Try
            End If
        End If


    End Sub
    Private Sub pet_stop_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pet_stop.TextChanged
        Call setstripe()
    End Sub

    Private Sub gas_start_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gas_start.TextChanged
        Call setstripe()
    End Sub

    Private Sub gas_stop_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gas_stop.TextChanged
        Call setstripe()
    End Sub


    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        ' Clears cvc so writing TextBox12 does not run its TextChanged handler, which would set
        ' the trackbar and rebuild a second time.
        cvc = False
        TextBox12.Text = TrackBar1.Value
        ' A zero threshold is replaced with comma-decimal defaults. The ordering step in
        ' aggiornamappa_am then lowers TextBox11 to 0,1.
        If TextBox7.Text = "0" Or TextBox5.Text = "0" Or TextBox11.Text = "0" Then
            TextBox5.Text = "0,1"
            TextBox7.Text = "0,1"
            TextBox11.Text = "1,2"
        End If
        Call aggiornamappa_am()
        cvc = True
    End Sub


    Private Sub TrackBar2_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar2.Scroll
        cvc = False
        TextBox13.Text = TrackBar2.Value
        If TextBox7.Text = "0" Or TextBox5.Text = "0" Or TextBox11.Text = "0" Then
            TextBox5.Text = "0,1"
            TextBox7.Text = "0,1"
            TextBox11.Text = "1,2"
        End If
        Call aggiornamappa_am()
        cvc = True
    End Sub


    Private Class MyDataGridTextBoxColumn
        Inherits DataGridTextBoxColumn

    End Class

    Private Sub TextBox5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        ' txt_5 holds the value loaded from the file. Here setstripe runs before aggiornamappa_am,
        ' so stripe 3 uses TextBox5 as typed, before any raise to TextBox11.
        If cvc = True And TextBox5.Text <> txt_5 Then
            Call setstripe()
            Call aggiornamappa_am()
        End If

    End Sub

    Private Sub TextBox7_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox7.LostFocus
        If cvc = True And TextBox7.Text <> txt_7 Then
            ' The rebuild runs first, so setstripe draws TextBox11 as adjusted by the ordering
            ' step.
            Call aggiornamappa_am()
            Call setstripe()
        End If
    End Sub

    Private Sub TextBox11_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox11.LostFocus
        If cvc = True And TextBox11.Text <> txt_11 Then
            Call aggiornamappa_am()
            Call setstripe()
        End If
    End Sub

    Private Sub TextBox12_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox12.TextChanged
        Try
            ' Clearing cvc keeps the rebuild from re-entering this handler. Non-numeric or
            ' out-of-range text throws, which skips the rebuild and restores cvc.
            If cvc = True Then
                cvc = False
                TrackBar1.Value = TextBox12.Text
                Call aggiornamappa_am()
                cvc = True
            End If
        Catch
            cvc = True
        End Try
    End Sub


    Private Sub TextBox13_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox13.TextChanged
        Try
            ' Same guard as TextBox12, driving TrackBar2 instead.
            If cvc = True Then
                cvc = False
                TrackBar2.Value = TextBox13.Text
                Call aggiornamappa_am()
                cvc = True
            End If
        Catch
            cvc = True
        End Try
    End Sub
End Class

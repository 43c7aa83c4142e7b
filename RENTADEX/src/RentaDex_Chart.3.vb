' Keeps a 250-entry byte map, IntX.array_mappa_base_gas, in step with a 25 by 10 grid and a chart.
' Each byte stores 127 plus a value in tenths. When RadioButton1 is checked, the grid and chart
' show absolute values, which are each cell's index divided by 10 plus its decoded offset. Edits
' made in the grid are encoded into the array and then redrawn. Straight segments drawn on the
' chart are read back into the array through aggiorna_mappabase_da_grafico. Series 2 is filled
' from the same array as a separate trace, and an 8 by 32 table is copied into
' IntX.array_mappa_benzina.
Imports System.Math
Partial Public Class RentaDex_Chart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to the chart's first constant line each time series 0 and 1 are redrawn from the map; it
    ''' is drawn red against the X axis.
    ''' </summary>
    Public constantLine As SysaVo.ChartFX.ConstantLine
    ''' <summary>
    ''' Set to the chart's second constant line on the same redraw; it is drawn blue against the
    ''' primary axis.
    ''' </summary>
    Public constantLineH As SysaVo.ChartFX.ConstantLine

    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents Chart1 As SysaVo.ChartFX.Chart
    Friend WithEvents Mappa As System.Windows.Forms.DataGridView
    Friend WithEvents gas_stop As System.Windows.Forms.TextBox
    Friend WithEvents pet_stop As System.Windows.Forms.TextBox
    Friend WithEvents pet_start As System.Windows.Forms.TextBox
    Friend WithEvents gas_start As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Encodes each cell of the 25-row by 10-column grid into IntX.array_mappa_base_gas at index
    ''' row*10+column, so row 3 column 5 lands in index 35; RadioButton1 picks the encoding. The
    ''' chart is not redrawn here.
    ''' </summary>
    Public Sub aggiorna_mappabase_da_griglia()
        Dim Rt As Integer 'rif tempo
        Dim Rg As Integer 'rif gas
        Dim cont As Integer
        Dim valore_griglia As Integer
        Dim valore_da_inserire As Object

        ' Forces 25 rows so every row index 0 to 24 read below exists.
        Mappa.RowCount = 25
        If RadioButton1.Checked = False Then
            Rt = 0
            Do While Rt <= 24
                Rg = 0
                Do While Rg <= 9
                    cont = Rt * 10 + Rg
                    Try
                        ' Multiplying by 10 moves to tenths, and assigning to an Integer rounds,
                        ' so 1.54 becomes 15.
                        valore_griglia = Mappa.Rows(Rt).Cells(Rg).Value * 10

                        ' The stored byte is 127 plus the grid value in tenths, capped at 255. For
                        ' example, 1.5 becomes 142.
                        valore_da_inserire = valore_griglia + 127
                        If valore_da_inserire > 255 Then valore_da_inserire = 255
                    Catch
                        ' A cell that can't be read as a number is reset to "0,0", and 129 is
                        ' written for it after the Try.
                        valore_da_inserire = 129
                        Mappa.Rows(Rt).Cells(Rg).Value = "0,0"
                        MsgBox("Sintax Error", vbCritical, "Errore")
                    End Try


                    IntX.array_mappa_base_gas(Rt * 10 + Rg) = CByte(valore_da_inserire)
                    Rg = Rg + 1
                Loop
                Rt = Rt + 1
            Loop
            Mappa.Refresh()

        ElseIf RadioButton1.Checked = True Then
            Rt = 0
            Do While Rt <= 24
                Rg = 0
                Do While Rg <= 9
                    cont = Rt * 10 + Rg
                    Try
                        ' In this mode the grid holds the absolute value, and the byte stores its
                        ' offset from the cell index in tenths. Index 35 holding 4.0 gives 127 +
                        ' 40 - 35 = 132.
                        valore_da_inserire = (127 + Mappa.Rows(Rt).Cells(Rg).Value * 10) - (Rt * 10 + Rg)
                        IntX.array_mappa_base_gas(Rt * 10 + Rg) = CByte(valore_da_inserire)
                        If valore_da_inserire < 0 Then IntX.array_mappa_base_gas(Rt * 10 + Rg) = 2
                        If valore_da_inserire > 255 Then IntX.array_mappa_base_gas(Rt * 10 + Rg) = 255
                    Catch
                        ' On a failed read or conversion, the cell is reset to its own index in
                        ' tenths, which encodes a zero offset, and no byte is written for it.
                        valore_da_inserire = 129
                        Mappa.Rows(Rt).Cells(Rg).Value = cont / 10
                        MsgBox("Sintax Error", vbCritical, "Errore")

                    End Try

                    Rg = Rg + 1
                Loop
                Rt = Rt + 1
            Loop
            Mappa.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Redraws series 0 and 1 from the byte map, where each byte decodes as (byte - 127) / 10, so
    ''' 142 gives 1.5. Nothing happens while LOAD is true, and any exception during drawing is
    ''' swallowed.
    ''' </summary>
    Friend Sub aggiorna_grafico_da_mappabase()
        Dim n As Integer
        Dim Riga As String
        If LOAD = False Then
            Try

                Chart1.Visible = True
                ' Series are hidden while their 250 points are rewritten and shown again
                ' afterwards.
                Chart1.Series(0).Visible = False
                Chart1.Series(1).Visible = False
                If True Then
                    Chart1.Series(2).Visible = False
                End If

                If RadioButton1.Checked = False Then

                    For n = 0 To 249
                        Riga = CDbl(IntX.array_mappa_base_gas(n * 1) - 127) / 10
                        Chart1.Value(0, n) = Riga
                    Next
                    ' In offset mode the reference series 1 lies flat at zero.
                    For n = 0 To 249
                        Chart1.Value(1, n) = 0
                    Next
                ElseIf RadioButton1.Checked = True Then

                    ' In absolute mode a point is index/10 plus its offset, so index 35 holding
                    ' 132 plots 4.0; series 1 then draws the index/10 diagonal for comparison.
                    For n = 0 To 249
                        Riga = CDbl(IntX.array_mappa_base_gas(n * 1 + 0) - 127) / 10
                        Chart1.Value(0, n) = (n / 10) + Riga
                    Next
                    For n = 0 To 249
                        Chart1.Value(1, n) = (n / 10)
                    Next

                End If
                Chart1.Series(0).Visible = True
                Chart1.Series(1).Visible = True
                If True Then
                    Chart1.Series(2).Visible = True
                End If

                Chart1.AxisX.Visible = True
                Chart1.AxisY.Visible = True

                'add constant line
                constantLine = Chart1.ConstantLines.Item(0)
                constantLine.Color = Color.Red
                constantLine.Axis = SysaVo.ChartFX.AxisItem.X
                constantLine.Text = "Current Injection"
                constantLine.Width = 1
                constantLine.Style = Drawing2D.DashStyle.Dash


                'add constant line
                constantLineH = Chart1.ConstantLines.Item(1)
                constantLineH.Color = Color.Blue
                constantLineH.Axis = SysaVo.ChartFX.AxisItem.Primary
                constantLineH.Text = "Gas Injection"
                constantLineH.Width = 1
                constantLineH.Style = Drawing2D.DashStyle.Dash


                Chart1.Update()


            Catch
            End Try
        End If

    End Sub
    ''' <summary>
    ''' Fills series 2 from the same byte map with the same decoding as
    ''' aggiorna_grafico_da_mappabase, but without the LOAD check, the exception handler or hiding
    ''' series, and it leaves series 0 and 1 untouched.
    ''' </summary>
    Friend Sub aggiorna_grafico_da_mappabase_corr()
        Dim n As Integer
        Dim Riga As String

        If RadioButton1.Checked = False Then


            For n = 0 To 249
                Riga = CDbl(IntX.array_mappa_base_gas(n * 1) - 127) / 10
                Chart1.Value(2, n) = Riga
            Next

        ElseIf RadioButton1.Checked = True Then

            For n = 0 To 249
                Riga = CDbl(IntX.array_mappa_base_gas(n * 1 + 0) - 127) / 10
                Chart1.Value(2, n) = (n / 10) + Riga
            Next

        End If

        Chart1.AxisX.Visible = True
        Chart1.AxisY.Visible = True

        Chart1.Update()
        Chart1.Refresh()

    End Sub
    ''' <summary>
    ''' Reverses the chart decoding by reading series 0 back into the byte map as value*10 + 127, or
    ''' in absolute mode as value*10 - index + 127.
    ''' </summary>
    Friend Sub aggiorna_mappabase_da_grafico()

        Dim incr_x(25) As Integer
        Dim n As Integer
        Dim incr_x1 As Integer
        ' Arrays are reference types, so writes through base_gas land in
        ' IntX.array_mappa_base_gas.
        Dim base_gas As Object = IntX.array_mappa_base_gas
        Dim riga As Single
        Dim differe As Single
        Dim valore_grafico_1 As Integer
        Dim valore_grafico_2 As Integer


        If RadioButton1.Checked = False Then
            n = 0
            Do While n <= 249
                ' incr_x1 is never set in this branch and stays 0, so Int(differe * incr_x1) adds
                ' nothing and point n writes index n.
                valore_grafico_1 = CInt(Chart1.Value(0, n))
                valore_grafico_2 = CInt(Chart1.Value(0, n + 1))
                differe = valore_grafico_2 - valore_grafico_1
                riga = Chart1.Value(0, n) * 10

                ' Assigning through the Object reference converts the Single to Byte, so 1.5 on
                ' the chart gives 15 + 127 = 142.
                base_gas(n * 1 + incr_x1) = riga + 127 + Int(differe * incr_x1)
                n = n + 1
            Loop

        ElseIf RadioButton1.Checked = True Then
            n = 0
            Do While n <= 249

                valore_grafico_1 = CInt(Chart1.Value(0, n))
                valore_grafico_2 = CInt(Chart1.Value(0, n + 1))
                differe = valore_grafico_2 - valore_grafico_1
                riga = Chart1.Value(0, n) * 10
                incr_x1 = 0
                ' Point 0 is forced to a zero offset, so index 0 stores 127 in this mode.
                If n = 0 Then riga = 0
                ' Index 35 plotted at 4.0 gives 40 - 35 + 127 = 132, which matches the grid
                ' encoding.
                base_gas(n * 1 + incr_x1) = riga - (n * 1 + incr_x1) + 127 + Int(differe * incr_x1)
                n = n + 1
            Loop
        End If
        Chart1.Refresh()

    End Sub

    Friend Sub aggiorna_grafico_da_mappabenzina()


    End Sub

    ''' <summary>
    ''' Copies 8 rows by 32 columns of Dt into IntX.array_mappa_benzina at row*32+column, scaled by
    ''' 10, so row 2 column 5 goes to index 69.
    ''' </summary>
    Friend Sub aggiorna_mappabenzina_da_grafico()
        Dim incr_x As Integer
        Dim tempo As Integer
        Dim riga As Single

        For tempo = 0 To 7
            For incr_x = 0 To 31
                riga = Dt.Rows(tempo).Item(incr_x)
                IntX.array_mappa_benzina(incr_x + (tempo * 32)) = riga * 10
            Next
        Next
    End Sub
    Private Sub makeline_button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles makeline_button.Click
        ' Coordinates are passed in tenths. Afterwards the end point becomes the next start, so
        ' repeated clicks chain joined segments, and the grid and chart are both rebuilt from the
        ' byte map.
        mkline(pet_start.Text * 10, pet_stop.Text * 10, gas_start.Text * 10, gas_stop.Text * 10)
        pet_start.Text = pet_stop.Text
        gas_start.Text = gas_stop.Text
        pet_stop.Text = ""
        gas_stop.Text = ""
        aggiorna_griglia_da_mappabase()
        aggiorna_grafico_da_mappabase()
    End Sub

    ''' <summary>
    ''' Draws a straight segment on series 0 from (pet_start, gas_start) to (pet_stop, gas_stop),
    ''' where each chart point is 0.1 along X. The chart is then written back into the byte map.
    ''' </summary>
    Public Sub CreaLinea()
        Dim coeff_angolare As String
        Dim n As Integer
        If Not gas_start.Text = "" And Not gas_stop.Text = "" And Not pet_start.Text = "" And Not pet_stop.Text = "" Then


            ' Gives the slope per chart point, since points are 0.1 apart; from 1.0,0 to 2.0,1 it
            ' is 1 / 10 = 0.1.
            coeff_angolare = (CDbl(gas_stop.Text) - CDbl(gas_start.Text)) / ((CDbl(pet_stop.Text) - CDbl(pet_start.Text)) * 10)
            ' Both ends are included, so in that example n runs from 1 to 11 and fills points 10
            ' to 20 with 0, 0.1, up to 1.0.
            For n = 1 To ((pet_stop.Text * 10) - (pet_start.Text * 10)) + 1
                'Mappa base
                Chart1.Value(0, (pet_start.Text * 10) + n - 1) = CDbl(gas_start.Text) + (n - 1) * CDbl(coeff_angolare)
            Next
        End If
        Chart1.Refresh()
        ' Without this step the drawn line would exist only on the chart and not in
        ' IntX.array_mappa_base_gas.
        aggiorna_mappabase_da_grafico()

    End Sub
    ''' <summary>
    ''' Reads ARG1 as a percentage, and only an unsigned value ending in "%" is turned into a signed
    ''' change from 100. The chart and grid are then rebuilt from the byte map whatever the branch
    ''' taken.
    ''' </summary>
    Function ApplicaFunzione2(ByVal ARG1 As Object, ByVal vmn As Object) As Integer
        Dim perc As Boolean

        If Mid(ARG1, Len(ARG1), 1) = "%" Then
            perc = True
        Else : perc = False
        End If

        Try
            Select Case perc
                Case True


                    Select Case Mid(ARG1, 1, 1)
                        Case "+", "-"
                            ARG1 = Mid(ARG1, 1, Len(ARG1) - 1)
                            Try

                            Catch
                            End Try
                        Case Else
                            ARG1 = Mid(ARG1, 1, Len(ARG1) - 1)
                            ' With this rule 90% becomes -10 and 110% becomes 10.
                            If ARG1 < 100 Then
                                ARG1 = -(100 - ARG1)
                            Else
                                ARG1 = ARG1 - 100
                            End If
                    End Select


                Case Else

                    Select Case Mid(ARG1, 1, 1)
                        Case "+", "-"
                        Case Else
                    End Select

            End Select

        Catch
            ' Shown when ARG1 without its "%" can't be compared as a number.
            MsgBox("Errore compatibilità dati", vbCritical, "Errore")
        Finally

        End Try
        aggiorna_grafico_da_mappabase()
        aggiorna_griglia_da_mappabase()
    End Function

End Class

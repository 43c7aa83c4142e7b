' Moves a 252-entry gas base map and three injector settings between the IntX object and this
' form, and edits that map from a typed expression. basemapdata_refresh reads setup and map into
' IntX and redraws the chart. basemapdata_write sends the map and then the settings back. The
' refresh timer is paused around both. ApplicaFunzione turns an absolute, signed or percentage
' expression into new grid cells or new map bytes, where 127 means zero offset and every byte is
' clamped to 0..255. The aggiorna_* helpers then copy whichever side was edited, grid or array,
' into the other and redraw.
Imports System.Data.odbc
Imports SysaVo.ChartFX
Imports System.Math

Partial Public Class RentaDex_Chart
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cleared by ApplicaFunzione when the expression cannot be evaluated.
    ''' </summary>
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Shows Tinj_Minimo in units ten times larger than the stored value.
    ''' </summary>
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox

    Public Sub basemapdata_refresh()


        Chart1.NValues = 1 'fa il refresh del chart...

        Chart1.Update()
        Chart1.Refresh()


        ' The timer stays off for the whole read and is enabled again only at the end, so an
        ' exception in between leaves it off.
        IntX.RefreshTimer.Enabled = False
        IntX.StartIntQuery("Reading basemap.. Please wait.", 8)

        IntX.LeggiSetupTaratura()
        ' Stored values are in tenths: a stored 35 shows as 3.5, and basemapdata_write multiplies
        ' by 10 to restore it.
        TextBox7.Text = (IntX.iniettore_benzina.Tinj_Minimo.valore) / 10
        TextBox11.Text = (IntX.iniettore_benzina.XPtres.valore) / 10
        TextBox5.Text = IntX.iniettore_gas.RispApertura.valore / 10
        ' Without an ECU source no map is read, and the array IntX already holds is shown.
        If IntX.SOURCE = "ECU" Then IntX.ReadMap()
        IntX.StopIntQuery()
        ' Taken after the read so the redraws below use the new map.
        array_mappa_base_gas = IntX.array_mappa_base_gas

        'ottimizzazione grafica
        aggiorna_grafico_da_mappabase_corr()
        aggiorna_grafico_da_mappabase()

        IntX.RefreshTimer.Enabled = True


    End Sub
    Public Sub basemapdata_write(ByVal memory As Boolean)


        IntX.RefreshTimer.Enabled = False

        ' The map is written before the text boxes are copied into IntX, so ScriviSetupCalibratura
        ' sends the edited settings and the map write does not.
        IntX.WriteMap_No_Switch(memory)
        ' Inverse of the /10 in basemapdata_refresh: "1.5" becomes 15. Text that does not convert
        ' to a number throws here and leaves the timer disabled.
        IntX.iniettore_gas.RispApertura.valore = TextBox5.Text * 10
        IntX.iniettore_benzina.Tinj_Minimo.valore = TextBox7.Text * 10
        IntX.iniettore_benzina.XPtres.valore = TextBox11.Text * 10
        IntX.ScriviSetupCalibratura()
        IntX.RefreshTimer.Enabled = True

        'ottimizzazione grafica
        aggiorna_grafico_da_mappabase()
        aggiorna_grafico_da_mappabase_corr()


    End Sub


    ''' <summary>
    ''' ARG1 is the typed expression. vmn and vmx are the lower and upper limits that some branches
    ''' clamp it to, with a message box.
    ''' </summary>
    Public Sub ApplicaFunzione(ByVal ARG1 As Object, ByVal vmn As Object, ByVal vmx As Object, ByVal tst As Short, ByVal tsp As Integer)
        Dim cnt, valint, vrowsel, valconv As Integer
        Dim valcf, valset
        Dim FlagPercV As Boolean

        ' A trailing % selects the percentage branches. An empty ARG1 makes Mid throw here, before
        ' the Try, so that error reaches the caller.
        FlagPercV = Mid(ARG1, Len(ARG1), 1) = "%"
        If FlagPercV Then
            FlagPercV = True
        Else : FlagPercV = False
        End If

        Try

            Select Case FlagPercV

                Case False

                    ' No leading sign means an absolute value, not an increment.
                    If Mid(ARG1, 1, 1) <> "+" And Mid(ARG1, 1, 1) <> "-" Then 'valore assoluto
                        If RadioButton1.Checked = True Then


                            If Mappa.SelectedCells.Count > 0 Then 'valore singolo

                                For cnt = 0 To Mappa.SelectedCells.Count - 1

                                    ' Zero is exempt from the lower limit. Once clamped, ARG1
                                    ' stays clamped for every later selected cell.
                                    If (ARG1 <> 0 And ARG1 < vmn) Then ARG1 = vmn : MsgBox("Underflow Value Error", MsgBoxStyle.Critical, "Underflow Value Error")

                                    ' Row*10+column gives an index like cnt below. Row 2, column 3
                                    ' gives 23, so an ARG1 of 20 is capped to 2.3+12.7 = 15.0,
                                    ' matching the 127-tenths headroom of the whole-map loop.
                                    vrowsel = (Mappa.SelectedCells.Item(cnt).RowIndex * 10) + Mappa.SelectedCells.Item(cnt).ColumnIndex
                                    If (ARG1 - (vrowsel / 10)) > 12.7 Then ARG1 = (vrowsel / 10) + 12.7
                                    Mappa.SelectedCells(cnt).Value = Format(ARG1 * 1, "0.0")
                                Next cnt
                                aggiorna_mappabase_da_griglia()
                            Else 'intera mappa

                                Dim valararg1 As Object = ARG1

                                For cnt = 0 To 251


                                    If (ARG1 <> 0 And ARG1 < vmn) Then ARG1 = vmn : MsgBox("Underflow Value Error", MsgBoxStyle.Critical, "Underflow Value Error")

                                    ' Byte = 127 + (10*ARG1 - index), capped at 254. For ARG1 = 5,
                                    ' index 0 gets 177 and index 100 gets 77.
                                    If (ARG1 * 10 - cnt) > 127 Then
                                        valararg1 = 127
                                    Else
                                        valararg1 = (ARG1 * 10) - cnt
                                    End If
                                    valconv = 127 + valararg1
                                    If valconv > 255 Then valconv = 255
                                    If valconv < 0 Then valconv = 0
                                    IntX.array_mappa_base_gas(cnt) = valconv

                                Next cnt
                                aggiorna_griglia_da_mappabase()
                            End If


                        Else

                            ' In this mode both limits are checked once, before choosing between
                            ' selection and whole map.
                            If (ARG1 <> 0 And ARG1 < vmn) Then ARG1 = vmn : MsgBox("Underflow Value Error", MsgBoxStyle.Critical, "Underflow Value Error")
                            If ARG1 > vmx Then ARG1 = vmx : MsgBox("Overflow Value Error", MsgBoxStyle.Critical, "Overflow Value Error")


                            If Mappa.SelectedCells.Count > 0 Then 'valore singolo

                                For cnt = 0 To Mappa.SelectedCells.Count - 1

                                    If (ARG1 <> 0 And ARG1 < vmn) Then ARG1 = vmn : MsgBox("Underflow Value Error", MsgBoxStyle.Critical, "Underflow Value Error")

                                    vrowsel = (Mappa.SelectedCells.Item(cnt).RowIndex * 10) + Mappa.SelectedCells.Item(cnt).ColumnIndex
                                    If (ARG1 - (vrowsel / 10)) > 12.7 Then ARG1 = (vrowsel / 10) + 12.7
                                    Mappa.SelectedCells(cnt).Value = Format(ARG1 * 1, "0.0")
                                Next cnt
                                aggiorna_mappabase_da_griglia()
                            Else 'intera mappa

                                For cnt = 0 To 251
                                    ' Every entry gets the same offset: ARG1 = -2 stores 107
                                    ' everywhere.
                                    valconv = 127 + (ARG1 * 10)
                                    If valconv > 255 Then valconv = 255
                                    If valconv < 0 Then valconv = 0
                                    IntX.array_mappa_base_gas(cnt) = valconv
                                Next cnt
                            End If
                            ' Runs after both branches, so a cell edit is copied to the array and
                            ' then back to the grid.
                            aggiorna_griglia_da_mappabase()

                        End If


                    Else 'funzioni wedge
                        ' A selection only switches to the pet_start..pet_stop range; the selected
                        ' cells themselves are not used. Boxes reading 2.0 and 5.0 cover indexes
                        ' 20 to 50 inclusive.
                        If Mappa.SelectedCells.Count > 0 Then
                            'si usa una MASCHERA
                            For cnt = pet_start.Text * 10 To pet_stop.Text * 10

                                ' "+1.5" adds 15 to each byte in the range.
                                valint = IntX.array_mappa_base_gas(cnt) + (ARG1 * 10)
                                If valint > 255 Then valint = 255
                                If valint < 0 Then valint = 0
                                IntX.array_mappa_base_gas(cnt) = valint

                            Next cnt
                            aggiorna_griglia_da_mappabase()
                        Else
                            ARG1 = ARG1 * 10

                            For cnt = 0 To 251
                                valconv = IntX.array_mappa_base_gas(cnt) + ARG1

                                If valconv > 255 Then valconv = 255
                                If valconv < 0 Then valconv = 0
                                IntX.array_mappa_base_gas(cnt) = valconv
                            Next cnt
                            aggiorna_griglia_da_mappabase()

                        End If

                    End If


                Case True

                    If RadioButton1.Checked = True Then

                        If Mid(ARG1, 1, 1) <> "+" And Mid(ARG1, 1, 1) <> "-" Then 'da corr aperto
                            ARG1 = Mid(ARG1, 1, Len(ARG1) - 1)
                            ' Both arms give ARG1-100: "90%" becomes -10 and "110%" becomes +10.
                            If ARG1 < 100 Then
                                ARG1 = -(100 - ARG1)
                            Else
                                ARG1 = ARG1 - 100
                            End If
                            If Mappa.SelectedCells.Count > 0 Then 'valore singolo

                                For cnt = 0 To Mappa.SelectedCells.Count - 1
                                    ' valcf equals value*ARG1/100, so a cell of 5.0 with -10 gives
                                    ' -0.5. The result is then added to index/10, not to the old
                                    ' value.
                                    valcf = ((((Mappa.SelectedCells.Item(cnt).Value * 10) / 100) * ARG1) / 10)
                                    vrowsel = (Mappa.SelectedCells.Item(cnt).RowIndex * 10) + Mappa.SelectedCells.Item(cnt).ColumnIndex
                                    Mappa.SelectedCells(cnt).Value = Format((vrowsel / 10) + valcf, "0.0")
                                Next cnt
                                aggiorna_mappabase_da_griglia()
                                aggiorna_grafico_da_mappabase()
                            Else 'intera mappa

                                For cnt = 0 To 251
                                    ' The offset grows with the index: with +10, index 200 gets
                                    ' 127+20 = 147. Assigning to an Integer rounds the fraction.
                                    valconv = 127 + ((cnt / 100) * ARG1)
                                    If valconv > 255 Then valconv = 255
                                    If valconv < 0 Then valconv = 0
                                    IntX.array_mappa_base_gas(cnt) = valconv
                                Next cnt
                                aggiorna_griglia_da_mappabase()
                            End If
                        Else

                            ARG1 = Mid(ARG1, 1, Len(ARG1) - 1)
                            If Mappa.SelectedCells.Count > 0 Then 'valore singolo

                                For cnt = pet_start.Text * 10 To pet_stop.Text * 10
                                    ' Adds index/100*ARG1 within the range only: "+5%" at index
                                    ' 200 adds 10.
                                    valconv = IntX.array_mappa_base_gas(cnt) + (cnt / 100) * ARG1
                                    If valconv > 255 Then valconv = 255
                                    If valconv < 0 Then valconv = 0
                                    IntX.array_mappa_base_gas(cnt) = valconv
                                Next cnt
                                aggiorna_griglia_da_mappabase()
                                aggiorna_grafico_da_mappabase()
                            Else 'intera mappa

                                For cnt = 0 To 251
                                    valconv = IntX.array_mappa_base_gas(cnt) + (cnt / 100 * ARG1)
                                    If valconv > 255 Then valconv = 255
                                    If valconv < 0 Then valconv = 0
                                    IntX.array_mappa_base_gas(cnt) = valconv
                                Next cnt
                                aggiorna_griglia_da_mappabase()
                            End If

                        End If


                    Else


                        If Mid(ARG1, 1, 1) <> "+" And Mid(ARG1, 1, 1) <> "-" Then 'valore singolo assoluto

                            ARG1 = Mid(ARG1, 1, Len(ARG1) - 1)

                            If ARG1 < 100 Then
                                ARG1 = -(100 - ARG1)
                            Else
                                ARG1 = ARG1 - 100
                            End If

                            If Mappa.SelectedCells.Count > 0 Then

                                ' Val reads the leading number and ignores text it cannot parse.
                                ARG1 = Val(ARG1)
                                For cnt = 0 To Mappa.SelectedCells.Count - 1
                                    vrowsel = (Mappa.SelectedCells.Item(cnt).RowIndex * 10) + Mappa.SelectedCells.Item(cnt).ColumnIndex
                                    ' The current cell content is not used. Row 5, column 0 gives
                                    ' index 50, and with ARG1 = 10 the cell becomes 0.5.
                                    valset = ((vrowsel / 100) * ARG1) / 10
                                    Mappa.SelectedCells(cnt).Value = Format(valset, "0.0")
                                Next cnt
                                aggiorna_mappabase_da_griglia()
                                aggiorna_grafico_da_mappabase()

                            Else
                                For cnt = 0 To 251
                                    valcf = (cnt / 100) * ARG1
                                    ' The offset is clamped to ±127, so stored bytes stay within
                                    ' 0..254.
                                    If valcf > 127 Then valcf = 127
                                    If valcf < -127 Then valcf = -127
                                    IntX.array_mappa_base_gas(cnt) = 127 + valcf
                                Next cnt
                                aggiorna_griglia_da_mappabase()
                            End If

                        Else 'funzione relativa
                            ARG1 = Mid(ARG1, 1, Len(ARG1) - 1)
                            ARG1 = Val(ARG1)
                            If Mappa.SelectedCells.Count > 0 Then 'valore singolo

                                For cnt = 0 To Mappa.SelectedCells.Count - 1
                                    vrowsel = (Mappa.SelectedCells.Item(cnt).RowIndex * 10) + Mappa.SelectedCells.Item(cnt).ColumnIndex
                                    ' Scales the cell by the percentage: 4.0 with "+10%" becomes
                                    ' 4.4.
                                    valcf = ((((Mappa.SelectedCells.Item(cnt).Value * 10) / 100) * ARG1) / 10)
                                    Mappa.SelectedCells(cnt).Value = Format(Mappa.SelectedCells(cnt).Value + valcf, "0.0")
                                Next cnt
                                aggiorna_mappabase_da_griglia()
                                aggiorna_grafico_da_mappabase()
                            Else 'intera mappa

                                For cnt = 0 To 251
                                    ' Scales each byte's distance from 127. 147 with "-50%"
                                    ' becomes 147 + 20/100*(-50) = 137.
                                    valconv = IntX.array_mappa_base_gas(cnt) + (((IntX.array_mappa_base_gas(cnt) - 127) / 100) * ARG1)

                                    If valconv > 255 Then valconv = 255
                                    If valconv < 0 Then valconv = 0
                                    IntX.array_mappa_base_gas(cnt) = valconv
                                Next cnt
                                aggiorna_griglia_da_mappabase()
                                aggiorna_grafico_da_mappabase()
                            End If

                        End If


                    End If

            End Select

        Catch

            ' Any exception in the Try lands here. Grid cells or map bytes already changed before
            ' the failure keep their new values.
            TextBox6.Text = ""
            MsgBox("Sintax Error", MsgBoxStyle.Critical, "Errore")

        Finally

        End Try

        Exit Sub
    End Sub

End Class

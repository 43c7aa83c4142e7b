' Refreshes a real-time signal chart from the current readings of the shared IntX object, either
' as a one-column snapshot or as a scrolling history of up to 100 samples per series, then
' rewrites each series legend with its current scaled value and unit. On every call the single
' method, chart2_ref, reads form controls to decide what to do: CheckBox4 gates all work,
' RadioButton2 picks snapshot or scrolling mode, and CheckBox9 turns on logging. Chart samples
' come from get_sign_chart and logged values from get_sign_value, both indexed by series number.
' When logging is on, each call appends one row to DatalogData and increments RECPOINT.
Partial Public Class RentaDex_RTMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Does nothing unless CheckBox4 is checked, and all work sits inside a Try whose Catch is
    ''' empty, so an exception at any step ends the refresh quietly and leaves earlier updates in
    ''' place. The scrolling mode builds its history across calls, adding one sample per call.
    ''' </summary>
    Public Sub chart2_ref()
        Dim Nvsignali As Integer
        ' Stays True throughout, so the continuous-mode test below compares RadioButton2.Checked
        ' with True.
        Dim azzerascala As Boolean = True
        Dim tmp1 As Integer, signal_index As Integer, A As Integer
        Dim spendisegnali As Integer = 0
        Dim sconta As Integer
        ' Starts at zero on each call; the logging block first uses it to count visible series and
        ' then reuses it as the write position in the log row.
        Dim somma As Integer
        Dim kkk As Integer

        If CheckBox4.Checked Then
            Try

                ' The title is the form caption followed by the current date and time.
                monitor_segnali.Titles(0).Text = Me.Text + Format(Now, "dd/MM/yyyy") + " -  " + Format(Now, "HH:mm.ss")
                monitor_segnali.Update()
                monitor_segnali.Refresh()

                'tasso di refresh
                If RadioButton2.Checked = False Then
                    'in forma non continua
                    monitor_segnali.NValues = 1
                    ' Every series gets its current value in slot 0.
                    For tmp1 = 0 To monitor_segnali.NSeries - 1
                        ' In snapshot mode the chart holds a single column, and every series,
                        ' visible or hidden, is overwritten with its current sample.
                        monitor_segnali.Value(tmp1, 0) = get_sign_chart(tmp1)
                    Next

                Else
                    'in forma continua
                    If RadioButton2.Checked = azzerascala Then
                        ' Scrolling mode grows the history by one column per call until it reaches
                        ' 100 columns; after that the column at index NValues-1 is overwritten by
                        ' the shift below, so the oldest sample drops off.
                        If monitor_segnali.NValues < 100 Then
                            monitor_segnali.NValues += 1
                            monitor_segnali.Refresh()
                        End If

                        ' Shifts each visible series one column toward higher indices, walking
                        ' from the last column down to 1 so each value is read before it is
                        ' overwritten. With NValues 3: B=1 copies column 1 into 2, then B=2 copies
                        ' column 0 into 1, leaving column 0 free for the new sample. Hidden series
                        ' are not shifted and keep their old columns.
                        For B = 1 To monitor_segnali.NValues - 1
                            signal_index = monitor_segnali.NValues - B
                            spendisegnali = 0
                            If monitor_segnali.Series(0).Visible Then
                                monitor_segnali.Value(0, signal_index) = monitor_segnali.Value(0, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(1).Visible Then
                                monitor_segnali.Value(1, signal_index) = monitor_segnali.Value(1, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(2).Visible Then
                                monitor_segnali.Value(2, signal_index) = monitor_segnali.Value(2, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(3).Visible Then
                                monitor_segnali.Value(3, signal_index) = monitor_segnali.Value(3, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(4).Visible Then
                                monitor_segnali.Value(4, signal_index) = monitor_segnali.Value(4, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(5).Visible Then
                                monitor_segnali.Value(5, signal_index) = monitor_segnali.Value(5, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(6).Visible Then
                                monitor_segnali.Value(6, signal_index) = monitor_segnali.Value(6, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(7).Visible Then
                                monitor_segnali.Value(7, signal_index) = monitor_segnali.Value(7, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(8).Visible Then
                                monitor_segnali.Value(8, signal_index) = monitor_segnali.Value(8, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(9).Visible Then
                                monitor_segnali.Value(9, signal_index) = monitor_segnali.Value(9, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(10).Visible Then
                                monitor_segnali.Value(10, signal_index) = monitor_segnali.Value(10, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(11).Visible Then
                                monitor_segnali.Value(11, signal_index) = monitor_segnali.Value(11, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(12).Visible Then
                                monitor_segnali.Value(12, signal_index) = monitor_segnali.Value(12, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(13).Visible Then
                                monitor_segnali.Value(13, signal_index) = monitor_segnali.Value(13, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(14).Visible Then
                                monitor_segnali.Value(14, signal_index) = monitor_segnali.Value(14, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(15).Visible Then
                                monitor_segnali.Value(15, signal_index) = monitor_segnali.Value(15, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(16).Visible Then
                                monitor_segnali.Value(16, signal_index) = monitor_segnali.Value(16, signal_index - 1)
                                spendisegnali += 1
                            End If
                            If monitor_segnali.Series(17).Visible Then
                                monitor_segnali.Value(17, signal_index) = monitor_segnali.Value(17, signal_index - 1)
                                spendisegnali += 1
                            End If

                        Next
                        'aggiungi il nuovo arrivato
                        spendisegnali = 0
                        ' Only visible series get a fresh sample in column 0; a hidden series
                        ' keeps its previous column 0 value.
                        If monitor_segnali.Series(0).Visible Then
                            monitor_segnali.Value(0, 0) = get_sign_chart(0)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(1).Visible Then
                            monitor_segnali.Value(1, 0) = get_sign_chart(1)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(2).Visible Then
                            monitor_segnali.Value(2, 0) = get_sign_chart(2)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(3).Visible Then
                            monitor_segnali.Value(3, 0) = get_sign_chart(3)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(4).Visible Then
                            monitor_segnali.Value(4, 0) = get_sign_chart(4)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(5).Visible Then
                            monitor_segnali.Value(5, 0) = get_sign_chart(5)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(6).Visible Then
                            monitor_segnali.Value(6, 0) = get_sign_chart(6)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(7).Visible Then
                            monitor_segnali.Value(7, 0) = get_sign_chart(7)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(8).Visible Then
                            monitor_segnali.Value(8, 0) = get_sign_chart(8)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(9).Visible Then
                            monitor_segnali.Value(9, 0) = get_sign_chart(9)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(10).Visible Then
                            monitor_segnali.Value(10, 0) = get_sign_chart(10)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(11).Visible Then
                            monitor_segnali.Value(11, 0) = get_sign_chart(11)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(12).Visible Then
                            monitor_segnali.Value(12, 0) = get_sign_chart(12)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(13).Visible Then
                            monitor_segnali.Value(13, 0) = get_sign_chart(13)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(14).Visible Then
                            monitor_segnali.Value(14, 0) = get_sign_chart(14)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(15).Visible Then
                            monitor_segnali.Value(15, 0) = get_sign_chart(15)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(16).Visible Then
                            monitor_segnali.Value(16, 0) = get_sign_chart(16)
                            spendisegnali += 1
                        End If
                        If monitor_segnali.Series(17).Visible Then
                            monitor_segnali.Value(17, 0) = get_sign_chart(17)
                            spendisegnali += 1
                        End If

                    End If
                End If

                ' A walks the legend keys in the same order as the items of CheckedListBox1, so
                ' each key is that item's text followed by the signal's current value; the list
                ' order and this sequence must stay aligned.
                A = 0
                ' The rpm value is shown as value times coeff with no fixed format and no unit.
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & (IntX.iniettore_benzina.rpm.valore * IntX.iniettore_benzina.rpm.coeff)
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & Format(IntX.pressione.map.valore * IntX.pressione.map.coeff, "0.00") & " " & IntX.pressione.map.unita
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & Format(IntX.pressione.gas.valore * IntX.pressione.gas.coeff, "0.00") & " " & IntX.pressione.gas.unita
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & Format(IntX.lambda.primaria.valore * IntX.lambda.primaria.coeff, "0.00") & " " & IntX.lambda.primaria.unita
                A = A + 1
                ' On the platform string "Platform : oCtANe" the secondary lambda key is skipped
                ' and every later key moves down one index. This gives 17 keys (0 to 16) instead
                ' of 18 (0 to 17), and each later key takes its text from the list item at the
                ' shifted index.
                If IntX.platform <> "Platform : oCtANe" Then
                    monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & Format(IntX.lambda.secondaria.valore * IntX.lambda.secondaria.coeff, "0.00") & " " & IntX.lambda.secondaria.unita
                    A = A + 1
                End If
                ' Injector opening times are formatted to one decimal, unlike the pressures and
                ' lambda values above, which use two.
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & Format(IntX.iniettore_gas.apertura.valore * IntX.iniettore_gas.apertura.coeff, "0.0") & " " & IntX.iniettore_gas.apertura.unita
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & Format(IntX.iniettore_benzina.apertura.valore * IntX.iniettore_benzina.apertura.coeff, "0.0") & " " & IntX.iniettore_benzina.apertura.unita
                A = A + 1
                ' Integrator values carry an offset of 128, so subtracting it gives a signed
                ' value; this one is also divided by 10, so a raw 143 shows as 1.5.
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & ((IntX.iniettore_gas.IntegratoreMappa.valore - 128) / 10) & " " & IntX.iniettore_gas.IntegratoreMappa.unita
                A = A + 1
                ' The same 128 offset read directly as a percentage: a raw 138 shows as 10 % and a
                ' raw 118 as -10 %.
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & (IntX.iniettore_gas.IntegratoreMAP.valore - 128) & " %"
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & (IntX.iniettore_gas.IntegratorePressioneGas.valore - 128) & " %"
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & (IntX.iniettore_gas.IntegratoreTemperaturaGas.valore - 128) & " %"
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & (IntX.iniettore_gas.IntegratoreGAS.valore - 128) & " %"
                A = A + 1
                ' The offset is removed before scaling by coeff, so the result is centred on zero;
                ' a raw 128 shows 0.00 whatever the coeff.
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & Format((IntX.iniettore_gas.ScompensoPressioneRiduttore.valore - 128) * IntX.iniettore_gas.ScompensoPressioneRiduttore.coeff, "0.00") & " " & IntX.iniettore_gas.ScompensoPressioneRiduttore.unita
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & (IntX.ECU.tens_batteria.valore * IntX.ECU.tens_batteria.coeff) & " " & IntX.ECU.tens_batteria.unita
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & (IntX.temperatura.scheda.valore * IntX.temperatura.scheda.coeff) & " " & IntX.temperatura.scheda.unita
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & (IntX.temperatura.riduttore.valore * IntX.temperatura.riduttore.coeff) & " " & IntX.temperatura.riduttore.unita
                A = A + 1
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & (IntX.temperatura.gas.valore * IntX.temperatura.gas.coeff) & " " & IntX.temperatura.gas.unita
                A = A + 1
                ' This last key lands at index 17, or at 16 when the secondary lambda key was
                ' skipped.
                monitor_segnali.SerKey(A) = CheckedListBox1.Items.Item(A) & " " & (IntX.iniettore_gas.IntegratoreRPM.valore - 128) & " %"
                A = A + 1

                ' Redraws again so the new legend text appears.
                monitor_segnali.Refresh()
                'datalogging

                If CheckBox9.Checked Then

                    ' Nvsignali is the last series index to log: 16 on the oCtANe platform and 17
                    ' otherwise, matching the last legend key built above.
                    Nvsignali = 16
                    If IntX.platform <> "Platform : oCtANe" Then Nvsignali = 17

                    ' Counts the visible series among 0 to Nvsignali so the log row can be sized
                    ' before it is filled.
                    For kkk = 0 To Nvsignali
                        If monitor_segnali.Series(kkk).Visible Then somma += 1
                    Next

                    ' VB array bounds are upper indices, so this holds somma+3 slots: time, switch
                    ' state, one slot per visible series, and a final slot that stays Nothing.
                    ' With 3 visible series the row has indices 0 to 5, with values in 2 to 4.
                    Dim DatalogData3(somma + 2) As Object
                    ' Uses the same "HH:mm.ss" pattern as the chart title, with a dot between
                    ' minutes and seconds.
                    DatalogData3(0) = Format(Now, "HH:mm.ss")
                    DatalogData3(1) = IntX.commutatore.DescrizioneStato.valore
                    ' somma now becomes the write cursor, starting right after the two header
                    ' columns.
                    somma = 2
                    For sconta = 0 To Nvsignali
                        If monitor_segnali.Series(sconta).Visible Then
                            ' Logged values come from get_sign_value rather than get_sign_chart,
                            ' in ascending series order. Each row's columns therefore follow
                            ' whichever series are visible, so rows logged with different series
                            ' visible differ in length and in what each column holds.
                            DatalogData3(somma) = (get_sign_value(sconta))
                            somma += 1
                        End If
                    Next sconta

                    ' Each call appends one row, and RECPOINT counts the rows added this way.
                    DatalogData.Add(DatalogData3)
                    RECPOINT += 1

                End If

            Catch
            End Try
        End If

    End Sub

End Class

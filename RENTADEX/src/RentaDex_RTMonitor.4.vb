' A real-time monitor form that refreshes gauges, labels and charts from IntX on each Timer1 tick
' while the serial link is up. Each tick also writes the chosen frequency and "RealTime" mode back
' to IntX. Readings that change slowly are spread over ticks by the lpc counter: battery and
' reducer temperature on one tick, gas and board temperature on the next, then refreshelse, after
' which the cycle restarts. chart1_ref draws a simulated petrol and gas injector pulse trace in
' monitor_iniezione. When the link drops, the timer is stopped, CheckBox10 is cleared and
' Monitors(False) is called.
Partial Public Class RentaDex_RTMonitor
	Inherits System.Windows.Forms.Form

	Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
		' The timer stays off while the refresh runs and is switched back on only at the end of
		' the connected branch, so a lost link leaves it off.
		Timer1.Enabled = False
		If IntX.rs232_connection Then

			Timer1.Stop()
			Timer1.Interval = 125
			IntX.FreqRTM = Val(Frequenza.Value)
			IntX.modalita = "RealTime"

			' The raw gas value is in hundredths of a bar and is scaled by DivisorePgas, e.g. 250
			' with divisor 1 shows "2.50 Bar".
			e_manometro_gas.Text = (Format(IntX.pressione.gas.valore / 100 / IntX.pressione.DivisorePgas.valore, "0.00") & " Bar")
			manometro_gas.Needle.Value = IntX.pressione.gas.valore / 100 / IntX.pressione.DivisorePgas.valore

			Dim Spressione As Double, PressApertura, coefff
			coefff = IntX.riduttore.PressTeorica.coeff
			Dim thr3, thr4 As Double
			Spressione = (IntX.riduttore.PressTeorica.valore * coefff)
			' The gauge band spans 0.1 bar either side of the theoretical pressure times its
			' coefficient, e.g. 1.2 × 1 gives 1.1 to 1.3.
			thr3 = CDbl(Spressione) - 0.1
			thr4 = CDbl(Spressione) + 0.1
			manometro_gas.Scale.Thresholds(0).Value = thr3
			manometro_gas.Scale.Thresholds(1).Value = thr4
			manometro_map.Needle.Value = IntX.pressione.map.valore / 100

			e_manometro_map.Text = (Format(IntX.pressione.map.valore / 100, "0.00") & " Bar")

			Dim latenza_gas, rpm As Double
			latenza_gas = (IntX.iniettore_gas.rit_chiusura.valore - IntX.iniettore_gas.rit_apertura.valore) / 10

			rpm = Int(IntX.iniettore_benzina.rpm.valore)
			' The rpm is capped at four digits, and the needle reads hundreds, so 3500 rpm shows
			' as 35.
			If rpm > 9999 Then rpm = 9999
			e_rpm.Text = rpm
			contagiri.Needle.Value = rpm / 100


			Dim scompenso_p As Integer, scomp_p As String, fascia As Char
			scompenso_p = 0
			' The offset byte is centred on 0x7F/0x80, e.g. 0x85 gives +6 and 0x7A gives -5; 0x7F
			' matches no case, so the offset stays 0.
			Select Case IntX.iniettore_gas.ScompensoPressioneRiduttore.valore
				Case Is > &H80
					scompenso_p = IntX.iniettore_gas.ScompensoPressioneRiduttore.valore - &H7F
					fascia = "+"c
				Case Is < &H7F
					scompenso_p = &H7F - IntX.iniettore_gas.ScompensoPressioneRiduttore.valore
					fascia = "-"c
				Case &H80
					scompenso_p = 0
					fascia = " "c
			End Select
			scomp_p = Format(scompenso_p / 100, "0.0")

			IntChartRef()
			chart1_ref()
			chart2_ref()

			conshowpost = conshowpost + 1
			If Not (IntX.rs232_connection) Then conshowpost = 4

			lpc = lpc + 1


			' lpc cycles 1, 2, 3 and then resets, so each group of slow readings refreshes once
			' every three ticks.
			Select Case lpc

				Case 1

					e_voltmetro_batt.Text = Format(IntX.ECU.tens_batteria.valore / 1000, "0.0") & "V"
					voltmetro_batteria.Needle.Value = (IntX.ECU.tens_batteria.valore / 1000)
					trid_lab.Text = IntX.temperatura.riduttore.valore & "°C"
					Termometro_acqua.Needle.Value = IntX.temperatura.riduttore.valore

				Case 2

					termometro_gas.Needle.Value = IntX.temperatura.gas.valore
					tgas_lab.Text = IntX.temperatura.gas.valore & "°C"

					e_termometro_sk.Text = IntX.temperatura.scheda.valore & "°C"
					termometro_sk.Needle.Value = IntX.temperatura.scheda.valore


				Case 3
					refreshelse()
					lpc = 0
			End Select

			Timer1.Enabled = True
			Timer1.Start()

		Else
			Timer1.Enabled = False
			CheckBox10.Checked = False
			Monitors(False)
		End If

	End Sub
	''' <summary>
	''' Toggles the refresh timer, but it only turns it on when the serial connection is up.
	''' </summary>
	Sub stsp_timer()
		If Timer1.Enabled = False Then
			If IntX.rs232_connection Then Timer1.Enabled = True
		Else
			Timer1.Enabled = False
		End If
	End Sub

	Sub chart1_ref()
		Dim h, k, e, d, m As Byte
		Dim v, h1, f, a As Short
		Dim divisore As Short
		Dim s1, s2 As Integer
		Dim addr1(,) As Integer
		Dim c1, c2, c3, c4, c5, c6, c7, c8, c9, c10, ls, i, j As Short
		Label12.Text = Format(Val(IntX.iniettore_benzina.apertura.valore) / 10, "0.0")
		' In gas mode, the gas opening less one unit is shown in tenths, and a failed conversion
		' leaves the label unchanged.
		If IntX.commutatore.DescrizioneStato.valore = "gas" Then
			Try
				Label13.Text = Format(Val(IntX.iniettore_gas.apertura.valore - 1) * 0.1, "0.0")
			Catch ex As Exception

			End Try

			Label13.BackColor = DispColorOn
		End If
		If IntX.commutatore.DescrizioneStato.valore = "pet" Or IntX.commutatore.DescrizioneStato.valore = "pg1" Then
			Label13.Text = "--"
			Label13.BackColor = DispColorOff
		End If
		If IntX.commutatore.DescrizioneStato.valore = "pg2" Or IntX.commutatore.DescrizioneStato.valore = "pg3" Then
			Label13.Text = Format(Val(IntX.iniettore_gas.AperturaTest.valore) * 0.1, "0.0")
			Label13.BackColor = DispColorOff
		End If
		Try
			If CheckBox12.Checked Then
				' All times are divided by four, so one chart sample stands for four raw units,
				' e.g. an opening of 40 gives 10 samples.
				divisore = 4
				f = IntX.iniettore_benzina.apertura.valore / divisore
				a = IntX.iniettore_benzina.chiusura.valore / divisore
				c1 = IntX.iniettore_gas.rit_apertura.valore / divisore
				c2 = IntX.iniettore_gas.rit_chiusura.valore / divisore
				k = IntX.iniettore_gas.tempo_speed_up.valore / divisore
				ReDim addr1(2, 800)
				monitor_iniezione.NValues = 250
				s1 = monitor_iniezione.NValues
				monitor_iniezione.Series(0).Visible = True
				' The sixth character of the binary state string selects the two-trace view;
				' otherwise the gas levels d and m keep their zero defaults.
				If Mid(IntX.ToBinary(IntX.commutatore.stato.valore), 6, 1) = 1 Then
					h = 9
					e = 7
					d = 6
					m = 4
					monitor_iniezione.Series(1).Visible = True

				Else
					h = 9
					e = 4
					monitor_iniezione.Series(1).Visible = False
				End If
				If f > 0 And a > 0 Then
					v = 47
					For h1 = 0 To v
						addr1(1, h1) = h
					Next
					' Each petrol cycle draws f samples at level e, a marker at h+1, then a
					' samples at level h, and v advances by f+a.
					While v < s1
						For h1 = v To v + f
							addr1(1, h1) = e
						Next
						addr1(1, v + f) = h + 1
						For h1 = (v + f) + 1 To (v + f) + 1 + a
							addr1(1, h1) = h
						Next
						v = (v + f) + a
					End While
					v = 47
					For h1 = 0 To v + c1
						addr1(2, h1) = d
					Next
					s2 = IntX.commutatore.stato.valore
					h1 = 0
					If Mid(IntX.ToBinary(s2), 6, 1) = 1 Then

						' A gas pulse starts c1 samples after the petrol pulse and runs f+c2 past
						' v; after k samples it alternates between m and d on each sample.
						While h1 < s1
							s2 = (v + c1) + (f - c1) + c2
							For h1 = v + c1 To s2
								If h1 > (v + c1) + k Then
									If (addr1(2, h1 - 1)) = m Then
										addr1(2, h1) = d
									Else
										addr1(2, h1) = m
									End If
								Else
									addr1(2, h1) = m
								End If
							Next
							addr1(2, ((v + c1) + (f - c1)) + c2) = d + 1
							s2 = ((v + c1) + (f - c1)) + (a + c1)
							For h1 = (((v + c1) + (f - c1)) + c2) + 1 To s2
								addr1(2, h1) = d
							Next
							v = (((v + c1) + (f - c1)) + (a + 0))
						End While
					Else
						For h1 = 0 To s1
							addr1(2, h1) = d
						Next
					End If
				Else
					For h1 = 0 To s1
						addr1(1, h1) = h
						addr1(2, h1) = d
					Next
				End If

				' Both rows are copied into the chart from sample 0 to s1. Any exception in this
				' block is swallowed, so the method returns quietly.
				For h1 = 0 To s1
					monitor_iniezione.Value(0, h1) = addr1(1, h1)
					monitor_iniezione.Value(1, h1) = addr1(2, h1)
				Next

			Else
				monitor_iniezione.Series(0).Visible = False
				monitor_iniezione.Series(1).Visible = False

			End If
		Catch
		End Try

	End Sub

End Class

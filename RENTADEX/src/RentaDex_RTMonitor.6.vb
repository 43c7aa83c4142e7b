' Feeds the real-time monitor form from the shared IntX device state. IntChartRef fills six
' integrator labels and the six bars of Chart2, and blanks all of them unless the changeover state
' reads "gas". segnali_monitorabili loads a ComboBox with translated signal names. getcolor,
' get_sign_chart and get_sign_value turn one signal index into its colour, its chart height and
' its displayed value. All three use the same index layout: on the oCtANe platform every index
' from 5 upward moves down by one, so dropping the second lambda leaves no gap.
Imports System.Globalization.CultureInfo
Imports System.Threading.Thread
Partial Public Class RentaDex_RTMonitor
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refreshes the integrator readout from the latest IntX values. It reads only shared state and
    ''' writes only controls, so it can be called again whenever new data arrive.
    ''' </summary>
    Public Sub IntChartRef()

        ' This is an exact string match. Any other state, including an empty one, takes the Else
        ' branch and blanks the readout.
        If IntX.commutatore.DescrizioneStato.valore = "gas" Then

            Label4.BackColor = DispColorOn
            Label5.BackColor = DispColorOn
            Label6.BackColor = DispColorOn
            Label7.BackColor = DispColorOn
            Label8.BackColor = DispColorOn
            Label18.BackColor = DispColorOn

            ' Subtraction binds tighter than &, so the offset is applied before "%" is appended.
            ' Raw 128 is the neutral point: raw 138 shows "10%" and raw 118 shows "-10%".
            Label4.Text = IntX.iniettore_gas.IntegratorePressioneGas.valore - 128 & "%"
            Label6.Text = IntX.iniettore_gas.IntegratoreTemperaturaGas.valore - 128 & "%"

            ' On oCtANe with ECU type 0 and MatrixIntFlag set, the single RPMAP integrator
            ' replaces the separate MAP and RPM ones. Its value goes in Label5, and the RPM label
            ' shows "-". And evaluates both operands, but both are plain reads here.
            If (IntX.ECU.ECU_type.valore = 0 And IntX.platform = "Platform : oCtANe") Then
                If MatrixIntFlag = True Then
                    Label5.Text = IntX.iniettore_gas.IntegratoreRPMAP.valore - 128 & "%"
                    Label18.Text = "-"
                Else
                    Label5.Text = IntX.iniettore_gas.IntegratoreMAP.valore - 128 & "%"
                    Label18.Text = IntX.iniettore_gas.IntegratoreRPM.valore - 128 & "%"
                End If
            Else
                Label5.Text = IntX.iniettore_gas.IntegratoreMAP.valore - 128 & "%"
                Label18.Text = IntX.iniettore_gas.IntegratoreRPM.valore - 128 & "%"
            End If

            Label7.Text = IntX.iniettore_gas.IntegratoreGAS.valore - 128 & "%"
            Try
                ' Offset by 128 and shown in tenths: raw 158 gives "3.0". Format uses the current
                ' culture's decimal separator. If anything here throws, the label keeps its
                ' previous text.
                Label8.Text = Format((IntX.iniettore_gas.IntegratoreMappa.valore - 128) / 10, "0.0")
            Catch
            Finally
            End Try

            ' Each series holds one point, so Value(series, 0) is the height of one bar.
            Chart2.NValues = 1
            ' When the box is unchecked, the series are only hidden. Their previous values stay in
            ' Chart2 and no Refresh is issued.
            If CheckBox14.Checked = True Then
                Chart2.Series(0).Visible = True
                Chart2.Series(1).Visible = True
                Chart2.Series(2).Visible = True
                Chart2.Series(3).Visible = True
                Chart2.Series(4).Visible = True
                Chart2.Series(5).Visible = True
                If (IntX.ECU.ECU_type.valore = 0 And IntX.platform = "Platform : oCtANe") Then
                    If MatrixIntFlag = True Then
                        Chart2.Value(2, 0) = IntX.iniettore_gas.IntegratoreRPMAP.valore - 128
                        ' Bar 4 is zeroed to match the "-" shown in Label18 for the combined RPMAP
                        ' case.
                        Chart2.Value(4, 0) = 0
                    Else
                        Chart2.Value(2, 0) = IntX.iniettore_gas.IntegratoreMAP.valore - 128
                        Chart2.Value(4, 0) = IntX.iniettore_gas.IntegratoreRPM.valore - 128
                    End If
                Else
                    Chart2.Value(2, 0) = IntX.iniettore_gas.IntegratoreMAP.valore - 128
                    Chart2.Value(4, 0) = IntX.iniettore_gas.IntegratoreRPM.valore - 128
                End If
                ' Bar layout: 0 is the map integrator, 1 gas pressure, 2 MAP or RPMAP, 3 gas
                ' temperature, 4 RPM and 5 gas. Every bar uses the same 128 offset as the labels.
                Chart2.Value(0, 0) = IntX.iniettore_gas.IntegratoreMappa.valore - 128
                Chart2.Value(1, 0) = IntX.iniettore_gas.IntegratorePressioneGas.valore - 128
                Chart2.Value(3, 0) = IntX.iniettore_gas.IntegratoreTemperaturaGas.valore - 128
                Chart2.Value(5, 0) = IntX.iniettore_gas.IntegratoreGAS.valore - 128
                Chart2.Refresh()
            Else
                Chart2.Series(0).Visible = False
                Chart2.Series(1).Visible = False
                Chart2.Series(2).Visible = False
                Chart2.Series(3).Visible = False
                Chart2.Series(4).Visible = False
                Chart2.Series(5).Visible = False
            End If

        Else
            Label4.BackColor = DispColorOff
            Label5.BackColor = DispColorOff
            Label6.BackColor = DispColorOff
            Label7.BackColor = DispColorOff
            Label8.BackColor = DispColorOff
            Label18.BackColor = DispColorOff

            Label4.Text = "-"
            Label5.Text = "-"
            Label6.Text = "-"
            Label7.Text = "-"
            Label8.Text = "-"
            Label18.Text = "-"

            ' Unlike the unchecked case above, this branch clears the values as well as hiding the
            ' series.
            Chart2.Value(0, 0) = 0
            Chart2.Value(1, 0) = 0
            Chart2.Value(2, 0) = 0
            Chart2.Value(3, 0) = 0
            Chart2.Value(4, 0) = 0
            Chart2.Value(5, 0) = 0
            Chart2.Series(0).Visible = False
            Chart2.Series(1).Visible = False
            Chart2.Series(2).Visible = False
            Chart2.Series(3).Visible = False
            Chart2.Series(4).Visible = False
            Chart2.Series(5).Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Clears the box before adding items, so repeated calls do not pile up entries. The result has
    ''' 12 entries, or 11 on oCtANe, where Lambda2 is left out.
    ''' </summary>
    Friend Sub segnali_monitorabili(ByVal destinazione As ComboBox)

        destinazione.Items.Clear()
        destinazione.Items.Add(Languages.GetWord("rpm"))
        destinazione.Items.Add(Languages.GetWord("PetTime"))
        destinazione.Items.Add(Languages.GetWord("GasTime"))
        destinazione.Items.Add(Languages.GetWord("Lambda1"))
        ' Uses the same exact platform string as the index shift in the three lookups below.
        If IntX.platform <> "Platform : oCtANe" Then
            destinazione.Items.Add(Languages.GetWord("Lambda2"))
        End If
        destinazione.Items.Add(Languages.GetWord("MAP"))
        destinazione.Items.Add(Languages.GetWord("snamepgas"))
        destinazione.Items.Add(Languages.GetWord("GasPostcloseTime"))
        destinazione.Items.Add(Languages.GetWord("tgas"))
        destinazione.Items.Add(Languages.GetWord("trid"))
        destinazione.Items.Add(Languages.GetWord("tempsk"))
        destinazione.Items.Add(Languages.GetWord("vbatt"))

    End Sub

    ''' <summary>
    ''' Returns the display colour stored with the signal that the index selects. It follows the
    ''' same index layout as get_sign_chart and get_sign_value.
    ''' </summary>
    Private Function getcolor(ByVal indice As Integer) As Color

        ' Set to 1 on oCtANe, which pulls every case from 5 upward down by one.
        Dim extra_index As Integer = 0

        If IntX.platform = "Platform : oCtANe" Then
            extra_index = 1
        End If

        Select Case indice
            Case 0
                getcolor = IntX.iniettore_benzina.rpm.col
            Case 1
                getcolor = IntX.pressione.map.col
            Case 2
                getcolor = IntX.pressione.gas.col
            Case 3
                getcolor = IntX.lambda.primaria.col
            ' Select Case runs the first Case that matches. On oCtANe this Case equals 4 and sits
            ' before Case 4, so index 4 returns the gas injector colour and Case 4 can never be
            ' reached there. On other platforms this Case equals 5.
            Case (5 - extra_index)
                getcolor = IntX.iniettore_gas.apertura.col
            Case 4
                getcolor = IntX.lambda.secondaria.col
            Case (6 - extra_index)
                getcolor = IntX.iniettore_benzina.apertura.col
            Case (7 - extra_index)
                getcolor = IntX.iniettore_gas.IntegratoreMappa.col
            Case (8 - extra_index)
                getcolor = IntX.iniettore_gas.IntegratoreMAP.col
            Case (9 - extra_index)
                getcolor = IntX.iniettore_gas.IntegratorePressioneGas.col
            Case (10 - extra_index)
                getcolor = IntX.iniettore_gas.IntegratoreTemperaturaGas.col
            Case (11 - extra_index)
                getcolor = IntX.iniettore_gas.IntegratoreGAS.col
            Case (12 - extra_index)
                getcolor = IntX.iniettore_gas.ScompensoPressioneRiduttore.col
            Case (13 - extra_index)
                getcolor = IntX.ECU.tens_batteria.col
            Case (14 - extra_index)
                getcolor = IntX.temperatura.scheda.col
            Case (15 - extra_index)
                getcolor = IntX.temperatura.riduttore.col
            Case (16 - extra_index)
                getcolor = IntX.temperatura.gas.col
            Case (17 - extra_index)
                getcolor = IntX.iniettore_gas.IntegratoreRPM.col
            ' An index past the last case (17, or 16 on oCtANe) leaves the result at the default
            ' Color value.
            Case Else
        End Select

    End Function

    ''' <summary>
    ''' Returns the bar height for a signal, mostly as a percentage of its vmax. For example, valore
    ''' 1500 with vmax 6000 gives 25. The Double result is rounded when it becomes a Short. If vmax
    ''' is zero or the result does not fit in a Short, the conversion throws.
    ''' </summary>
    Private Function get_sign_chart(ByVal indice As Short) As Short

        Dim extra_index As Integer = 0

        If IntX.platform = "Platform : oCtANe" Then
            extra_index = 1
        End If

        Select Case indice
            Case 0
                get_sign_chart = (IntX.iniettore_benzina.rpm.valore / IntX.iniettore_benzina.rpm.vmax) * 100
            Case 1
                get_sign_chart = (IntX.pressione.map.valore / IntX.pressione.map.vmax) * 100
            Case 2
                Dim aaaa, bbb As Integer
                aaaa = (IntX.pressione.gas.valore)
                bbb = IntX.pressione.gas.vmax
                get_sign_chart = (IntX.pressione.gas.valore / IntX.pressione.gas.vmax) * 100
            Case 3
                ' Both lambda signals are scaled by lambdascale instead of 100, so their full
                ' range maps to that value.
                get_sign_chart = (IntX.lambda.primaria.valore / IntX.lambda.primaria.vmax) * lambdascale
            Case (5 - extra_index)
                get_sign_chart = (IntX.iniettore_gas.apertura.valore / IntX.iniettore_gas.apertura.vmax) * 100
            Case 4
                get_sign_chart = (IntX.lambda.secondaria.valore / IntX.lambda.secondaria.vmax) * lambdascale
            Case (6 - extra_index)
                get_sign_chart = (IntX.iniettore_benzina.apertura.valore / IntX.iniettore_benzina.apertura.vmax) * 100
            Case (7 - extra_index)
                ' Integrators are plotted with a 98 offset instead of 128, which lifts neutral 30
                ' units above zero. Raw 128 plots at 30, raw 98 at 0, and raw 78 at -20.
                get_sign_chart = (IntX.iniettore_gas.IntegratoreMappa.valore - 98)
            Case (8 - extra_index)
                get_sign_chart = (IntX.iniettore_gas.IntegratoreMAP.valore - 98)
            Case (9 - extra_index)
                get_sign_chart = (IntX.iniettore_gas.IntegratorePressioneGas.valore - 98)
            Case (10 - extra_index)
                get_sign_chart = (IntX.iniettore_gas.IntegratoreTemperaturaGas.valore - 98)
            Case (11 - extra_index)
                get_sign_chart = (IntX.iniettore_gas.IntegratoreGAS.valore - 98)
            Case (12 - extra_index)
                get_sign_chart = (IntX.iniettore_gas.ScompensoPressioneRiduttore.valore / IntX.iniettore_gas.ScompensoPressioneRiduttore.vmax) * 100
            Case (13 - extra_index)
                get_sign_chart = (IntX.ECU.tens_batteria.valore / IntX.ECU.tens_batteria.vmax) * 100
            Case (14 - extra_index)
                get_sign_chart = (IntX.temperatura.scheda.valore / IntX.temperatura.scheda.vmax) * 100
            Case (15 - extra_index)
                get_sign_chart = (IntX.temperatura.riduttore.valore / IntX.temperatura.riduttore.vmax) * 100
            Case (16 - extra_index)
                get_sign_chart = (IntX.temperatura.gas.valore / IntX.temperatura.gas.vmax) * 100
            Case (17 - extra_index)
                get_sign_chart = (IntX.iniettore_gas.IntegratoreRPM.valore - 98)
            ' An unmatched index returns 0, the default Short.
            Case Else
        End Select

    End Function

    ''' <summary>
    ''' Has no As clause, so it returns Object. It gives the value shown beside the chart, mostly
    ''' the raw reading times its coeff. An unmatched index returns Nothing.
    ''' </summary>
    Private Function get_sign_value(ByVal indice As Short)

        Dim extra_index As Integer = 0

        If IntX.platform = "Platform : oCtANe" Then
            extra_index = 1
        End If

        Select Case indice
            Case 0
                get_sign_value = IntX.iniettore_benzina.rpm.valore
            Case 1
                ' The raw count is multiplied by the per-signal coeff. For example, 200 with a
                ' coeff of 0.5 gives 100.
                get_sign_value = IntX.pressione.map.valore * IntX.pressione.map.coeff
            Case 2
                get_sign_value = IntX.pressione.gas.valore * IntX.pressione.gas.coeff
            Case 3
                get_sign_value = IntX.lambda.primaria.valore * IntX.lambda.primaria.coeff
            Case (5 - extra_index)
                get_sign_value = IntX.iniettore_gas.apertura.valore * IntX.iniettore_gas.apertura.coeff
            Case 4
                get_sign_value = IntX.lambda.secondaria.valore * IntX.lambda.secondaria.coeff
            Case (6 - extra_index)
                get_sign_value = IntX.iniettore_benzina.apertura.valore * IntX.iniettore_benzina.apertura.coeff
            Case (7 - extra_index)
                ' Integrators use the same 128 offset as the labels in IntChartRef. Raw 138
                ' therefore reads 10 here but plots at 40 in get_sign_chart.
                get_sign_value = (IntX.iniettore_gas.IntegratoreMappa.valore - 128)
            Case (8 - extra_index)
                get_sign_value = (IntX.iniettore_gas.IntegratoreMAP.valore - 128)
            Case (9 - extra_index)
                get_sign_value = (IntX.iniettore_gas.IntegratorePressioneGas.valore - 128)
            Case (10 - extra_index)
                get_sign_value = (IntX.iniettore_gas.IntegratoreTemperaturaGas.valore - 128)
            Case (11 - extra_index)
                get_sign_value = (IntX.iniettore_gas.IntegratoreGAS.valore - 128)
            Case (12 - extra_index)
                ' The offset is taken away before scaling. Raw 138 with a coeff of 0.5 gives 5.
                get_sign_value = (IntX.iniettore_gas.ScompensoPressioneRiduttore.valore - 128) * IntX.iniettore_gas.ScompensoPressioneRiduttore.coeff
            Case (13 - extra_index)
                ' Battery voltage and the three temperatures are returned as raw readings, with no
                ' coeff applied.
                get_sign_value = IntX.ECU.tens_batteria.valore
            Case (14 - extra_index)
                get_sign_value = IntX.temperatura.scheda.valore
            Case (15 - extra_index)
                get_sign_value = IntX.temperatura.riduttore.valore
            Case (16 - extra_index)
                get_sign_value = IntX.temperatura.gas.valore
            Case (17 - extra_index)
                get_sign_value = (IntX.iniettore_gas.IntegratoreRPM.valore - 128)
            Case Else
        End Select

    End Function

End Class

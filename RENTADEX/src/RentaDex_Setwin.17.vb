' Fills parts of the setup window from controller data and reads channel assignments back out of
' it. The two channel functions scan the petrol (BCHP) and gas (BCHG) text boxes for a channel
' number and return a byte in which bit n-1 is set when box n holds that number. The platform text
' and the configured channel count in IntX.ECU decide which boxes are scanned. get_reduc first
' asks IntX to load the reducer setup, then scales the stored map and gas pressure values into
' text boxes and sets CheckBox17 from bit 5 of the gas injector strategy byte.
Imports VB = Microsoft.VisualBasic

Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns a mask of every petrol box holding ch, so one channel can be assigned to several
    ''' boxes at once.
    ''' </summary>
    Function get_chsetpet(ByVal ch As Byte) As Byte
        ' If no scanned box matches ch, the result stays 0.
        get_chsetpet = 0
        ' The platform text must equal this whole string, prefix included; any other platform
        ' falls to the Else branch, which scans all eight boxes whatever the channel count.
        If IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 8 Then
            ' Empty boxes are skipped before the comparison because comparing the text with the
            ' Byte argument is numeric, and empty text cannot be converted to a number. Example:
            ' ch = 2 with BCHP2 and BCHP5 both "2" gives 2 + 16 = 18.
            If BCHP1.Text <> "" Then If BCHP1.Text = ch Then get_chsetpet += 2 ^ 0
            If BCHP2.Text <> "" Then If BCHP2.Text = ch Then get_chsetpet += 2 ^ 1
            If BCHP3.Text <> "" Then If BCHP3.Text = ch Then get_chsetpet += 2 ^ 2
            If BCHP4.Text <> "" Then If BCHP4.Text = ch Then get_chsetpet += 2 ^ 3
            If BCHP5.Text <> "" Then If BCHP5.Text = ch Then get_chsetpet += 2 ^ 4
            If BCHP6.Text <> "" Then If BCHP6.Text = ch Then get_chsetpet += 2 ^ 5
            If BCHP7.Text <> "" Then If BCHP7.Text = ch Then get_chsetpet += 2 ^ 6
            If BCHP8.Text <> "" Then If BCHP8.Text = ch Then get_chsetpet += 2 ^ 7
        ElseIf IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 6 Then
            If BCHP1.Text <> "" Then If BCHP1.Text = ch Then get_chsetpet += 2 ^ 0
            If BCHP2.Text <> "" Then If BCHP2.Text = ch Then get_chsetpet += 2 ^ 1
            If BCHP3.Text <> "" Then If BCHP3.Text = ch Then get_chsetpet += 2 ^ 2
            If BCHP5.Text <> "" Then If BCHP5.Text = ch Then get_chsetpet += 2 ^ 4
            If BCHP6.Text <> "" Then If BCHP6.Text = ch Then get_chsetpet += 2 ^ 5
            If BCHP7.Text <> "" Then If BCHP7.Text = ch Then get_chsetpet += 2 ^ 6
        ElseIf IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 5 Then
            If BCHP1.Text <> "" Then If BCHP1.Text = ch Then get_chsetpet += 2 ^ 0
            If BCHP2.Text <> "" Then If BCHP2.Text = ch Then get_chsetpet += 2 ^ 1
            If BCHP3.Text <> "" Then If BCHP3.Text = ch Then get_chsetpet += 2 ^ 2
            If BCHP5.Text <> "" Then If BCHP5.Text = ch Then get_chsetpet += 2 ^ 4
            If BCHP6.Text <> "" Then If BCHP6.Text = ch Then get_chsetpet += 2 ^ 5
        ElseIf IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 4 Then
            If BCHP1.Text <> "" Then If BCHP1.Text = ch Then get_chsetpet += 2 ^ 0
            If BCHP2.Text <> "" Then If BCHP2.Text = ch Then get_chsetpet += 2 ^ 1
            If BCHP3.Text <> "" Then If BCHP3.Text = ch Then get_chsetpet += 2 ^ 2
            If BCHP4.Text <> "" Then If BCHP4.Text = ch Then get_chsetpet += 2 ^ 3
        Else
            If BCHP1.Text <> "" Then If BCHP1.Text = ch Then get_chsetpet += 2 ^ 0
            If BCHP2.Text <> "" Then If BCHP2.Text = ch Then get_chsetpet += 2 ^ 1
            If BCHP3.Text <> "" Then If BCHP3.Text = ch Then get_chsetpet += 2 ^ 2
            If BCHP4.Text <> "" Then If BCHP4.Text = ch Then get_chsetpet += 2 ^ 3
            If BCHP5.Text <> "" Then If BCHP5.Text = ch Then get_chsetpet += 2 ^ 4
            If BCHP6.Text <> "" Then If BCHP6.Text = ch Then get_chsetpet += 2 ^ 5
            If BCHP7.Text <> "" Then If BCHP7.Text = ch Then get_chsetpet += 2 ^ 6
            If BCHP8.Text <> "" Then If BCHP8.Text = ch Then get_chsetpet += 2 ^ 7
        End If
    End Function

    ''' <summary>
    ''' Same branches and bit layout as get_chsetpet, applied to the gas boxes BCHG1 to BCHG8, so
    ''' the petrol and gas masks for one channel line up bit for bit.
    ''' </summary>
    Function get_chsetgas(ByVal ch As Byte) As Byte
        get_chsetgas = 0
        If IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 8 Then
            If BCHG1.Text <> "" Then If BCHG1.Text = ch Then get_chsetgas += 2 ^ 0
            If BCHG2.Text <> "" Then If BCHG2.Text = ch Then get_chsetgas += 2 ^ 1
            If BCHG3.Text <> "" Then If BCHG3.Text = ch Then get_chsetgas += 2 ^ 2
            If BCHG4.Text <> "" Then If BCHG4.Text = ch Then get_chsetgas += 2 ^ 3
            If BCHG5.Text <> "" Then If BCHG5.Text = ch Then get_chsetgas += 2 ^ 4
            If BCHG6.Text <> "" Then If BCHG6.Text = ch Then get_chsetgas += 2 ^ 5
            If BCHG7.Text <> "" Then If BCHG7.Text = ch Then get_chsetgas += 2 ^ 6
            If BCHG8.Text <> "" Then If BCHG8.Text = ch Then get_chsetgas += 2 ^ 7
        ElseIf IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 6 Then
            If BCHG1.Text <> "" Then If BCHG1.Text = ch Then get_chsetgas += 2 ^ 0
            If BCHG2.Text <> "" Then If BCHG2.Text = ch Then get_chsetgas += 2 ^ 1
            If BCHG3.Text <> "" Then If BCHG3.Text = ch Then get_chsetgas += 2 ^ 2
            If BCHG5.Text <> "" Then If BCHG5.Text = ch Then get_chsetgas += 2 ^ 4
            If BCHG6.Text <> "" Then If BCHG6.Text = ch Then get_chsetgas += 2 ^ 5
            If BCHG7.Text <> "" Then If BCHG7.Text = ch Then get_chsetgas += 2 ^ 6
        ElseIf IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 5 Then
            If BCHG1.Text <> "" Then If BCHG1.Text = ch Then get_chsetgas += 2 ^ 0
            If BCHG2.Text <> "" Then If BCHG2.Text = ch Then get_chsetgas += 2 ^ 1
            If BCHG3.Text <> "" Then If BCHG3.Text = ch Then get_chsetgas += 2 ^ 2
            If BCHG5.Text <> "" Then If BCHG5.Text = ch Then get_chsetgas += 2 ^ 4
            If BCHG6.Text <> "" Then If BCHG6.Text = ch Then get_chsetgas += 2 ^ 5
        ElseIf IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 4 Then
            If BCHG1.Text <> "" Then If BCHG1.Text = ch Then get_chsetgas += 2 ^ 0
            If BCHG2.Text <> "" Then If BCHG2.Text = ch Then get_chsetgas += 2 ^ 1
            If BCHG3.Text <> "" Then If BCHG3.Text = ch Then get_chsetgas += 2 ^ 2
            If BCHG4.Text <> "" Then If BCHG4.Text = ch Then get_chsetgas += 2 ^ 3
        Else
            If BCHG1.Text <> "" Then If BCHG1.Text = ch Then get_chsetgas += 2 ^ 0
            If BCHG2.Text <> "" Then If BCHG2.Text = ch Then get_chsetgas += 2 ^ 1
            If BCHG3.Text <> "" Then If BCHG3.Text = ch Then get_chsetgas += 2 ^ 2
            If BCHG4.Text <> "" Then If BCHG4.Text = ch Then get_chsetgas += 2 ^ 3
            If BCHG5.Text <> "" Then If BCHG5.Text = ch Then get_chsetgas += 2 ^ 4
            If BCHG6.Text <> "" Then If BCHG6.Text = ch Then get_chsetgas += 2 ^ 5
            If BCHG7.Text <> "" Then If BCHG7.Text = ch Then get_chsetgas += 2 ^ 6
            If BCHG8.Text <> "" Then If BCHG8.Text = ch Then get_chsetgas += 2 ^ 7
        End If
    End Function

    Sub get_reduc()
        Dim b As Byte
        ' This must run first so the riduttore fields hold the values read for this display.
        IntX.LeggiSetupRiduttore()
        ' Map limits are stored in hundredths, so a stored 150 shows as 1.5.
        mapmax.Text = IntX.riduttore.Map_massimo.valore / 100
        mapmin.Text = IntX.riduttore.Map_minimo.valore / 100
        ' For the XLC source the maximum gas pressure is PGas_massimo alone, divided by 100 and
        ' shown with two decimals.
        If IntX.SOURCE = "XLC" Then
            pgasmax.Text = Format(IntX.riduttore.PGas_massimo.valore / 100, "0.00")

        Else
            ' The ECU type is refreshed here because it decides which layout of the maximum
            ' pressure is read.
            IntX.get_ecutype()
            If IntX.ECU.ECU_type.valore = 0 Then
                ' ECU type 0 stores the maximum as two bytes, high * 256 + low. Dividing by 100 /
                ' DivisorePgas equals multiplying by DivisorePgas / 100; for example high 1, low
                ' 44 and divisor 1 give 300 / 100 = 3.00.
                pgasmax.Text = Format(((IntX.riduttore.PGas_massimoH.valore * 256) + IntX.riduttore.PGas_massimo.valore) / (100 / IntX.pressione.DivisorePgas.valore), "0.00")

            Else
                ' Other ECU types keep the maximum in one byte, scaled the same way.
                pgasmax.Text = Format(IntX.riduttore.PGas_massimo.valore / (100 / IntX.pressione.DivisorePgas.valore), "0.00")
                ' The value is capped at 2,55 (comma decimals).
                If CDbl(pgasmax.Text) > 2.55 Then
                    pgasmax.Text = "2,55"

                End If
            End If
        End If
        ' The minimum uses the same scaling on every source but is not formatted, so its decimal
        ' places follow the value.
        pgasmin.Text = IntX.riduttore.PGas_minimo.valore / (100 / IntX.pressione.DivisorePgas.valore)
        ' Only bit 5 of InjStrat drives a control; bits are removed from the top down, so each
        ' test sees only the bits below the ones already removed.
        b = IntX.iniettore_gas.InjStrat.valore
        If (b >= 2 ^ 7) Then
            b = b - 2 ^ 7
        End If
        If (b >= 2 ^ 6) Then
            b = b - 2 ^ 6
        End If
        ' Example: 160 = 128 + 32 loses 128, leaves b = 32 and checks the box; 64 is removed at
        ' bit 6, leaves b = 0 and unchecks it.
        If (b >= 2 ^ 5) Then
            CheckBox17.Checked = True
            b = b - 2 ^ 5
        Else
            CheckBox17.Checked = False

        End If
        ' The lower bits are removed in turn but none of them changes a control, and b is local to
        ' this sub.
        If (b >= 2 ^ 4) Then
            b = b - 2 ^ 4
        End If
        If (b >= 2 ^ 3) Then
            b = b - 2 ^ 3
        End If
        If (b >= 2 ^ 2) Then
            b = b - 2 ^ 2
        End If
        If (b >= 2 ^ 1) Then
            b = b - 2 ^ 1
        End If
        If (b >= 2 ^ 0) Then
            b = b - 2 ^ 0

        End If

    End Sub

End Class

' Loads a saved configuration text file into the shared settings held under IntX and into the
' interpolation and table arrays. ApriConfig discards four header lines and reads the rest into
' one string. For each bracketed tag it asks ReadParam for that section's text, converts each
' character to a number with IntX.myasc, and stores the number in the field fixed for that
' character's position. Each time the user option value changes,
' IntX.aggiorna_flags_opzioni_utente runs so the flags derived from it follow. ConvToBool turns
' stored values into on/off switch states.
Imports System.IO
Imports ChartFx.Chart
Partial Public Class TestPanel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sections are read in a fixed order, and later assignments overwrite earlier ones. Because
    ''' the StreamReader opens the path directly, a missing file throws before any setting is
    ''' changed.
    ''' </summary>
    Public Shared Sub ApriConfig(ByVal file As String)

        Dim myOpenFileDialog As StreamReader
        myOpenFileDialog = New StreamReader(file)
        Dim filecontent As String
        Dim funz As String
        Dim curchar1() As Char
        Dim indice As Integer

        'PARTE COMUNE
        funz = myOpenFileDialog.ReadLine()
        ' These four lines are read and discarded, so only the text after them reaches filecontent
        ' and the section lookups.
        funz = myOpenFileDialog.ReadLine()
        funz = myOpenFileDialog.ReadLine()
        funz = myOpenFileDialog.ReadLine()

        'PARTE VERSIONE 013
        filecontent = myOpenFileDialog.ReadToEnd.ToString
        ' Every ReadParam call gets the same full filecontent, so sections are found by their tags
        ' and not by the order in which they appear in the file. Mid is 1-based: position 1 is the
        ' first character of the section text.
        funz = ReadParam(filecontent, "[switch]")
        ' For a section shorter than the positions read, Mid returns an empty string, and the
        ' resulting value depends on IntX.myasc.
        IntX.commutatore.tcomm.valore = IntX.myasc(Mid(funz, 1, 1))
        IntX.commutatore.tacomm.valore = IntX.myasc(Mid(funz, 2, 1))
        IntX.commutatore.pcommup.valore = IntX.myasc(Mid(funz, 3, 1))
        IntX.commutatore.pcommdo.valore = IntX.myasc(Mid(funz, 4, 1))
        IntX.commutatore.lowpcomm.valore = IntX.myasc(Mid(funz, 5, 1))

        IntX.commutatore.F1.valore = IntX.myasc(Mid(funz, 6, 1))
        IntX.commutatore.F2.valore = IntX.myasc(Mid(funz, 7, 1))
        IntX.commutatore.F3.valore = IntX.myasc(Mid(funz, 8, 1))
        IntX.commutatore.F4.valore = IntX.myasc(Mid(funz, 9, 1))

        IntX.commutatore.OpzioniUtente.valore = IntX.myasc(Mid(funz, 10, 1))
        IntX.commutatore.OpzioniUtente2.valore = IntX.myasc(Mid(funz, 11, 1))
        ' The flags are refreshed from the [switch] byte read just above. The later [acoust]
        ' section overwrites OpzioniUtente and refreshes them again.
        IntX.aggiorna_flags_opzioni_utente()

        funz = ReadParam(filecontent, "[levind]")
        IntX.commutatore.l1.valore = IntX.myasc(Mid(funz, 1, 1))
        IntX.commutatore.l2.valore = IntX.myasc(Mid(funz, 2, 1))
        IntX.commutatore.l3.valore = IntX.myasc(Mid(funz, 3, 1))
        IntX.commutatore.l4.valore = IntX.myasc(Mid(funz, 4, 1))
        ' The stored speed falls by 20 for each step of the read value: 0 gives 101, 2 gives 61
        ' and 5 gives 1.
        IntX.commutatore.levelspeed.valore = 101 - IntX.myasc(Mid(funz, 5, 1)) * 20
        ' Only the exact value 255 at position 6 turns SLPu100 on. Any other value, 254 included,
        ' leaves it off.
        If (IntX.myasc(Mid(funz, 6, 1)) = 255) Then
            IntX.commutatore.SLPu100 = True
        Else
            IntX.commutatore.SLPu100 = False
        End If
        funz = ReadParam(filecontent, "[reducer]")
        IntX.riduttore.Map_minimo.valore = IntX.myasc(Mid(funz, 1, 1))
        IntX.riduttore.Map_massimo.valore = IntX.myasc(Mid(funz, 2, 1))
        IntX.riduttore.PGas_minimo.valore = IntX.myasc(Mid(funz, 3, 1))
        IntX.riduttore.PGas_massimo.valore = IntX.myasc(Mid(funz, 4, 1))
        IntX.pressione.DivisorePgas.valore = IntX.myasc(Mid(funz, 5, 1))
        funz = ReadParam(filecontent, "[acoust]")
        ' ConvToBool treats both 0 and 1 as off, so a switch is on only when the read value is
        ' some other number, such as 2.
        IntX.commutatore.SuppAcustico = ConvToBool(IntX.myasc(Mid(funz, 1, 1)))
        IntX.commutatore.SuppPolit = ConvToBool(IntX.myasc(Mid(funz, 2, 1)))
        IntX.commutatore.AvvisoAcustico1_Lung0.valore = IntX.myasc(Mid(funz, 3, 1))
        IntX.commutatore.AvvisoAcustico1_Lung1.valore = IntX.myasc(Mid(funz, 4, 1))
        IntX.commutatore.AvvisoAcustico2_Lung0.valore = IntX.myasc(Mid(funz, 5, 1))
        IntX.commutatore.AvvisoAcustico2_Lung1.valore = IntX.myasc(Mid(funz, 6, 1))
        ' These nine warning and event fields store one less than the value read, so a read 1
        ' becomes 0 and a read 0 becomes -1.
        IntX.commutatore.AvvisoPassaggioGas.valore = IntX.myasc(Mid(funz, 7, 1)) - 1
        IntX.commutatore.AvvisoPassaggioBenzina.valore = IntX.myasc(Mid(funz, 8, 1)) - 1
        IntX.commutatore.AvvisoCommutazioneAvv.valore = IntX.myasc(Mid(funz, 9, 1)) - 1
        IntX.commutatore.AvvisoSpegnimentoMotore.valore = IntX.myasc(Mid(funz, 10, 1)) - 1
        IntX.commutatore.AvvisoAutocommutazione.valore = IntX.myasc(Mid(funz, 11, 1)) - 1
        IntX.commutatore.AvvisoErroriRilevati.valore = IntX.myasc(Mid(funz, 12, 1)) - 1
        IntX.commutatore.AvvisoRiserva.valore = IntX.myasc(Mid(funz, 13, 1)) - 1
        IntX.commutatore.EventiAvvisi.valore = IntX.myasc(Mid(funz, 14, 1)) - 1
        ' Unlike the option value from [switch] position 10, this one is lowered by 1 before it
        ' replaces the earlier value.
        IntX.commutatore.OpzioniUtente.valore = IntX.myasc(Mid(funz, 15, 1)) - 1
        IntX.aggiorna_flags_opzioni_utente()
        funz = ReadParam(filecontent, "[injector]")
        IntX.iniettore_gas.pwm_freq.valore = IntX.myasc(Mid(funz, 1, 1))
        IntX.iniettore_gas.duty_cycle.valore = IntX.myasc(Mid(funz, 2, 1))
        IntX.iniettore_gas.tempo_speed_up.valore = IntX.myasc(Mid(funz, 3, 1))
        IntX.iniettore_gas.Offset.valore = IntX.myasc(Mid(funz, 4, 1))
        IntX.iniettore_gas.Res_min.valore = IntX.myasc(Mid(funz, 5, 1))
        IntX.iniettore_gas.Res_max.valore = IntX.myasc(Mid(funz, 6, 1))
        IntX.iniettore_gas.RispApertura.valore = IntX.myasc(Mid(funz, 7, 1))

        funz = ReadParam(filecontent, "[calibration]")
        IntX.iniettore_benzina.Tinj_Minimo.valore = IntX.myasc(Mid(funz, 1, 1))
        IntX.iniettore_benzina.Tinj_Reg.valore = IntX.myasc(Mid(funz, 2, 1))
        funz = ReadParam(filecontent, "[channels]")
        IntX.ECU.canali_impostati.valore = IntX.myasc(Mid(funz, 1, 1))
        IntX.iniettore_benzina.Canale1.valore = IntX.myasc(Mid(funz, 2, 1))
        IntX.iniettore_benzina.Canale2.valore = IntX.myasc(Mid(funz, 3, 1))
        IntX.iniettore_benzina.Canale3.valore = IntX.myasc(Mid(funz, 4, 1))
        IntX.iniettore_benzina.Canale4.valore = IntX.myasc(Mid(funz, 5, 1))
        IntX.iniettore_benzina.Canale5.valore = IntX.myasc(Mid(funz, 6, 1))
        IntX.iniettore_benzina.Canale6.valore = IntX.myasc(Mid(funz, 7, 1))
        IntX.iniettore_benzina.Canale7.valore = IntX.myasc(Mid(funz, 8, 1))
        IntX.iniettore_benzina.Canale8.valore = IntX.myasc(Mid(funz, 9, 1))
        IntX.iniettore_gas.Canale1.valore = IntX.myasc(Mid(funz, 10, 1))
        IntX.iniettore_gas.Canale2.valore = IntX.myasc(Mid(funz, 11, 1))
        IntX.iniettore_gas.Canale3.valore = IntX.myasc(Mid(funz, 12, 1))
        IntX.iniettore_gas.Canale4.valore = IntX.myasc(Mid(funz, 13, 1))
        IntX.iniettore_gas.Canale5.valore = IntX.myasc(Mid(funz, 14, 1))
        IntX.iniettore_gas.Canale6.valore = IntX.myasc(Mid(funz, 15, 1))
        IntX.iniettore_gas.Canale7.valore = IntX.myasc(Mid(funz, 16, 1))
        IntX.iniettore_gas.Canale8.valore = IntX.myasc(Mid(funz, 17, 1))
        'rieseguito
        IntX.ECU.canali_impostati.valore = IntX.myasc(Mid(funz, 18, 1))

        IntX.iniettore_benzina.XPtres.valore = IntX.myasc(Mid(funz, 19, 1))
        IntX.iniettore_benzina.RPMSource.valore = IntX.myasc(Mid(funz, 20, 1))
        IntX.iniettore_benzina.RPMdiv0.valore = IntX.myasc(Mid(funz, 21, 1))
        IntX.iniettore_benzina.RPMdiv1.valore = IntX.myasc(Mid(funz, 22, 1))
        IntX.iniettore_benzina.RPMdiv2.valore = IntX.myasc(Mid(funz, 23, 1))
        '24 12 04 NUOVO FORMATO=======

        funz = ReadParam(filecontent, "[basemap]")
        ' [basemap] fills indices 0 to 255 from positions 1 to 256 with no offset, so the section
        ' needs 256 characters.
        For indice = 0 To 255
            IntX.array_mappa_base_gas(indice) = IntX.myasc(Mid(funz, indice + 1, 1))
        Next indice

        funz = ReadParam(filecontent, "[intrpm]")
        ' The four interpolation sections skip their first character: index 0 reads position 2 and
        ' index 24 reads position 26. Each value is raised by 128, so a read 10 is stored as 138.
        For indice = 0 To 24
            array_IRPM(indice) = IntX.myasc(Mid(funz, indice + 2, 1)) + 128
        Next indice

        funz = ReadParam(filecontent, "[intpgas]")
        For indice = 0 To 24
            array_IPG(indice) = IntX.myasc(Mid(funz, indice + 2, 1)) + 128
        Next indice
        funz = ReadParam(filecontent, "[inttgas]")
        For indice = 0 To 24
            array_ITG(indice) = IntX.myasc(Mid(funz, indice + 2, 1)) + 128
        Next indice
        funz = ReadParam(filecontent, "[intmap]")
        For indice = 0 To 24
            array_IMAP(indice) = IntX.myasc(Mid(funz, indice + 2, 1)) + 128
        Next indice

        funz = ReadParam(filecontent, "[stemp]")
        Dim primob As Byte
        ReDim curchar1(255)
        primob = 255
        ' The temperature table and the two tables after it also start at position 2, so index 255
        ' reads position 257. Their values are stored unchanged, with no 128 offset.
        For indice = 0 To 255
            array_STEMP(indice) = IntX.myasc(Mid(funz, indice + 2, 1))
        Next indice

        funz = ReadParam(filecontent, "[smap]")
        For indice = 0 To 255
            array_SMAP(indice) = IntX.myasc(Mid(funz, indice + 2, 1))
        Next indice

        funz = ReadParam(filecontent, "[spgas]")
        For indice = 0 To 255
            array_SPG(indice) = IntX.myasc(Mid(funz, indice + 2, 1))
        Next indice

        ' The reader is closed only after the last section has been stored into the arrays.
        myOpenFileDialog.Close()
        myOpenFileDialog = Nothing
    End Sub
    ''' <summary>
    ''' Returns False for 0 and 1 and True for every other integer, so 2, 255 and -1 all return
    ''' True. The [acoust] switches depend on this mapping.
    ''' </summary>
    Public Shared Function ConvToBool(ByVal inval As Integer) As Boolean
        Dim OutVal As Boolean = False
        If ((inval = 1) Or (inval = 0)) Then OutVal = False Else OutVal = True
        Return OutVal
    End Function

End Class

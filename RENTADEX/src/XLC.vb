''' <summary>
''' Reads and writes a gas-system configuration as a text file of bracketed sections. Values move
''' between that file and shared state held in IntX and in module-level arrays and strings.
''' SalvaConfig writes eight header lines, then one line per section: each value becomes one
''' character through WriteParamInString, and WriteParam wraps the result as [tag]...[/tag].
''' ApriConfig skips four lines, keeps the rest as one string, finds each section by tag with
''' ReadParam and decodes characters by position with IntX.myasc. Each section is read in its own
''' Try, so a broken section keeps its old target values and a False flag while later sections still
''' load.
''' </summary>
Module XLC
    ''' <summary>
    ''' ApriConfig clears every flag below first and sets each one only as the last step of its own
    ''' section's Try, so a True flag means that section decoded without an exception during the
    ''' latest load. Flag_IntMatrix can also stay False because MatrixIntFlag was off.
    ''' Flag_Parametri_elab_mappa is set only by the second injpar read.
    ''' </summary>
    Public Flag_Commutatore As Boolean
    Public Flag_Indicatore As Boolean
    Public Flag_Riduttore As Boolean
    Public Flag_Segnalatore_acustico As Boolean
    Public Flag_Iniettore_gas As Boolean
    Public Flag_Calibratura As Boolean
    Public Flag_Canalizzatore As Boolean
    Public Flag_Mappabase As Boolean
    Public Flag_Int_RPM As Boolean
    Public Flag_Int_Press_Gas As Boolean
    Public Flag_Int_Temp_Gas As Boolean
    Public Flag_Int_Map As Boolean
    Public Flag_Sens_Temp As Boolean
    Public Flag_Sens_Temp_PCB As Boolean
    Public Flag_Sens_Press_Gas As Boolean
    Public Flag_Sens_Press_Map As Boolean
    Public Flag_Parametri_elab_mappa As Boolean
    Public Flag_IntMatrix As Boolean
    ''' <summary>
    ''' Loads a file written by SalvaConfig. Position k inside a section is the k-th value
    ''' SalvaConfig appended to that section, so any field added or moved on one side must be
    ''' mirrored on the other. Sections are located by tag, so the order in which they are read does
    ''' not need to match the order in which they were written.
    ''' </summary>
    Public Sub ApriConfig(ByVal file As String)
        Flag_Commutatore = False
        Flag_Indicatore = False
        Flag_Riduttore = False
        Flag_Segnalatore_acustico = False
        Flag_Iniettore_gas = False
        Flag_Calibratura = False
        Flag_Canalizzatore = False
        Flag_Mappabase = False
        Flag_Int_RPM = False
        Flag_Int_Press_Gas = False
        Flag_Int_Temp_Gas = False
        Flag_Int_Map = False
        Flag_Sens_Temp = False
        Flag_Sens_Temp_PCB = False
        Flag_Sens_Press_Gas = False
        Flag_Sens_Press_Map = False
        Flag_Parametri_elab_mappa = False
        Flag_IntMatrix = False
        ' Open a streamreader to a text file
        Dim sr As New IO.StreamReader(file)

        Dim Filestring As String
        Dim line, i, n As Integer
        Dim SLPu100 As Boolean

        ' SalvaConfig writes eight header lines and only the first four are dropped here. The
        ' other four end up in Filestring without effect, because ReadParam only searches for
        ' bracketed tags. ReadToEnd keeps every character a section holds, including carriage
        ' returns or line feeds produced by Chr, which a line-by-line read would split.
        Dim s As String = sr.ReadLine
        s = sr.ReadLine
        s = sr.ReadLine
        s = sr.ReadLine
        Filestring = New String(sr.ReadToEnd.ToCharArray)

        'Commutatore & macro	[switch]
        Try
            ' Eleven characters, in the order SalvaConfig appends them.
            ' IntX.aggiorna_flags_opzioni_utente runs after both OpzioniUtente values are stored
            ' so that it works from the loaded values.
            s = ReadParam(Filestring, "switch")
            IntX.commutatore.tcomm.valore = IntX.myasc(Mid(s, 1, 1))
            IntX.commutatore.tacomm.valore = IntX.myasc(Mid(s, 2, 1))
            IntX.commutatore.pcommup.valore = IntX.myasc(Mid(s, 3, 1))
            IntX.commutatore.pcommdo.valore = IntX.myasc(Mid(s, 4, 1))
            IntX.commutatore.lowpcomm.valore = IntX.myasc(Mid(s, 5, 1))
            IntX.commutatore.F1.valore = IntX.myasc(Mid(s, 6, 1))
            IntX.commutatore.F2.valore = IntX.myasc(Mid(s, 7, 1))
            IntX.commutatore.F3.valore = IntX.myasc(Mid(s, 8, 1))
            IntX.commutatore.F4.valore = IntX.myasc(Mid(s, 9, 1))
            IntX.commutatore.OpzioniUtente.valore = IntX.myasc(Mid(s, 10, 1))
            IntX.commutatore.OpzioniUtente2.valore = IntX.myasc(Mid(s, 11, 1))
            IntX.aggiorna_flags_opzioni_utente()
            Flag_Commutatore = True
        Catch
        End Try

        'Indicatore digitale di marcia	[levind]
        Dim MoltLevelInd As Integer = 1
        ' MoltLevelInd stays 1 when a levindH section with content is present. It becomes 100 when
        ' levindH is missing, which lets files that carry only single low bytes keep a usable
        ' scale.
        Try
            s = ReadParam(Filestring, "levind")
            IntX.commutatore.l1.valore = IntX.myasc(Mid(s, 1, 1))
            IntX.commutatore.l2.valore = IntX.myasc(Mid(s, 2, 1))
            IntX.commutatore.l3.valore = IntX.myasc(Mid(s, 3, 1))
            IntX.commutatore.l4.valore = IntX.myasc(Mid(s, 4, 1))
            IntX.commutatore.l1h.valore = 0
            IntX.commutatore.l2h.valore = 0
            IntX.commutatore.l3h.valore = 0
            IntX.commutatore.l4h.valore = 0
            IntX.commutatore.levelspeed.valore = IntX.myasc(Mid(s, 5, 1))
            ' SalvaConfig writes 255 for True and 1 for False, so only 255 reads back as True.
            If IntX.myasc(Mid(s, 6, 1)) = 255 Then
                SLPu100 = True
            Else
                SLPu100 = False
            End If
            IntX.commutatore.SLPu100 = SLPu100
            ' Len returns 0 for Nothing, so a missing levindH tag (ReadParam gives Nothing) and an
            ' empty section both take the Else branch. That branch zeroes the high bytes and
            ' switches the multiplier to 100. SalvaConfig always writes levindH, so its own files
            ' take the high-byte path.
            s = ReadParam(Filestring, "levindH")
            line = Len(s)
            If line > 0 Then
                IntX.commutatore.l1h.valore = IntX.myascs0(Mid(s, 1, 1))
                IntX.commutatore.l2h.valore = IntX.myascs0(Mid(s, 2, 1))
                IntX.commutatore.l3h.valore = IntX.myascs0(Mid(s, 3, 1))
                IntX.commutatore.l4h.valore = IntX.myascs0(Mid(s, 4, 1))
                Dim tmp1 As Integer
                tmp1 = IntX.commutatore.l1h.valore
                Dim tmp2 As Integer
                tmp2 = IntX.commutatore.l2h.valore
                Dim tmp3 As Integer
                tmp3 = IntX.commutatore.l3h.valore
                Dim tmp4 As Integer
                tmp4 = IntX.commutatore.l4h.valore
            Else
                IntX.commutatore.l1h.valore = 0
                IntX.commutatore.l2h.valore = 0
                IntX.commutatore.l3h.valore = 0
                IntX.commutatore.l4h.valore = 0
                MoltLevelInd = 100
            End If
            Flag_Indicatore = True
            i = 0
        Catch
        End Try
        ' These lines sit outside the Try, so they run even when the levind section failed, using
        ' whatever the commutatore fields currently hold. With levindH present, l1h = 2 and l1 =
        ' 16 give (2 * 256 + 16) * 1 = 528. Without it, l1 = 35 gives (0 * 256 + 35) * 100 = 3500.
        array_levels(0) = (IntX.commutatore.l1h.valore * 256 + IntX.commutatore.l1.valore) * MoltLevelInd
        array_levels(1) = (IntX.commutatore.l2h.valore * 256 + IntX.commutatore.l2.valore) * MoltLevelInd
        array_levels(2) = (IntX.commutatore.l3h.valore * 256 + IntX.commutatore.l3.valore) * MoltLevelInd
        array_levels(3) = (IntX.commutatore.l4h.valore * 256 + IntX.commutatore.l4.valore) * MoltLevelInd
        'Riduttore della pressione	[reducer]
        Try
            ' Seven characters. Positions 5 and 6 fill fields of IntX.pressione and
            ' IntX.iniettore_gas, and position 7 is a high byte read with myascs0. SalvaConfig
            ' must keep exactly this order.
            s = ReadParam(Filestring, "reducer")
            IntX.riduttore.Map_minimo.valore = IntX.myasc(Mid(s, 1, 1))
            IntX.riduttore.Map_massimo.valore = IntX.myasc(Mid(s, 2, 1))
            IntX.riduttore.PGas_minimo.valore = IntX.myasc(Mid(s, 3, 1))
            IntX.riduttore.PGas_massimo.valore = IntX.myasc(Mid(s, 4, 1))
            IntX.pressione.DivisorePgas.valore = IntX.myasc(Mid(s, 5, 1))
            IntX.iniettore_gas.InjStrat.valore = IntX.myasc(Mid(s, 6, 1))
            IntX.riduttore.PGas_massimoH.valore = IntX.myascs0(Mid(s, 7, 1))
            Flag_Riduttore = True
        Catch
        End Try

        'Segnalatore acustico avvisi 	[acoust]
        Try
            ' Positions 1 and 2 are booleans, which SalvaConfig writes as 255 or 1. Positions 7 to
            ' 14 are stored one above the real value, because SalvaConfig adds 1 before writing,
            ' so each is reduced by 1 here. For example, a value of 0 is written as 1 and reads
            ' back as 0.
            s = ReadParam(Filestring, "acoust")
            IntX.commutatore.SuppAcustico = ConvToBool(IntX.myasc(Mid(s, 1, 1)))
            IntX.commutatore.SuppPolit = ConvToBool(IntX.myasc(Mid(s, 2, 1)))
            IntX.commutatore.AvvisoAcustico1_Lung0.valore = IntX.myasc(Mid(s, 3, 1))
            IntX.commutatore.AvvisoAcustico1_Lung1.valore = IntX.myasc(Mid(s, 4, 1))
            IntX.commutatore.AvvisoAcustico2_Lung0.valore = IntX.myasc(Mid(s, 5, 1))
            IntX.commutatore.AvvisoAcustico2_Lung1.valore = IntX.myasc(Mid(s, 6, 1))
            IntX.commutatore.AvvisoPassaggioGas.valore = IntX.myasc(Mid(s, 7, 1)) - 1
            IntX.commutatore.AvvisoPassaggioBenzina.valore = IntX.myasc(Mid(s, 8, 1)) - 1
            IntX.commutatore.AvvisoCommutazioneAvv.valore = IntX.myasc(Mid(s, 9, 1)) - 1
            IntX.commutatore.AvvisoSpegnimentoMotore.valore = IntX.myasc(Mid(s, 10, 1)) - 1
            IntX.commutatore.AvvisoAutocommutazione.valore = IntX.myasc(Mid(s, 11, 1)) - 1
            IntX.commutatore.AvvisoErroriRilevati.valore = IntX.myasc(Mid(s, 12, 1)) - 1
            IntX.commutatore.AvvisoRiserva.valore = IntX.myasc(Mid(s, 13, 1)) - 1
            line = IntX.myasc(Mid(s, 14, 1)) - 1
            IntX.commutatore.EventiAvvisi.valore = IntX.myasc(Mid(s, 14, 1)) - 1
            ' OpzioniUtente was already set from the switch section. This later read overwrites
            ' it, so the acoust copy wins when both sections are present.
            IntX.commutatore.OpzioniUtente.valore = IntX.myasc(Mid(s, 15, 1))
            ' EventiAvvisi is a seven-bit mask, checked from the highest bit down and subtracting
            ' each bit once it matches. For example, 65 sets the gas-passage flag (64), leaves 1,
            ' and then sets the reserve flag, while the five in between become False. CByte throws
            ' for a value outside 0 to 255. In that case none of the seven booleans change, and
            ' Flag_Segnalatore_acustico stays False.
            n = CByte(IntX.commutatore.EventiAvvisi.valore)
            If n >= 64 Then
                IntX.commutatore.EventoAvvisoPassaggioGas = True
                n -= 64
            Else
                IntX.commutatore.EventoAvvisoPassaggioGas = False
            End If
            If n >= 32 Then
                IntX.commutatore.EventoAvvisoPassaggioBenzina = True
                n -= 32
            Else
                IntX.commutatore.EventoAvvisoPassaggioBenzina = False
            End If

            If n >= 16 Then
                IntX.commutatore.EventoAvvisoCommutazioneAvv = True
                n -= 16
            Else
                IntX.commutatore.EventoAvvisoCommutazioneAvv = False
            End If

            If n >= 8 Then
                IntX.commutatore.EventoAvvisoSpegnimentoMotore = True
                n -= 8
            Else
                IntX.commutatore.EventoAvvisoSpegnimentoMotore = False
            End If

            If n >= 4 Then
                IntX.commutatore.EventoAvvisoAutocommutazione = True
                n -= 4
            Else
                IntX.commutatore.EventoAvvisoAutocommutazione = False
            End If

            If n >= 2 Then
                IntX.commutatore.EventoAvvisoErroriRilevati = True
                n -= 2
            Else
                IntX.commutatore.EventoAvvisoErroriRilevati = False
            End If

            If n >= 1 Then
                IntX.commutatore.EventoAvvisoRiserva = True
                n -= 1
            Else
                IntX.commutatore.EventoAvvisoRiserva = False
            End If
            Flag_Segnalatore_acustico = True

        Catch
        End Try

        'Iniettore gas	[injector]
        Try
            ' Seven characters for the gas injector, in SalvaConfig's order.
            s = ReadParam(Filestring, "injector")
            IntX.iniettore_gas.pwm_freq.valore = IntX.myasc(Mid(s, 1, 1))
            IntX.iniettore_gas.duty_cycle.valore = IntX.myasc(Mid(s, 2, 1))
            IntX.iniettore_gas.tempo_speed_up.valore = IntX.myasc(Mid(s, 3, 1))
            IntX.iniettore_gas.Offset.valore = IntX.myasc(Mid(s, 4, 1))
            IntX.iniettore_gas.Res_min.valore = IntX.myasc(Mid(s, 5, 1))
            IntX.iniettore_gas.Res_max.valore = IntX.myasc(Mid(s, 6, 1))
            IntX.iniettore_gas.RispApertura.valore = IntX.myasc(Mid(s, 7, 1))
            Flag_Iniettore_gas = True
        Catch
        End Try

        'Calibrazione iniettore benzina [calibration]
        Try
            ' Two characters for the petrol injector calibration.
            s = ReadParam(Filestring, "calibration")
            IntX.iniettore_benzina.Tinj_Minimo.valore = IntX.myasc(Mid(s, 1, 1))
            IntX.iniettore_benzina.Tinj_Reg.valore = IntX.myasc(Mid(s, 2, 1))
            Flag_Calibratura = True
        Catch
        End Try

        'Canalizzatore	[channels]
        Try
            ' Twenty-three characters: the count of configured channels, eight petrol channels,
            ' eight gas channels, the number of channels, XPtres, the RPM source and three RPMdiv
            ' bytes. The RPMdiv bytes may have been replaced by SalvaConfig's fixed triples before
            ' they were saved.
            s = ReadParam(Filestring, "channels")
            IntX.ECU.canali_impostati.valore = IntX.myasc(Mid(s, 1, 1))
            IntX.iniettore_benzina.Canale1.valore = IntX.myasc(Mid(s, 2, 1))
            IntX.iniettore_benzina.Canale2.valore = IntX.myasc(Mid(s, 3, 1))
            IntX.iniettore_benzina.Canale3.valore = IntX.myasc(Mid(s, 4, 1))
            IntX.iniettore_benzina.Canale4.valore = IntX.myasc(Mid(s, 5, 1))
            IntX.iniettore_benzina.Canale5.valore = IntX.myasc(Mid(s, 6, 1))
            IntX.iniettore_benzina.Canale6.valore = IntX.myasc(Mid(s, 7, 1))
            IntX.iniettore_benzina.Canale7.valore = IntX.myasc(Mid(s, 8, 1))
            IntX.iniettore_benzina.Canale8.valore = IntX.myasc(Mid(s, 9, 1))
            IntX.iniettore_gas.Canale1.valore = IntX.myasc(Mid(s, 10, 1))
            IntX.iniettore_gas.Canale2.valore = IntX.myasc(Mid(s, 11, 1))
            IntX.iniettore_gas.Canale3.valore = IntX.myasc(Mid(s, 12, 1))
            IntX.iniettore_gas.Canale4.valore = IntX.myasc(Mid(s, 13, 1))
            IntX.iniettore_gas.Canale5.valore = IntX.myasc(Mid(s, 14, 1))
            IntX.iniettore_gas.Canale6.valore = IntX.myasc(Mid(s, 15, 1))
            IntX.iniettore_gas.Canale7.valore = IntX.myasc(Mid(s, 16, 1))
            IntX.iniettore_gas.Canale8.valore = IntX.myasc(Mid(s, 17, 1))
            IntX.ECU.numero_canali.valore = IntX.myasc(Mid(s, 18, 1))
            IntX.iniettore_benzina.XPtres.valore = IntX.myasc(Mid(s, 19, 1))
            IntX.iniettore_benzina.RPMSource.valore = IntX.myasc(Mid(s, 20, 1))
            IntX.iniettore_benzina.RPMdiv0.valore = IntX.myasc(Mid(s, 21, 1))
            IntX.iniettore_benzina.RPMdiv1.valore = IntX.myasc(Mid(s, 22, 1))
            IntX.iniettore_benzina.RPMdiv2.valore = IntX.myasc(Mid(s, 23, 1))
            Flag_Canalizzatore = True
        Catch
        End Try

        Try
            ' 271 characters with no leading pad, so entry i is at position i + 1. This matches
            ' SalvaConfig, which starts this section with an empty string.
            s = ReadParam(Filestring, "basemap")
            For i = 0 To 270
                IntX.array_mappa_base_gas(i + 0) = IntX.myasc(Mid(s, i + 1, 1))
            Next i
            Flag_Mappabase = True
        Catch
        End Try
        Try
            ' This first injpar read sets no flag. The same section is read again further down,
            ' and that second read sets Flag_Parametri_elab_mappa.
            s = ReadParam(Filestring, "injpar")
            IntX.iniettore_gas.Offset_time.valore = IntX.myasc(Mid(s, 1, 1))
            IntX.iniettore_gas.Gain.valore = IntX.myasc(Mid(s, 2, 1))
        Catch
        End Try

        Try
            ' Four 16-character edit-point sections with no leading pad, so entry i is at position
            ' i + 1. They share one Try, so a failure in one section stops the sections after it
            ' in this block, but not the ones before it.
            s = ReadParam(Filestring, "tjmep")
            For i = 0 To 15
                IntX.MapEditPoints(i + 0) = IntX.myasc(Mid(s, i + 1, 1))
            Next
            s = ReadParam(Filestring, "rpmmep")
            For i = 0 To 15
                IntX.MapEditPointsRPM(i + 0) = IntX.myasc(Mid(s, i + 1, 1))
            Next
            s = ReadParam(Filestring, "mmep")
            For i = 0 To 15
                IntX.MapEditPointsMAP(i + 0) = IntX.myasc(Mid(s, i + 1, 1))
            Next
            s = ReadParam(Filestring, "dfep")
            For i = 0 To 15
                IntX.MapEditPointsDRIFT(i + 0) = IntX.myasc(Mid(s, i + 1, 1))
            Next
        Catch
        End Try

        Try
            ' The four interpolation tables each take 24 entries from position 2 onward, because
            ' SalvaConfig starts these sections with a space.
            s = ReadParam(Filestring, "intrpm")
            For i = 0 To 23
                array_IRPM(i + 0) = IntX.myasc(Mid(s, i + 2, 1))
            Next i
            Flag_Int_RPM = True
        Catch
        End Try
        Try
            s = ReadParam(Filestring, "intpgas")
            For i = 0 To 23
                array_IPG(i + 0) = IntX.myasc(Mid(s, i + 2, 1))
            Next i
            Flag_Int_Press_Gas = True
        Catch
        End Try
        Try
            s = ReadParam(Filestring, "inttgas")
            For i = 0 To 23
                array_ITG(i + 0) = IntX.myasc(Mid(s, i + 2, 1))
            Next i
            Flag_Int_Temp_Gas = True
        Catch
        End Try
        Try
            s = ReadParam(Filestring, "intmap")
            For i = 0 To 23
                array_IMAP(i + 0) = IntX.myasc(Mid(s, i + 2, 1))
            Next i
            Flag_Int_Map = True
        Catch
        End Try

        'MAPPE DEI SENSORI ( non sono necessarie in modifica ma è meglio visualizzarle e basta ).

        Try
            ' Sensor tables hold 256 entries each, also after a leading space, so reading starts
            ' at position 2.
            s = ReadParam(Filestring, "stemp")
            Dim array_temp_tempo(255) As Char
            Dim maxp As Byte = 255
            For i = 0 To 255
                array_STEMP(i + 0) = IntX.myasc(Mid(s, i + 2, 1))
            Next i
            Flag_Sens_Temp = True
        Catch
        End Try

        Try
            s = ReadParam(Filestring, "stemppcb")
            Dim array_temp_tempo(255) As Char
            Dim maxp As Byte = 255
            For i = 0 To 255
                array_SBTEMP(i + 0) = IntX.myasc(Mid(s, i + 2, 1))
            Next i
            Flag_Sens_Temp_PCB = True
        Catch
        End Try

        Try
            s = ReadParam(Filestring, "smap")
            ' The whole array is zeroed before the fill. If decoding stops partway, the entries
            ' after that point hold 0 rather than values from an earlier load.
            Array.Clear(array_SMAP, 0, 256)
            For i = 0 To 255
                array_SMAP(i + 0) = IntX.myasc(Mid(s, i + 2, 1))
            Next i
            Flag_Sens_Press_Map = True
        Catch
        End Try
        Try
            ' spgas holds the low bytes and spgash the high bytes, and SalvaConfig writes them as
            ' two separate sections. The high part has its own inner Try, so a file without spgash
            ' keeps low-byte values and still sets the flag. For example, low 44 and high 1
            ' combine to 44 + 1 * 256 = 300.
            s = ReadParam(Filestring, "spgas")
            line = Len(s)
            For i = 0 To 255
                array_SPG(i + 0) = IntX.myasc(Mid(s, i + 2, 1))
            Next i
            Try
                s = ReadParam(Filestring, "spgash")
                line = Len(s)
                For i = 0 To 255
                    array_SPG(i + 0) += IntX.myasc(Mid(s, i + 2, 1)) * 256
                Next i
            Catch
            End Try
            Flag_Sens_Press_Gas = True
        Catch
        End Try

        Try
            ' This section is read only when MatrixIntFlag is on. VB compares Nothing equal to an
            ' empty string, so a missing or empty intmaprpm section goes to the Else branch, which
            ' rebuilds the matrix from the IRPM and IMAP tables.
            s = ReadParam(Filestring, "intmaprpm")
            If MatrixIntFlag = True Then
                If s <> Nothing Then

                    For i = 0 To 23
                        For n = 0 To 23
                            ' Cells are stored row by row after the space pad, so cell (i, n) is
                            ' at position i * 24 + n + 2; cell (1, 0), for instance, is at 26. The
                            ' value 255 is kept as is, and every other value is shifted down by
                            ' 128, so 118 becomes -10.
                            MatrixIntBK(i, n) = IntX.myasc(Mid(s, (i * 24) + n + 2, 1))
                            If MatrixIntBK(i, n) <> 255 Then MatrixIntBK(i, n) -= 128
                        Next n
                    Next i
                    Flag_IntMatrix = True
                Else
                    ' Both tables' first entries are forced to 128 (an offset of 0) because corner
                    ' cell (0, 23) is written twice: by the row loop from array_IRPM(0) and by the
                    ' column loop from array_IMAP(0). Row 0 takes IRPM in reverse order (n = 23
                    ' uses IRPM(0), n = 0 uses IRPM(23)), and column 23 takes IMAP. Each value
                    ' goes to both the form's grid and MatrixIntBK.
                    array_IRPM(0) = 128
                    array_IMAP(0) = 128
                    For n = 23 To 0 Step -1
                        MatrixIntFrm.MatrixTrim1.IntMatrix(0, n) = (array_IRPM(23 - n) - 128)
                        MatrixIntBK(0, n) = (array_IRPM(23 - n) - 128)
                    Next n
                    For i = 0 To 23
                        MatrixIntFrm.MatrixTrim1.IntMatrix(i, 23) = (array_IMAP(i) - 128)
                        MatrixIntBK(i, 23) = (array_IMAP(i) - 128)
                    Next i
                    ' Every other cell is the sum of its row's RPM offset and its column's map
                    ' offset, clamped to plus or minus 50. For example, IRPM 140 and IMAP 160 give
                    ' 12 + 32 = 44. IRPM 170 and IMAP 150 give 42 + 22 = 64, which is clamped to
                    ' 50.
                    For n = 22 To 0 Step -1
                        For i = 1 To 23
                            Dim tmp As Integer = (array_IRPM(23 - n) - 128) + (array_IMAP(i) - 128)
                            If tmp > 50 Then tmp = 50
                            If tmp < -50 Then tmp = -50
                            MatrixIntFrm.MatrixTrim1.IntMatrix(i, n) = tmp
                            MatrixIntBK(i, n) = tmp
                        Next i
                    Next n
                    Flag_IntMatrix = True
                End If
            End If
        Catch
        End Try

        '--------------------------------------------------------------
        Try
            ' Same decoding as the earlier injpar read. This one is the read that sets
            ' Flag_Parametri_elab_mappa.
            s = ReadParam(Filestring, "injpar")
            IntX.iniettore_gas.Offset_time.valore = IntX.myasc(Mid(s, 1, 1))
            IntX.iniettore_gas.Gain.valore = IntX.myasc(Mid(s, 2, 1))
            Flag_Parametri_elab_mappa = True
        Catch
        End Try

        Try
            ' Owner and vehicle text is stored verbatim between tags. ReadParam catches its own
            ' errors and returns Nothing for a missing tag, so an absent field becomes Nothing
            ' instead of stopping the other fields.
            targa = ReadParam(Filestring, "plaque")
            nomepropriet = ReadParam(Filestring, "ownernam")
            cognomepropriet = ReadParam(Filestring, "ownersur")
            indirizzopropriet = ReadParam(Filestring, "owneradd")
            cfpiva = ReadParam(Filestring, "owncfvat")
            ntel = ReadParam(Filestring, "ownphonum")
            email = ReadParam(Filestring, "ownemail")
            IDECU = ReadParam(Filestring, "idecu")
            noteecu = ReadParam(Filestring, "noteecu")
            Datacoll = ReadParam(Filestring, "datecoll")
            installat = ReadParam(Filestring, "installat")
            datinstall = ReadParam(Filestring, "dateinstall")
            ECUVers = ReadParam(Filestring, "ecuvers")
            Collaudat = ReadParam(Filestring, "collaudat")
            marca = ReadParam(Filestring, "brand")
            modello = ReadParam(Filestring, "model")
            versione = ReadParam(Filestring, "version")
            interventi = ReadParam(Filestring, "interv")
        Catch
        End Try

        Try
            ' A space (32) means 0, because WriteParamInString once wrote Int32 zero as a space.
            ' Any exception here marks the type as 255.
            s = ReadParam(Filestring, "ecutype")
            If IntX.myasc(Mid(s, 1, 1)) = 32 Then
                IntX.ECU.ECU_type.valore = 0
            Else
                IntX.ECU.ECU_type.valore = IntX.myasc(Mid(s, 1, 1))
            End If
        Catch
            IntX.ECU.ECU_type.valore = 255
        End Try

        Try
            ' One character, read into the PSIRPM value of IntX.iniettore_gas.
            s = ReadParam(Filestring, "psirpm")
            IntX.iniettore_gas.PSIRPM.valore = IntX.myasc(Mid(s, 1, 1))
        Catch
        End Try
        ' No Try is needed because ReadParam handles its own errors. XLCVERSION is True only when
        ' the XLC section exists and is not empty, since Nothing and an empty string compare
        ' equal.
        s = ReadParam(Filestring, "XLC")
        If s = Nothing Then XLCVERSION = False Else XLCVERSION = True

        sr.Close()
        sr = Nothing

    End Sub
    ''' <summary>
    ''' Loads only the base gas map from a configuration file. It uses the same four-line skip and
    ''' 271-character layout as ApriConfig and touches no other flag or value.
    ''' </summary>
    Public Sub Apri_Sola_Mappa(ByVal file As String)
        Dim sr As New IO.StreamReader(file)
        Flag_Mappabase = False

        Dim Filestring As String
        Dim i As Integer
        Dim s As String = sr.ReadLine
        s = sr.ReadLine
        s = sr.ReadLine
        s = sr.ReadLine
        Filestring = New String(sr.ReadToEnd.ToCharArray)

        Try
            'Riceviamo la mappa del gas da inviare...

            s = ReadParam(Filestring, "basemap")

            For i = 0 To 270
                IntX.array_mappa_base_gas(i + 0) = IntX.myasc(Mid(s, i + 1, 1))
            Next
            Flag_Mappabase = True
        Catch
        End Try

        sr.Close()
    End Sub
    ''' <summary>
    ''' Writes the complete configuration. Within each section, the order of the WriteParamInString
    ''' calls is the position contract that ApriConfig decodes. Saving also changes shared state:
    ''' EventiAvvisi is rebuilt, and the RPMdiv bytes may be replaced.
    ''' </summary>
    Public Sub SalvaConfig(ByVal file As String)
        Dim Filestring As String
        Dim appo As Integer
        Dim i, z, k, buff0, j, g, n As Integer

        ' Creates the target folder when it is missing so that the StreamWriter can open the file.
        ' The StreamWriter then replaces any existing file at that path.
        If Not System.IO.Directory.Exists(System.IO.Path.GetDirectoryName(file)) Then MkDir(System.IO.Path.GetDirectoryName(file))
        Dim sr As New IO.StreamWriter(file)

        ' Eight header lines. ApriConfig skips only the first four.
        sr.WriteLine(VarApp.nome_applicazione & " - Configuration File Generator")
        sr.WriteLine(file)
        sr.WriteLine(VarApp.versione)
        sr.WriteLine(utente)
        sr.WriteLine(My.Computer.Name) 'Nome del computer
        sr.WriteLine(My.User.Name) 'Nome dell'utente di Windows
        sr.WriteLine(Format(Now(), "dd/MM/yyyy"))
        sr.WriteLine(Format(Now(), "HH:mm:ss"))
        Filestring = ""

        'Commutatore & macro	[switch]
        Filestring = WriteParamInString(Filestring, IntX.commutatore.tcomm.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.tacomm.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.pcommup.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.pcommdo.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.lowpcomm.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.F1.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.F2.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.F3.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.F4.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.OpzioniUtente.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.OpzioniUtente2.valore)
        ' WriteParam wraps each section in its tags, and WriteLine puts each section on its own
        ' line.
        sr.WriteLine(WriteParam("switch", Filestring))

        'Indicatore digitale di marcia	[levind]
        Filestring = ""
        ' 255 marks True, and any other value reads back as False. ApriConfig tests for exactly
        ' 255.
        If IntX.commutatore.SLPu100 Then
            appo = 255
        Else
            appo = 1
        End If
        Filestring = WriteParamInString(Filestring, IntX.commutatore.l1.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.l2.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.l3.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.l4.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.levelspeed.valore)
        Filestring = WriteParamInString(Filestring, appo)
        sr.WriteLine(WriteParam("levind", Filestring))

        'Indicatore digitale di marcia	[levindH]
        Filestring = ""
        ' levindH is always written. When ApriConfig reads a file from this writer, it therefore
        ' combines high and low bytes with a multiplier of 1.
        Filestring = WriteParamInString(Filestring, IntX.commutatore.l1h.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.l2h.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.l3h.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.l4h.valore)
        sr.WriteLine(WriteParam("levindH", Filestring))

        'Riduttore della pressione	[reducer]
        Filestring = ""
        Filestring = WriteParamInString(Filestring, IntX.riduttore.Map_minimo.valore)
        Filestring = WriteParamInString(Filestring, IntX.riduttore.Map_massimo.valore)
        Filestring = WriteParamInString(Filestring, IntX.riduttore.PGas_minimo.valore)
        Filestring = WriteParamInString(Filestring, IntX.riduttore.PGas_massimo.valore)
        Filestring = WriteParamInString(Filestring, IntX.pressione.DivisorePgas.valore)
        ' InjStrat uses the A0 variant. If Chr cannot convert the value, the exception leaves
        ' SalvaConfig instead of the character being dropped, so the following PGas_massimoH never
        ' shifts into its position.
        Filestring = WriteParamInStringA0(Filestring, IntX.iniettore_gas.InjStrat.valore)
        Filestring = WriteParamInString(Filestring, IntX.riduttore.PGas_massimoH.valore)
        sr.WriteLine(WriteParam("reducer", Filestring))


        'Segnalatore acustico avvisi 	[acoust]
        Filestring = ""
        ' Booleans are written as Chr(255) or Chr(1), never as Chr(0).
        Filestring = WriteParamInString(Filestring, IntX.commutatore.SuppAcustico)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.SuppPolit)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoAcustico1_Lung0.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoAcustico1_Lung1.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoAcustico2_Lung0.valore)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoAcustico2_Lung1.valore)
        ' Positions 7 to 14 are written one above their value, and ApriConfig subtracts the 1
        ' again. For example, 0 is written as Chr(1).
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoPassaggioGas.valore + 1)
        j = IntX.commutatore.AvvisoPassaggioGas.valore
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoPassaggioBenzina.valore + 1)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoCommutazioneAvv.valore + 1)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoSpegnimentoMotore.valore + 1)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoAutocommutazione.valore + 1)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoErroriRilevati.valore + 1)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.AvvisoRiserva.valore + 1)
        ' The mask is rebuilt from the seven booleans and stored back into IntX, so the booleans,
        ' not any earlier EventiAvvisi value, decide what is saved. For example, the gas-passage
        ' and reserve flags alone give 64 + 1 = 65, which is written as 66.
        n = 0
        If IntX.commutatore.EventoAvvisoPassaggioGas Then n += 64
        If IntX.commutatore.EventoAvvisoPassaggioBenzina Then n += 32
        If IntX.commutatore.EventoAvvisoCommutazioneAvv Then n += 16
        If IntX.commutatore.EventoAvvisoSpegnimentoMotore Then n += 8
        If IntX.commutatore.EventoAvvisoAutocommutazione Then n += 4
        If IntX.commutatore.EventoAvvisoErroriRilevati Then n += 2
        If IntX.commutatore.EventoAvvisoRiserva Then n += 1
        IntX.commutatore.EventiAvvisi.valore = n
        k = IntX.commutatore.EventiAvvisi.valore
        Filestring = WriteParamInString(Filestring, IntX.commutatore.EventiAvvisi.valore + 1)
        Filestring = WriteParamInString(Filestring, IntX.commutatore.OpzioniUtente.valore + 0)
        sr.WriteLine(WriteParam("acoust", Filestring))

        'Iniettore gas	[injector]
        Filestring = ""

        '************************************************
        '		INIETTORE GAS
        '************************************************

        'Traduco e storo le informazioni relative all'iniettore del gas:
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.pwm_freq.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.duty_cycle.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.tempo_speed_up.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Offset.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Res_min.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Res_max.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.RispApertura.valore)
        ' Seven gas-injector values, in the order ApriConfig reads them.
        sr.WriteLine(WriteParam("injector", Filestring))

        'Calibrazione iniettore benzina [calibration]
        '************************************************
        '		CALIBRAZIONE INIETTORI
        '************************************************
        Filestring = ""

        'Traduco e storo le informazioni relative all'iniettore della benzina:
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.Tinj_Minimo.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.Tinj_Reg.valore)
        sr.WriteLine(WriteParam("calibration", Filestring))

        'Canalizzatore	[channels]
        Filestring = ""
        Filestring = WriteParamInString(Filestring, IntX.ECU.canali_impostati.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.Canale1.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.Canale2.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.Canale3.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.Canale4.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.Canale5.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.Canale6.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.Canale7.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.Canale8.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Canale1.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Canale2.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Canale3.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Canale4.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Canale5.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Canale6.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Canale7.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Canale8.valore)
        Filestring = WriteParamInString(Filestring, IntX.ECU.numero_canali.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.XPtres.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.RPMSource.valore)
        '*********************************

        If IntX.iniettore_benzina.RPMdiv1.valore = 0 And IntX.iniettore_benzina.RPMdiv2.valore = 0 Then
            buff0 = (IntX.iniettore_benzina.RPMdiv0.valore / 10000)
            g = IntX.iniettore_benzina.RPMdiv0.valore
            IntX.iniettore_benzina.RPMdiv0.valore = 128
            IntX.iniettore_benzina.RPMdiv1.valore = 79
            IntX.iniettore_benzina.RPMdiv2.valore = 18
            ' buff0 is an Integer, so the Double quotient is rounded to the nearest whole number,
            ' with ties going to the even number. For example, 600000 gives 60, which selects 192,
            ' 39, 9. A quotient matching none of the five cases keeps the defaults set just above,
            ' which are the same as case 120.
            Select Case buff0
                Case 120
                    IntX.iniettore_benzina.RPMdiv0.valore = 128
                    IntX.iniettore_benzina.RPMdiv1.valore = 79
                    IntX.iniettore_benzina.RPMdiv2.valore = 18
                Case 60
                    IntX.iniettore_benzina.RPMdiv0.valore = 192
                    IntX.iniettore_benzina.RPMdiv1.valore = 39
                    IntX.iniettore_benzina.RPMdiv2.valore = 9
                Case 30
                    IntX.iniettore_benzina.RPMdiv0.valore = 224
                    IntX.iniettore_benzina.RPMdiv1.valore = 147
                    IntX.iniettore_benzina.RPMdiv2.valore = 4
                Case 20
                    IntX.iniettore_benzina.RPMdiv0.valore = 64
                    IntX.iniettore_benzina.RPMdiv1.valore = 13
                    IntX.iniettore_benzina.RPMdiv2.valore = 3
                Case 15
                    IntX.iniettore_benzina.RPMdiv0.valore = 240
                    IntX.iniettore_benzina.RPMdiv1.valore = 73
                    IntX.iniettore_benzina.RPMdiv2.valore = 2
            End Select
        End If

        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.RPMdiv0.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.RPMdiv1.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_benzina.RPMdiv2.valore)
        '*********************************
        sr.WriteLine(WriteParam("channels", Filestring))
        'Mappa base	[basemap]
        Filestring = ""
        ' Chr(Val(...)) yields a Char, which WriteParamInString appends unchanged. Zero therefore
        ' goes into the file as Chr(0).
        For i = 0 To 270
            ' 271 entries with no leading pad. This matches ApriConfig, which reads from position
            ' i + 1.
            Filestring = WriteParamInString(Filestring, Chr(Val(IntX.array_mappa_base_gas(i + 0))))
        Next i
        sr.WriteLine(WriteParam("basemap", Filestring))

        'Parametri di revisione iniettore	[injpar]
        Filestring = ""
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Offset_time.valore)
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.Gain.valore)
        sr.WriteLine(WriteParam("injpar", Filestring))

        '----------------------------------------------------------------------------------
        '****************************************************
        '     	PUNTI DI EDIT DELLA MAPPA DEL GAS...
        '****************************************************
        Try
            ' The four edit-point sections are written inside one Try. The write order here does
            ' not need to match the read order, because ApriConfig finds each section by tag.
            Filestring = ""
            For i = 0 To 15
                Filestring = WriteParamInString(Filestring, Chr(Val(IntX.MapEditPoints(i + 0))))
            Next
            sr.WriteLine(WriteParam("tjmep", Filestring))
            Filestring = ""
            For i = 0 To 15
                Filestring = WriteParamInString(Filestring, Chr(Val(IntX.MapEditPointsMAP(i + 0))))
            Next
            sr.WriteLine(WriteParam("mmep", Filestring))

            Filestring = ""
            For i = 0 To 15
                Filestring = WriteParamInString(Filestring, Chr(Val(IntX.MapEditPointsRPM(i + 0))))
            Next
            sr.WriteLine(WriteParam("rpmmep", Filestring))

            Filestring = ""
            For i = 0 To 15
                Filestring = WriteParamInString(Filestring, Chr(Val(IntX.MapEditPointsDRIFT(i + 0))))
            Next
            sr.WriteLine(WriteParam("dfep", Filestring))
        Catch
        End Try
        '----------------------------------------------------------------------------------
        '********************************************************************************

        '********************************************************************************
        'TABELLA IRPM
        '********************************************************************************
        Filestring = " "
        If MatrixIntFlag Then
            For i = 0 To 23
                ' With MatrixIntFlag on, intrpm is row 0 of the matrix in reverse order plus 128,
                ' the inverse of ApriConfig's rebuild. For example, i = 0 writes cell (0, 23),
                ' which the rebuild fills from array_IRPM(0).
                Filestring = WriteParamInString(Filestring, Chr(Val(128 + MatrixIntBK(0, 23 - i))))
            Next i
            sr.WriteLine(WriteParam("intrpm", Filestring))
        Else
            For i = 0 To 23
                Filestring = WriteParamInString(Filestring, Chr(Val(0 + array_IRPM(i + 0))))
            Next i
            sr.WriteLine(WriteParam("intrpm", Filestring))
        End If
        '********************************************************************************
        'TABELLA IPG
        '********************************************************************************
        Filestring = " "
        ' IPG and ITG are always written from their arrays. These tables are never derived from
        ' the matrix.
        For i = 0 To 24
            Filestring = WriteParamInString(Filestring, Chr(Val(0 + array_IPG(i + 0))))
        Next i
        sr.WriteLine(WriteParam("intpgas", Filestring))
        '********************************************************************************
        'TABELLA ITG
        '********************************************************************************
        Filestring = " "
        For i = 0 To 24
            Filestring = WriteParamInString(Filestring, Chr(Val(0 + array_ITG(i + 0))))
        Next i
        sr.WriteLine(WriteParam("inttgas", Filestring))

        '********************************************************************************
        'TABELLA IMAP
        '********************************************************************************
        Filestring = " "
        If MatrixIntFlag Then
            For i = 0 To 23
                ' With MatrixIntFlag on, intmap is column 23 of the matrix plus 128, the inverse
                ' of the rebuild, which fills that column from array_IMAP.
                Filestring = WriteParamInString(Filestring, Chr(Val(128 + MatrixIntBK(i, 23))))
            Next i
            sr.WriteLine(WriteParam("intmap", Filestring))
        Else
            For i = 0 To 23
                Filestring = WriteParamInString(Filestring, Chr(Val(0 + array_IMAP(i + 0))))
            Next i
            sr.WriteLine(WriteParam("intmap", Filestring))
        End If

        ' And binds tighter than Or: the section is written when connected on that platform, or
        ' when offline with MatrixIntFlag set. The layout is 576 bytes, row by row, each plus 128 (a
        ' "P" cell, 255, as it is), after a space pad, matching the reader offset i * 24 + n + 2.
        If IntX.rs232_connection And IntX.platform = "Platform : oCtANe" Or Not IntX.rs232_connection And MatrixIntFlag Then
            Filestring = " "
            For i = 0 To 23
                For n = 0 To 23
                    ' For example, a cell of -10 is written as Chr(118) and ApriConfig reads it
                    ' back as 118 - 128 = -10.
                    Filestring = WriteParamInString(Filestring, Chr(MatrixIntBK(i, n) + IIf(MatrixIntBK(i, n) = 255, 0, 128)))
                Next n
            Next i
            sr.WriteLine(WriteParam("intmaprpm", Filestring))
        End If
        '********************************************************************************

        '********************************************************************************
        'MAPPE DEI SENSORI
        '********************************************************************************

        Filestring = " "
        ' The three sensor tables are written as 256 characters each after the space pad, the
        ' layout ApriConfig reads from position 2.
        For i = 0 To 255
            Filestring = WriteParamInString(Filestring, Chr(Val(array_STEMP(i + 0))))
        Next i
        sr.WriteLine(WriteParam("stemp", Filestring))

        Filestring = " "
        For i = 0 To 255
            Filestring = WriteParamInString(Filestring, Chr(Val(array_SBTEMP(i + 0))))
        Next i
        ' In debug mode, the encoded board-temperature string is shown before it is written.
        If IntX.DebugMode = True Then MsgBox(Filestring, MsgBoxStyle.Information, "Vettore Boardtemp..")
        sr.WriteLine(WriteParam("stemppcb", Filestring))

        Filestring = " "
        For i = 0 To 255
            Filestring = WriteParamInString(Filestring, Chr(Val(array_SMAP(i + 0))))
        Next i
        sr.WriteLine(WriteParam("smap", Filestring))

        Filestring = " "
        For i = 0 To 255
            ' Each value is split into a low byte (the remainder after dividing by 256), written
            ' here, and a high byte, written in spgash. For example, 300 becomes 44 here and 1
            ' below, and ApriConfig combines them again as 44 + 1 * 256.
            z = Val(array_SPG(i + 0) - Int(Val(array_SPG(i + 0)) / 256) * 256)
            Filestring = WriteParamInString(Filestring, Chr(z))
        Next i
        sr.WriteLine(WriteParam("spgas", Filestring))

        Filestring = " "
        For i = 0 To 255
            z = Int(Val(array_SPG(i + 0)) / 256)
            Filestring = WriteParamInString(Filestring, Chr(z))
        Next i
        sr.WriteLine(WriteParam("spgash", Filestring))

        ' Text fields are written verbatim between their tags, and ApriConfig reads them back by
        ' tag.
        sr.WriteLine(WriteParam("plaque", targa))
        sr.WriteLine(WriteParam("ownernam", nomepropriet))
        sr.WriteLine(WriteParam("ownersur", cognomepropriet))
        sr.WriteLine(WriteParam("owneradd", indirizzopropriet))
        sr.WriteLine(WriteParam("owncfvat", cfpiva))
        sr.WriteLine(WriteParam("ownphonum", ntel))
        sr.WriteLine(WriteParam("ownemail", email))
        sr.WriteLine(WriteParam("idecu", IDECU))
        sr.WriteLine(WriteParam("noteecu", noteecu))
        sr.WriteLine(WriteParam("datecoll", Datacoll))
        sr.WriteLine(WriteParam("installat", installat))
        sr.WriteLine(WriteParam("dateinstall", datinstall))
        sr.WriteLine(WriteParam("ecuvers", ECUVers))
        sr.WriteLine(WriteParam("collaudat", Collaudat))
        sr.WriteLine(WriteParam("brand", marca))
        sr.WriteLine(WriteParam("model", modello))
        sr.WriteLine(WriteParam("version", versione))
        sr.WriteLine(WriteParam("interv", interventi))
        ' These lines use a "value > label" form with no tags, so ReadParam cannot find them and
        ' ApriConfig does not read them back.
        sr.WriteLine(PetMinMap & " > MapMin")
        sr.WriteLine(PetMinInjTime & " > Inj@Min")
        sr.WriteLine(PetRegMap & " > MapReg")
        sr.WriteLine(PetRegInjTime & " > Inj@Reg")
        sr.WriteLine(GasRegRef & " > GasRegRef")
        sr.WriteLine(GasRegInjTime & " > GasRegInj")
        sr.WriteLine(GasRegInt & " > GasRegInt")
        sr.WriteLine(GasMinRef & " > GasMinRef")
        sr.WriteLine(GasMinInjTime & " > GasMinInj")
        sr.WriteLine(GasMinInt & " > GasMinInt")
        sr.WriteLine(GasPGas & " > Press.Gas")
        sr.WriteLine(PetMinRPM & " > RPM@Min")

        Filestring = ""
        Filestring = ""
        ' One character, read back by ApriConfig from the psirpm section.
        Filestring = WriteParamInString(Filestring, IntX.iniettore_gas.PSIRPM.valore)
        sr.WriteLine(WriteParam("psirpm", Filestring))

        ' ApriConfig sets XLCVERSION from whether this section is present and non-empty. The text
        ' inside it is not checked.
        sr.WriteLine(WriteParam("XLC", "1.0"))

        sr.Close()
        sr = Nothing
    End Sub
    ''' <summary>
    ''' Returns the text between the first [target] and the first [/target] after it.
    ''' CompareMethod.Text makes the tag match ignore case. The brackets keep "intmap" from matching
    ''' inside "[intmaprpm]". If the opening tag is missing, lines has a single element, lines(1)
    ''' throws, the Catch swallows the error and the function returns Nothing. If only the closing
    ''' tag is missing, everything after the opening tag is returned.
    ''' </summary>
    Public Function ReadParam(ByVal stringa As String, ByVal target As String) As String
        Try
            Dim line() As String
            Dim lines() As String
            lines = Split(stringa, "[" & target & "]", 2, CompareMethod.Text)
            line = Split(lines(1), "[/" & target & "]", 2, CompareMethod.Text)
            Return line(0)
        Catch
        End Try

    End Function
    ''' <summary>
    ''' The inverse of ReadParam: it wraps the value as [target]value[/target].
    ''' </summary>
    Public Function WriteParam(ByVal target As String, ByVal val As String) As String
        Return "[" & target & "]" & val & "[/" & target & "]"
    End Function
    ''' <summary>
    ''' Value types are decided at run time because the parameters are untyped. Boolean becomes
    ''' Chr(255) or Chr(1), Char is appended as is, and Int32 zero becomes Chr(0). Any other value
    ''' goes through Chr. If Chr fails for an Int32, nothing is appended and every later byte in the
    ''' section moves one position left.
    ''' </summary>
    Public Function WriteParamInString(ByVal stringa, ByVal value) As String
        Dim tipo As String
        ' GetType().Name gives the runtime type of the boxed argument, for example Int32 for an
        ' Integer or Char for the result of Chr. This name selects the branch below.
        tipo = value.GetType().Name
        Select Case tipo
            Case "Boolean"
                If value = True Then
                    stringa &= Chr(255)
                Else
                    stringa &= Chr(1)
                End If
            Case "Char"
                stringa &= value
            Case "Int32"
                ' Int32 zero is appended directly as Chr(0). Other Int32 values go through Chr
                ' inside a Try.
                If value = 0 Then
                    stringa &= Chr(0)
                Else
                    Try
                        stringa &= Chr(value)
                    Catch
                        Dim z = 0
                    End Try
                End If
            Case Else
                ' Values of any other type, such as Byte or Short, go straight to Chr with no
                ' Catch, so a failure here propagates to the caller.
                stringa &= Chr(value)
        End Select
        Return stringa
    End Function
    ''' <summary>
    ''' Same as WriteParamInString, except that a value Chr cannot take throws.
    ''' </summary>
    Public Function WriteParamInStringA0(ByVal stringa, ByVal value) As String
        Dim tipo As String
        tipo = value.GetType().Name
        Select Case tipo
            Case "Boolean"
                If value = True Then
                    stringa &= Chr(255)
                Else
                    stringa &= Chr(1)
                End If
            Case "Char"
                stringa &= value
            Case "Int32"
                ' There is no zero case and no Catch here. Chr(0) gives the same character as the
                ' zero branch of WriteParamInString, so only a value that Chr rejects behaves
                ' differently.
                stringa &= Chr(value)
            Case Else
                stringa &= Chr(value)
        End Select
        Return stringa
    End Function
End Module

Partial Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    Friend WithEvents Comboinj As System.Windows.Forms.ComboBox
    Friend WithEvents TSU As System.Windows.Forms.ComboBox
    Friend WithEvents DC As System.Windows.Forms.ComboBox
    Friend WithEvents FRQ As System.Windows.Forms.ComboBox
    Friend WithEvents inj_PWM As System.Windows.Forms.CheckBox
    Friend WithEvents Labelslv As System.Windows.Forms.Label
    Friend WithEvents Labelpic1 As System.Windows.Forms.Label
    Friend WithEvents Labelpic2 As System.Windows.Forms.Label
    Friend WithEvents Sliv1 As System.Windows.Forms.TextBox
    Friend WithEvents Sliv2 As System.Windows.Forms.TextBox
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents CheckBox16 As System.Windows.Forms.CheckBox
    Friend WithEvents velox_sign As System.Windows.Forms.NumericUpDown

    Private ICBEventLocker As Boolean

    ''' <summary>
    ''' apri il file .slv specificato in OpenFile.FileName
    ''' </summary>
    Friend Sub aprisl()
        Dim dummy1 As Integer
        Dim dummy2, dummy3 As Integer
        Dim dummy4 As Integer
        Dim dummy6 As Byte
        Try
            Dim reader As New System.IO.StreamReader(OpenFile.FileName)
            Dim line As String
            ' Skip first lines
            line = reader.ReadLine
            line = reader.ReadLine
            line = reader.ReadLine
            line = reader.ReadLine
            Dim zoom As Integer
            zoom = 1000
            ' The four lines read above are the header salvasl writes (application name, file
            ' name, date, time). This fifth line is the record with one character per value.
            line = reader.ReadLine
            Try
                zoom = 1
                ' Each level is its character code times An_unit divided by 1000, the inverse of
                ' salvasl. For example, code 50 with An_unit 20 shows 50*20/1000 = 1.0.
                Sliv1.Text = Format(((IntX.myasc(Mid(line, 1, 1)) * An_unit) / 1000), "0.0")
                Sliv2.Text = Format(((IntX.myasc(Mid(line, 2, 1)) * An_unit) / 1000), "0.0")
                Sliv3.Text = Format(((IntX.myasc(Mid(line, 3, 1)) * An_unit) / 1000), "0.0")
                Sliv4.Text = Format(((IntX.myasc(Mid(line, 4, 1)) * An_unit) / 1000), "0.0")
                velox_sign.Value = IntX.myasc(Mid(line, 5, 1))
                ' salvasl writes 1 for Centpu and 0 otherwise. Any code other than 1 selects
                ' Normpu.
                If IntX.myasc(Mid(line, 6, 1)) = 1 Then
                    Centpu.Checked = True
                    Normpu.Checked = False
                Else
                    Centpu.Checked = False
                    Normpu.Checked = True
                End If
                ' zoom is 1 here, so these values are code times An_unit without the division by
                ' 1000. They reach array_levels only if no second record replaces them.
                dummy1 = ((IntX.myasc(Mid(line, 1, 1)) * An_unit) / zoom)
                dummy2 = ((IntX.myasc(Mid(line, 2, 1)) * An_unit) / zoom)
                dummy3 = ((IntX.myasc(Mid(line, 3, 1)) * An_unit) / zoom)
                dummy4 = ((IntX.myasc(Mid(line, 4, 1)) * An_unit) / zoom)
                dummy6 = IntX.myasc(Mid(line, 6, 1))

            Catch
                ' A failure in the first record closes the file and returns early. array_levels
                ' and the pull-up label then keep their earlier values.
                reader.Close()
                Exit Sub
            End Try

            line = reader.ReadLine
            ' The optional second record holds two characters per level, high byte first. For
            ' example, codes 3 and 232 give 3*256+232 = 1000, shown as 1.00. A failure here is
            ' ignored, which can leave only some levels replaced.
            If line <> "" Then
                Try
                    dummy1 = ((((IntX.myasc(Mid(line, 1, 1)) * 256) + IntX.myasc(Mid(line, 2, 1))) / zoom))
                    dummy2 = ((((IntX.myasc(Mid(line, 3, 1)) * 256) + IntX.myasc(Mid(line, 4, 1))) / zoom))
                    dummy3 = ((((IntX.myasc(Mid(line, 5, 1)) * 256) + IntX.myasc(Mid(line, 6, 1))) / zoom))
                    dummy4 = ((((IntX.myasc(Mid(line, 7, 1)) * 256) + IntX.myasc(Mid(line, 8, 1))) / zoom))
                    Sliv1.Text = Format(dummy1 / 1000, "0.00")
                    Sliv2.Text = Format(dummy2 / 1000, "0.00")
                    Sliv3.Text = Format(dummy3 / 1000, "0.00")
                    Sliv4.Text = Format(dummy4 / 1000, "0.00")
                Catch er As Exception
                End Try
            End If
            reader.Close()
            reader = Nothing
            AggiornaRpullup()
            array_levels(0) = dummy1
            array_levels(1) = dummy2
            array_levels(2) = dummy3
            array_levels(3) = dummy4
            ' Any nonzero pull-up code is stored as 1.
            If dummy6 = 0 Then
                array_levels(4) = 0
            Else
                array_levels(4) = 1
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' read injector data
    ''' </summary>
    Friend Sub get_injector_param()
        Dim arraystr As String
        Dim j As Integer
        ' In the "pet" state, command 101 is set and the code waits 2500 before reading.
        If IntX.commutatore.DescrizioneStato.valore = "pet" Then
            ' --- blocco stato della valvola ----
            IntX.comando_out = 101
            IntX.attendi(2500)
        End If
        ' The timer is off only while the setup and options are read, and comes back on before the
        ' fields are filled.
        IntX.RefreshTimer.Enabled = False
        'leggere parametri e visualizzare in setup
        'Version Universale
        IntX.LeggiSetupIniettoreGas()
        IntX.AcquisisciOpzioniUtente()

        IntX.RefreshTimer.Enabled = True

        FRQ.Text = IntX.iniettore_gas.pwm_freq.valore
        DC.Text = IntX.iniettore_gas.duty_cycle.valore
        ' The speed-up time is held in tenths. For example, 25 shows as 2.5, and
        ' set_injector_param multiplies by 10 again before writing.
        TSU.Text = (IntX.iniettore_gas.tempo_speed_up.valore / 10)

        Labelpic1.Text = (IntX.iniettore_gas.tempo_speed_up.valore / 10) & " " & IntX.iniettore_gas.tempo_speed_up.unita
        Labelpic2.Text = IntX.iniettore_gas.pwm_freq.valore & (IntX.iniettore_gas.pwm_freq.unita & " " & IntX.iniettore_gas.duty_cycle.valore & IntX.iniettore_gas.duty_cycle.unita & " ")
        rmx.Text = IntX.iniettore_gas.Res_max.valore / 10
        rmn.Text = IntX.iniettore_gas.Res_min.valore / 10
        offset.Text = IntX.iniettore_gas.Offset.valore / 10
        trop.Text = IntX.iniettore_gas.RispApertura.valore / 10

        eplab9.Visible = True
        eplab9.Text = "Rmin " & (IntX.iniettore_gas.Res_min.valore / 10) & " ohm"
        eplab9.Text = eplab9.Text & vbNewLine & "Rmax " & (IntX.iniettore_gas.Res_max.valore / 10) & " ohm"

        CheckBox16.Checked = IntX.commutatore.InjDia

        ' The PWM box is cleared only when both the duty cycle and the speed-up time are zero.
        If IntX.iniettore_gas.duty_cycle.valore = 0 And IntX.iniettore_gas.tempo_speed_up.valore = 0 Then
            inj_PWM.Checked = False
        Else
            inj_PWM.Checked = True
        End If
        Try
            ' Values at or above 250 show as X. Below that they show in tenths; for example, 123
            ' on the second channel gives "2>12.3 Ω". An exception anywhere in these loops leaves
            ' Label24 unchanged.
            For j = 0 To IntX.ECU.canali_impostati.valore - 1
                ir(j) = Val(IntX.ResistenzaIniettore(j))
                iat(j) = IntX.iniettore_gas.TempoRisposta.valore
            Next
            arraystr = ""
            arraystr = ""
            For j = 0 To IntX.ECU.canali_impostati.valore - 1
                If ir(j) < 250 Then
                    arraystr &= j + 1 & ">" & Format(ir(j) / 10, "0.0") & " Ω" & vbNewLine
                Else
                    arraystr &= (j + 1) & ">" & "X" & vbNewLine
                End If
            Next
            Label24.Text = arraystr
        Catch
        End Try
        '-------------------------------
        Comboinj.SelectedIndex = -1
        ' The flag is raised only while the combo text is set from RiconosciIniettore, so event
        ' code that tests it can tell this change apart from a user choice.
        ICBEventLocker = True
        Comboinj.Text = RiconosciIniettore()
        ' trop is painted red whenever tropmodified is set, as a visible mark on that value.
        If tropmodified = True Then
            trop.BackColor = Color.Red
        Else
            trop.BackColor = Color.White
        End If
        ICBEventLocker = False
    End Sub

    ''' <summary>
    ''' salva il file .dit
    ''' </summary>
    Friend Sub salvainiett()
        Dim writ_slv As System.IO.StreamWriter
        Dim outstream As String = ""
        ' The writer is opened before the Try, so an open failure reaches the caller; once open,
        ' Finally always closes it.
        writ_slv = New System.IO.StreamWriter(SaveFile.FileName)
        Try

        writ_slv.WriteLine(VarApp.nome_applicazione & " - File Generator")
        writ_slv.WriteLine(SaveFile.FileName)
        writ_slv.WriteLine(Format(Now, "dd/MM/yyyy"))
        writ_slv.WriteLine(Format(Now, "HH:mm:ss"))
        'Versione Universale
        outstream &= Chr(CInt(FRQ.Text))
        outstream &= Chr(CInt(DC.Text))
        outstream &= Chr(CInt(CDbl(TSU.Text) * 10))

        Dim inj_PWM_byte As Char
        If inj_PWM.Checked Then
            inj_PWM_byte = Chr(255)
        Else
            inj_PWM_byte = Chr(0)
        End If
        outstream &= inj_PWM_byte
        ' These four fields are also stored in tenths. For example, rmx 12.5 becomes code 125, the
        ' same scaling get_injector_param divides back out.
        outstream &= Chr(CDbl(offset.Text) * 10)
        outstream &= Chr(CDbl(rmn.Text) * 10)
        outstream &= Chr(CDbl(rmx.Text) * 10)
        outstream &= Chr(CDbl(trop.Text) * 10)
        writ_slv.WriteLine(outstream)
        Finally
            writ_slv.Close()
        End Try
        writ_slv = Nothing
    End Sub

    ''' <summary>
    ''' salva il file .slv specificato in SaveFile.FileName
    ''' </summary>
    Friend Sub salvasl()
        Dim a, b As Integer
        Dim writ_slv As System.IO.StreamWriter
        Dim outstream As String = ""
        writ_slv = New System.IO.StreamWriter(SaveFile.FileName)
        Try
        writ_slv.WriteLine(VarApp.nome_applicazione & " - File Generator")
        writ_slv.WriteLine(SaveFile.FileName)
        writ_slv.WriteLine(Format(Now, "dd/MM/yyyy"))
        writ_slv.WriteLine(Format(Now, "HH:mm:ss"))
        Dim col7 As Integer

        ' Only Centpu gives 1, which aprisl reads back as Centpu checked.
        If Centpu.Checked = True Then
            col7 = 1
        Else
            col7 = 0
        End If

        ' The first record is the inverse of aprisl's first: level*1000/An_unit for each level,
        ' then the speed and the pull-up code.
        outstream &= Chr(CDbl(Sliv1.Text) * 1000 / An_unit)
        outstream &= Chr(CDbl(Sliv2.Text) * 1000 / An_unit)
        outstream &= Chr(CDbl(Sliv3.Text) * 1000 / An_unit)
        outstream &= Chr(CDbl(Sliv4.Text) * 1000 / An_unit)
        outstream &= Chr(velox_sign.Value)
        outstream &= Chr(col7)
        writ_slv.WriteLine(outstream)

        outstream = ""
        ' The second record splits level*1000 into a high and a low character. For example, 1.00
        ' gives 1000, written as 3 and 1000-768 = 232, which aprisl recombines as 3*256+232.
        outstream = outstream & Chr(Int(CDbl(Sliv1.Text) * 1000 / 256)) & Chr((CDbl(Sliv1.Text) * 1000) - (Int((CDbl(Sliv1.Text) * 1000) / 256) * 256))
        outstream = outstream & Chr(Int(CDbl(Sliv2.Text) * 1000 / 256)) & Chr((CDbl(Sliv2.Text) * 1000) - (Int((CDbl(Sliv2.Text) * 1000) / 256) * 256))
        outstream = outstream & Chr(Int(CDbl(Sliv3.Text) * 1000 / 256)) & Chr((CDbl(Sliv3.Text) * 1000) - (Int((CDbl(Sliv3.Text) * 1000) / 256) * 256))
        outstream = outstream & Chr(Int(CDbl(Sliv4.Text) * 1000 / 256)) & Chr((CDbl(Sliv4.Text) * 1000) - (Int((CDbl(Sliv4.Text) * 1000) / 256) * 256))

        writ_slv.WriteLine(outstream)
        a = Int(CDbl(Sliv4.Text) * 1000 / 256) 'calcolo solo per compatibilit_ e non effetiva implementazione
        b = (CDbl(Sliv4.Text) * 1000) - (Int((CDbl(Sliv4.Text) * 1000) / 256) * 256) 'calcolo solo per compatibilit_ e non effetiva implementazione

        Finally
            writ_slv.Close()
        End Try
        writ_slv = Nothing
    End Sub

    Friend Sub check_injectors()
        Dim a As String
        Dim b() As String
        Dim j, dummy As Integer
        a = path_injtype
        Comboinj.Items.Clear()
        Try

            ' Each name is cut from just past the folder text and loses its last four characters
            ' (".dit"). For example, with path_injtype "inj\", "inj\ABC.dit" (11 chars) becomes
            ' Mid from 5 for 11-8 = 3 characters, giving "ABC".
            b = System.IO.Directory.GetFiles(a, "*.dit")
            j = Len(a)
            For Each fileFound As String In b
                dummy = Len(fileFound)
                Comboinj.Items.Add(Mid(fileFound, j + 1, dummy - (j + 4)))
            Next
        Catch
            ' Any failure, such as a missing folder, creates the folder and leaves the list empty.
            MkDir(path_injtype)
        End Try
    End Sub

    Friend Sub set_injector_param()
        Dim x, f, d, l, j As Byte
        Dim foff, fj As Byte
        Dim timerOff As Boolean
        Try
            ' Each value must fit in a Byte once scaled. For example, rmx 25.6 gives 256, which
            ' throws. The Catch then skips the whole write and shows the error message.
            l = CDbl(rmn.Text) * 10
            j = CDbl(rmx.Text) * 10
            foff = CDbl(offset.Text) * 10
            d = DC.Text
            fj = CDbl(TSU.Text) * 10
            f = FRQ.Text
            x = CDbl(trop.Text) * 10
            ' InjDia is taken from the checkbox before the write, after all the fields have
            ' converted.
            IntX.commutatore.InjDia = CheckBox16.Checked
            RefreshTimer.Enabled = False
            ' timerOff records that the timer was turned off, so Finally turns it back on even
            ' when a later step throws.
            timerOff = True
            ' The order is: write the setup, update the options, send command 55, then wait 500
            ' before get_injector_param reads the values back into the form.
            IntX.ScriviSetupIniettoreGas(f, fj, d, l, j, foff, x)
            IntX.attendi(100)
            IntX.AggiornaOpzioniUtente()
            IntX.attendi(100)
            IntX.send_comm(55)
            IntX.attendi(500)
            get_injector_param()
            RefreshTimer.Enabled = True
        Catch er As Exception
            ' Any conversion or communication error is only shown in a message box; nothing is
            ' retried.
            MsgBox(er.Message)
        Finally
            If timerOff Then RefreshTimer.Enabled = True
        End Try
    End Sub

    Public Sub AggiornaRpullup()
        Dim a As String
        ' Centpu selects the 100 ohm text and otherwise 4700 ohm. The labels go through
        ' Languages.GetWord, and the speed comes from velox_sign.
        If Centpu.Checked Then
            a = " 100 ohm"
        Else
            a = " 4700 ohm"
        End If
        ' aprisl calls this after loading a file, so the pull-up and speed shown here match the
        ' fields (get_levels has set them from the unit).
        Labelslv.Text = Languages.GetWord("Pull-Up") & ":" & a & vbNewLine & Languages.GetWord("speed") & ": " & velox_sign.Value
    End Sub

End Class

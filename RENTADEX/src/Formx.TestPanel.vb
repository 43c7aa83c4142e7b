' Runs a bench test of a connected ECU. On load it copies the unit's identity fields into the text
' boxes and builds a grid with one row per measured quantity and its limits, sized for the 4, 6 or
' 8 cylinder layout. Once connecu has opened the serial link, Timer1 ticks call AggiornaParametri,
' which reads live values from IntX and passes them to Pref in the same order CaricaParametri
' added the rows, so the counter SCount alone selects each row. Pref colours each row against its
' limits and clears esito on any failure, which drives the overall LED. Identity writes go through
' IntX.set_ecuparam, then IntX.attendi(200) and a reread, so the boxes show what the ECU returned.
Partial Public Class TestPanel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both polling timers are stopped before the setup is saved, so no tick runs during or after
    ''' the save.
    ''' </summary>
    Private Sub TestPanel_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Timer1.Enabled = False
        Timer4.Enabled = False
        salvasetuptest()
    End Sub

    Private Sub Form1_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        load = True

        Me.Text = VarApp.nome_applicazione + " - Test Panel"
        ' Prefills the test date that set_ecuparam writes, as six digits: day, month and two-digit
        ' year.
        TextBox9.Text = Format(Now, "ddMMyy")
        get_ecuparam()
        aprisetuptest()
        RadioButton2.Checked = CIL6
        ' With neither CIL6 nor CIL8 set, the four-cylinder button is checked.
        RadioButton1.Checked = Not CIL6 And Not CIL8
        RadioButton3.Checked = CIL8
        GetDefList()
        CaricaParametri()
        load = False
    End Sub
    Sub GetDefList()
        ' Items are appended to whatever ComboBox1 already holds.
        ComboBox1.Items.AddRange(OttieniFilesDisponibili(maindir & "Defaults\", ".xlc"))
    End Sub

    Sub CaricaParametri()
        ' The row order here is a contract with AggiornaParametri. Each Pref call there fills the
        ' row at the same position, so any row added, removed or reordered here must be mirrored
        ' there under the same conditions.
        DataGridView1.Rows.Clear()
        PADD("Tensione di Alimentazione                 ", VbattMx, VbattMn)
        PADD("Tensione Alimentazione Circuiti Periferici", VperMx, VperMn)
        PADD("Tensione Sensore di livello               ", VlevMx, VlevMn)
        PADD("MAP                                       ", MapMx, MapMn)
        PADD("Pressione Gas                             ", PgasMx, PgasMn)
        PADD("Temperatura Riduttore                     ", TridMx, TridMn)
        PADD("Temperatura Gas                           ", TgasMx, TgasMn)
        PADD("Temperatura Scheda                        ", TskMx, TskMn)
        PADD("Lambda 1                                  ", L1Mx, L1Mn)
        ' On that platform Lambda 2 gets limits 0 to 0, and AggiornaParametri reports 0, so the
        ' row passes on every refresh.
        If IntX.platform <> "Platform : oCtANe" Then
            PADD("Lambda 2                                  ", L2Mx, L2Mn)
        Else
            PADD("Lambda 2                                  ", 0, 0)
        End If
        ' One presence row is added per checked layout button. The limits (min to max) are 63 to
        ' 119 for six cylinders on that platform, otherwise 63 to 63; 15 to 63 for four cylinders;
        ' and 255 to 255 for eight.
        If RadioButton2.Checked Then
            If IntX.platform = "Platform : oCtANe" Then
                PADD("Presenza Iniettori Benzina                ", 119, 63)
            Else
                PADD("Presenza Iniettori Benzina                ", 63, 63)
            End If
            ' Replaces the fourth character of TextBox7 with the cylinder count, keeping
            ' characters 1–3 and 5–12. For example, "ABC4DEFG" becomes "ABC6DEFG". A text shorter
            ' than four characters just gets the digit appended, because Mid past the end returns
            ' an empty string.
            TextBox7.Text = Mid(TextBox7.Text, 1, 3) & "6" & Mid(TextBox7.Text, 5, 8)
        End If
        If RadioButton1.Checked Then
            PADD("Presenza Iniettori Benzina                ", 63, 15)
            TextBox7.Text = Mid(TextBox7.Text, 1, 3) & "4" & Mid(TextBox7.Text, 5, 8)
        End If
        If RadioButton3.Checked Then
            PADD("Presenza Iniettori Benzina                ", 255, 255)
            TextBox7.Text = Mid(TextBox7.Text, 1, 3) & "8" & Mid(TextBox7.Text, 5, 8)
        End If
        ' Four gas injector rows are always added, two more for six or eight cylinders, and two
        ' more for eight, all sharing the IRMx/IRMn limits.
        PADD("Resistenza Iniettore Gas 1                ", IRMx, IRMn)
        PADD("Resistenza Iniettore Gas 2                ", IRMx, IRMn)
        PADD("Resistenza Iniettore Gas 3                ", IRMx, IRMn)
        PADD("Resistenza Iniettore Gas 4                ", IRMx, IRMn)
        If RadioButton2.Checked Or RadioButton3.Checked Then
            PADD("Resistenza Iniettore Gas 5                ", IRMx, IRMn)
            PADD("Resistenza Iniettore Gas 6                ", IRMx, IRMn)
        End If
        If RadioButton3.Checked Then
            PADD("Resistenza Iniettore Gas 7                ", IRMx, IRMn)
            PADD("Resistenza Iniettore Gas 8                ", IRMx, IRMn)
        End If
        PADD("Apertura Iniettore Benzina                ", PInjMx, PInjMn)
        PADD("Apertura Iniettore Gas                    ", GInjMx, GInjMn)
        PADD("RPM                                       ", RPMMx, RPMMn)
    End Sub

    Sub AggiornaParametri()
        ' Resetting SCount and index makes the first Pref call land on row 0. esito starts True,
        ' so the big LED ends green only if no Pref call cleared it.
        SCount = 0
        index = 0
        esito = True

        Pref(Format(IntX.ECU.tens_batteria.valore * IntX.ECU.tens_batteria.coeff, "0.00"), "   V")
        Pref(Format(IntX.ECU.tens_periferiche.valore * IntX.ECU.tens_periferiche.coeff, "0.00"), "   V")
        ' For ECU_type 0 the level reading uses two bytes at coeff 0.001, so a raw 4500 shows as
        ' 4.50 V. Other types keep their existing settings.
        Select Case IntX.ECU.ECU_type.valore
            Case 0
                IntX.ECU.tens_livello.nbyte = 2
                ' The coefficient is given as a number, so its value does not depend on the
                ' decimal separator of the current culture.
                IntX.ECU.tens_livello.coeff = 0.001
            Case Else

        End Select
        Pref(Format(IntX.ECU.tens_livello.valore * IntX.ECU.tens_livello.coeff, "0.00"), "   V")
        Pref(Format(IntX.pressione.map.valore * IntX.pressione.map.coeff, "0.00"), " Bar")
        Pref(Format(IntX.pressione.gas.valore * IntX.pressione.gas.coeff, "0.00"), " Bar")
        Pref(IntX.temperatura.riduttore.valore * IntX.temperatura.riduttore.coeff, "   °C")
        Pref(IntX.temperatura.gas.valore * IntX.temperatura.gas.coeff, "   °C")
        Pref(IntX.temperatura.scheda.valore * IntX.temperatura.scheda.coeff, "   °C")
        Pref(Format(IntX.lambda.primaria.valore * IntX.lambda.primaria.coeff, "0.00"), "   V")
        If IntX.platform <> "Platform : oCtANe" Then
            Pref(Format(IntX.lambda.secondaria.valore * IntX.lambda.secondaria.coeff, "0.00"), "   V")
        Else
            Pref(Format(0, "0.00"), "   V")
        End If
        Pref(IntX.iniettore_benzina.presenza.valore, "     ")
        ' The raw resistance is scaled by 0.1, so a raw 125 shows as 12.5 Ω.
        Pref(Format(IntX.ResistenzaIniettore(0) * 0.1, "0.0"), "   Ω")
        Pref(Format(IntX.ResistenzaIniettore(1) * 0.1, "0.0"), "   Ω")
        Pref(Format(IntX.ResistenzaIniettore(2) * 0.1, "0.0"), "   Ω")
        Pref(Format(IntX.ResistenzaIniettore(3) * 0.1, "0.0"), "   Ω")
        ' These conditions must match those in CaricaParametri, or every later row, including
        ' timing and RPM, would be checked against the wrong limits.
        If RadioButton2.Checked Or RadioButton3.Checked Then
            Pref(Format(IntX.ResistenzaIniettore(4) * 0.1, "0.0"), "   Ω")
            Pref(Format(IntX.ResistenzaIniettore(5) * 0.1, "0.0"), "   Ω")
        End If
        If RadioButton3.Checked Then
            Pref(Format(IntX.ResistenzaIniettore(6) * 0.1, "0.0"), "   Ω")
            Pref(Format(IntX.ResistenzaIniettore(7) * 0.1, "0.0"), "   Ω")
        End If

        Pref(Format(IntX.iniettore_benzina.apertura.valore * IntX.iniettore_benzina.apertura.coeff, "0.0"), "  ms")
        Pref(Format(IntX.iniettore_gas.apertura.valore * IntX.iniettore_gas.apertura.coeff, "0.0"), "  ms")
        Pref(IntX.iniettore_benzina.rpm.valore, "    ")
        If esito Then
            Me.PictureBox1.Image = My.Resources.led_medio_verde
        Else
            Me.PictureBox1.Image = My.Resources.led_medio_rosso
        End If

    End Sub
    ''' <summary>
    ''' Writes the reading into the row at SCount - index and compares it with column 2 (min) and
    ''' column 3 (max), both inclusive. SCount advances at the end of each call that returns
    ''' normally, so calls must come in row order.
    ''' </summary>
    Sub Pref(ByVal v As Object, ByVal unit As String)
        ' v stays an Object holding a Double, so the comparisons below are late-bound numeric
        ' comparisons against the cell values.
        v = Convert.ToDouble(v)

        Try
            Me.DataGridView1.Rows(SCount - index).Cells(1).Value = v & " " & unit
            If v >= DataGridView1.Rows(SCount - index).Cells(2).Value And v <= DataGridView1.Rows(SCount - index).Cells(3).Value Then
                ' The Tag records the row's last state, so the LED and colours are repainted only
                ' when the row changes to OK, not on every tick.
                If DataGridView1.Rows(SCount - index).Cells(4).Tag <> "OK" Then
                    DataGridView1.Rows(SCount - index).Cells(4).Tag = "OK"
                    DataGridView1.Rows(SCount - index).Cells(4).Value = My.Resources.led_piccolo_verde
                    DataGridView1.Rows(SCount - index).Cells(0).Style.ForeColor = Color.LimeGreen
                    DataGridView1.Rows(SCount - index).Cells(1).Style.ForeColor = Color.LimeGreen
                    DataGridView1.Rows(SCount - index).Cells(2).Style.ForeColor = Color.LimeGreen
                    DataGridView1.Rows(SCount - index).Cells(3).Style.ForeColor = Color.LimeGreen
                End If
            Else
                ' Only the violated limit turns red. For example, 16.2 against min 11 and max 15
                ' reddens the max cell and leaves min green.
                If v > DataGridView1.Rows(SCount - index).Cells(3).Value Then
                    DataGridView1.Rows(SCount - index).Cells(3).Style.ForeColor = Color.Red
                    esito = False
                Else
                    DataGridView1.Rows(SCount - index).Cells(3).Style.ForeColor = Color.LimeGreen
                End If
                If v < DataGridView1.Rows(SCount - index).Cells(2).Value Then
                    DataGridView1.Rows(SCount - index).Cells(2).Style.ForeColor = Color.Red
                    esito = False
                Else
                    DataGridView1.Rows(SCount - index).Cells(2).Style.ForeColor = Color.LimeGreen
                End If
                ' esito is already cleared above on every failing tick. This block only repaints
                ' the row when it first turns to FAIL.
                If DataGridView1.Rows(SCount - index).Cells(4).Tag <> "FAIL" Then
                    DataGridView1.Rows(SCount - index).Cells(4).Tag = "FAIL"
                    DataGridView1.Rows(SCount - index).Cells(4).Value = My.Resources.led_piccolo_rosso
                    DataGridView1.Rows(SCount - index).Cells(0).Style.ForeColor = Color.Red
                    DataGridView1.Rows(SCount - index).Cells(1).Style.ForeColor = Color.Red
                    esito = False
                End If
            End If

        Catch
            ' An error while writing or comparing a row greys that row and clears its Tag, so the
            ' next good reading repaints it. The row-count check stops the handler itself from
            ' failing past the last row.
            If SCount - index < DataGridView1.RowCount Then
                DataGridView1.Rows(SCount - index).Cells(4).Tag = ""
                DataGridView1.Rows(SCount - index).Cells(4).Value = My.Resources.led_piccolo_grigio
                DataGridView1.Rows(SCount - index).Cells(3).Style.ForeColor = Color.DarkSlateGray
                DataGridView1.Rows(SCount - index).Cells(2).Style.ForeColor = Color.DarkSlateGray
                DataGridView1.Rows(SCount - index).Cells(1).Style.ForeColor = Color.DarkSlateGray
                DataGridView1.Rows(SCount - index).Cells(0).Style.ForeColor = Color.DarkSlateGray
                esito = False
            End If
        End Try
        SCount += 1
    End Sub
    Sub PADD(ByVal PID As String, ByVal vmx As Object, ByVal vmn As Object)
        ' While AllowUserToAddRows is on, the blank new-row sits last, so the added row is at
        ' Count - 2. Turning the setting off again removes the blank row.
        DataGridView1.AllowUserToAddRows = True
        DataGridView1.Rows.Add(PID)
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(1).Value = "-"
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(4).Value = My.Resources.led_piccolo_giallo
        ' Note that the arguments come as max, then min; min goes to column 2 and max to column 3.
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(2).Value = vmn
        DataGridView1.Rows(DataGridView1.Rows.Count - 2).Cells(3).Value = vmx
        DataGridView1.AllowUserToAddRows = False
    End Sub
    Friend Sub set_ecuparam()
        ' The identity is TextBox7, whose fourth character CaricaParametri sets to the cylinder
        ' count, followed by TextBox8.
        IntX.ECU.identita.valore = TextBox7.Text & TextBox8.Text
        IntX.ECU.datacollaudo.valore = TextBox9.Text
        IntX.ECU.collaudatore.valore = TextBox10.Text
        IntX.ECU.datainstallazione.valore = "000000"
        IntX.ECU.installatore.valore = ""
        IntX.set_ecuparam()
        IntX.attendi(200)
        ' Rereads so that TextBox1–6 show what the ECU now holds before the test is logged.
        get_ecuparam()
        TestLog(False)
    End Sub
    Friend Sub correct_ecuparam()
        ' Writes all six fields as edited, including versioneEE, which set_ecuparam does not
        ' assign.
        IntX.ECU.identita.valore = TextBox1.Text
        IntX.ECU.datacollaudo.valore = TextBox2.Text
        IntX.ECU.collaudatore.valore = TextBox3.Text
        IntX.ECU.versioneEE.valore = TextBox4.Text
        IntX.ECU.datainstallazione.valore = TextBox5.Text
        IntX.ECU.installatore.valore = TextBox6.Text
        IntX.set_ecuparam()
        IntX.attendi(200)
        get_ecuparam()
    End Sub
    Friend Sub get_ecuparam()
        IntX.get_ecu_identity()
        IntX.LeggiTimerVita()
        IntX.attendi(200)
        TextBox1.Text = IntX.ECU.identita.valore
        TextBox2.Text = IntX.ECU.datacollaudo.valore
        TextBox3.Text = IntX.ECU.collaudatore.valore
        TextBox4.Text = IntX.ECU.versioneEE.valore
        TextBox5.Text = IntX.ECU.datainstallazione.valore
        TextBox6.Text = IntX.ECU.installatore.valore
    End Sub
    Friend Sub reset_ecuparam()
        ' Reads first, so the other fields are written back unchanged and only the installation
        ' date and installer are reset.
        get_ecuparam()
        IntX.ECU.datainstallazione.valore = "000000"
        IntX.ECU.installatore.valore = ""
        IntX.set_ecuparam()
        IntX.attendi(200)
        get_ecuparam()
    End Sub

    Private Sub Button1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button1.Click
        connecu()
    End Sub
    Sub connecu()


        ' The status LED turns green only if rs232_connection comes back True. On failure, both
        ' test timers keep their previous state.
        Me.PictureBox2.Image = My.Resources.led_medio_rosso
        IntX.Rs232_close()
        IntX.rs232_connection = False
        IntX.RefreshTimer.Enabled = False
        IntX.StabiliscoComunicazioneAUTO()
        IntX.attendi(200)
        If IntX.rs232_connection Then
            Me.PictureBox2.Image = My.Resources.led_medio_verde
            IntX.SOURCE = "ECU"
            IntX.attendi(100)
            get_ecuparam()
            ' ECU mode polls with Timer1 and sensor mode with Timer4; whichever one is started,
            ' the other is stopped.
            If Rdbtn_ECU.Checked Then
                Timer1.Enabled = True
                Timer4.Enabled = False
            ElseIf Rdbtn_senspg.Checked Then
                Timer1.Enabled = False
                Timer4.Enabled = True
            End If
        End If
    End Sub
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        IntX.modalita = "RealTime"
        AggiornaParametri()
    End Sub


    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        ' Acts only when the button becomes checked. In ECU mode nothing happens while Timer3 is
        ' enabled; otherwise Timer3 is enabled, the setup is reloaded and the grid is rebuilt.
        If RadioButton1.Checked Then

            If Rdbtn_ECU.Checked Then
                If Not Timer3.Enabled Then
                    Timer3.Enabled = True
                    aprisetuptest()
                    CaricaParametri()

                End If
            ElseIf Rdbtn_senspg.Checked Then
                aggiorna_idpro_senspress()
            End If

        End If

    End Sub

    Private Sub DataGridView1_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellEndEdit
        ' Saves after each finished cell edit, so limits changed in the grid are stored under the
        ' current mode's setup.
        If Rdbtn_ECU.Checked Then
            salvasetuptest()
        ElseIf Rdbtn_senspg.Checked Then
            salvasetuptest_senspress()
        End If
    End Sub


End Class

' Settings-form page for acoustic warnings: it reads combo-box entries, validates them, and
' converts them into the fields of IntX.commutatore, then reads them back into the controls.
' set_sound runs TestCorrettezzaDatiAcustici first and only writes when every checked combo holds
' a number. It then pauses the refresh timer, writes the settings, sends command 55 and calls
' get_sound so the form shows the stored values. Each event has one checkbox, one combo and one
' enable flag, and the Click handlers keep each combo visible only while its checkbox is ticked.
Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both group boxes are enabled only while sounden is ticked. Each event combo is then passed
    ''' with its checkbox to CheckToComboLink, using the same pairing as set_sound and get_sound
    ''' (for example ComboBox20 goes with CheckBox5).
    ''' </summary>
    Public Sub AggiornaEventiAcustici()
        If sounden.Checked = False Then
            GroupBox17.Enabled = False
            GroupBox16.Enabled = False
        ElseIf sounden.Checked = True Then
            GroupBox17.Enabled = True
            GroupBox16.Enabled = True
        End If

        CheckToComboLink(ComboBox18, CheckBox1)
        CheckToComboLink(ComboBox19, CheckBox2)
        CheckToComboLink(ComboBox20, CheckBox5)
        CheckToComboLink(ComboBox22, CheckBox3)
        CheckToComboLink(ComboBox23, CheckBox4)
        CheckToComboLink(ComboBox24, CheckBox6)
        CheckToComboLink(ComboBox25, CheckBox7)

    End Sub

    ''' <summary>
    ''' errore starts False and is combined with Or, which does not short-circuit on Booleans, so
    ''' every combo is tested. Each invalid combo is reset, not just the first. The result is True
    ''' only if no combo failed.
    ''' </summary>
    Public Function TestCorrettezzaDatiAcustici() As Boolean
        Dim errore As Boolean
        errore = errore Or Not TestCorrettezzaDati(ComboBox26)
        errore = errore Or Not TestCorrettezzaDati(ComboBox27)
        errore = errore Or Not TestCorrettezzaDati(ComboBox28)
        errore = errore Or Not TestCorrettezzaDati(ComboBox29)
        errore = errore Or Not TestCorrettezzaDati(ComboBox18)
        errore = errore Or Not TestCorrettezzaDati(ComboBox19)
        errore = errore Or Not TestCorrettezzaDati(ComboBox20)
        errore = errore Or Not TestCorrettezzaDati(ComboBox22)
        errore = errore Or Not TestCorrettezzaDati(ComboBox23)
        errore = errore Or Not TestCorrettezzaDati(ComboBox24)
        errore = errore Or Not TestCorrettezzaDati(ComboBox25)
        TestCorrettezzaDatiAcustici = Not errore
    End Function

    ''' <summary>
    ''' Hidden or disabled combos always pass, so the combo of an unticked event is never checked. A
    ''' visible combo with empty or non-numeric text, such as "abc", is set back to its first item
    ''' and fails. Text such as "12" passes.
    ''' </summary>
    Public Function TestCorrettezzaDati(ByVal combo As ComboBox) As Boolean
        If combo.Enabled = True And combo.Visible = True Then
            If combo.Text = "" Or IsNumeric(combo.Text) = False Then
                combo.SelectedIndex = 0
                TestCorrettezzaDati = False
            Else
                TestCorrettezzaDati = True
            End If
        Else
            TestCorrettezzaDati = True
        End If
    End Function
    Public Sub set_sound()

        Dim risultato As Boolean
        risultato = TestCorrettezzaDatiAcustici()
        If risultato = True Then
            IntX.commutatore.SuppAcustico = sounden.Checked()
            ' The polytone flag is always written as False here, so the get_sound call at the end
            ' leaves Monotone checked.
            IntX.commutatore.SuppPolit = False
            ' Durations are stored as ten times the number shown, relying on implicit
            ' string-to-number conversion; for example "5" becomes 50 and "2.5" becomes 25.
            ' get_sound divides by 10 to reverse this.
            IntX.commutatore.AvvisoAcustico1_Lung1.valore = ComboBox28.Text * 10
            IntX.commutatore.AvvisoAcustico1_Lung0.valore = ComboBox26.Text * 10
            IntX.commutatore.AvvisoAcustico2_Lung1.valore = ComboBox29.Text * 10
            IntX.commutatore.AvvisoAcustico2_Lung0.valore = ComboBox27.Text * 10

            ' Event values are stored one lower than shown, so a combo showing "3" stores 2. A
            ' value is written only when its checkbox is ticked; otherwise the stored value is
            ' left unchanged.
            If CheckBox1.Checked = True Then
                IntX.commutatore.AvvisoPassaggioGas.valore = ComboBox18.Text - 1
            End If
            If CheckBox2.Checked = True Then
                IntX.commutatore.AvvisoPassaggioBenzina.valore = ComboBox19.Text - 1
            End If
            If CheckBox5.Checked = True Then
                IntX.commutatore.AvvisoCommutazioneAvv.valore = ComboBox20.Text - 1
            End If
            If CheckBox3.Checked = True Then
                IntX.commutatore.AvvisoSpegnimentoMotore.valore = ComboBox22.Text - 1
            End If
            If CheckBox4.Checked = True Then
                IntX.commutatore.AvvisoAutocommutazione.valore = ComboBox23.Text - 1
            End If
            If CheckBox6.Checked = True Then
                IntX.commutatore.AvvisoErroriRilevati.valore = ComboBox24.Text - 1
            End If
            If CheckBox7.Checked = True Then
                IntX.commutatore.AvvisoRiserva.valore = ComboBox25.Text - 1
            End If

            ' The enable flag of every event is written from its checkbox, whether or not its
            ' value was written above.
            IntX.commutatore.EventoAvvisoPassaggioGas = CheckBox1.Checked()
            IntX.commutatore.EventoAvvisoPassaggioBenzina = CheckBox2.Checked()
            IntX.commutatore.EventoAvvisoCommutazioneAvv = CheckBox5.Checked()
            IntX.commutatore.EventoAvvisoSpegnimentoMotore = CheckBox3.Checked()
            IntX.commutatore.EventoAvvisoAutocommutazione = CheckBox4.Checked()
            IntX.commutatore.EventoAvvisoErroriRilevati = CheckBox6.Checked()
            IntX.commutatore.EventoAvvisoRiserva = CheckBox7.Checked()

            ' The refresh timer stays off while the settings are written and command 55 is sent.
            ' get_sound turns it on again itself, and the line after that call enables it once
            ' more.
            IntX.RefreshTimer.Enabled = False
            IntX.AggiornaOpzioniUtente()
            IntX.ScriviSetupAvvisiAcustici()
            IntX.attendi(100)
            IntX.send_comm(55)
            IntX.attendi(100)
            ' Reading back after the send makes the controls show what was stored rather than what
            ' was typed.
            get_sound()
            IntX.RefreshTimer.Enabled = True

        Else
            ' By this point every invalid combo has already been reset to its first item by
            ' TestCorrettezzaDati.
            MsgBox(Languages.GetWord("IncParMsg"), , "Input Error")
        End If

    End Sub

    ''' <summary>
    ''' Reads the commutator setup, the user options and the acoustic warning setup, in that order,
    ''' with the timer paused, then fills the form from IntX.commutatore.
    ''' </summary>
    Public Sub get_sound()

        'Aggiorno la variabile principale.
        IntX.RefreshTimer.Enabled = False
        IntX.LeggiSetupCommutatore()
        IntX.AcquisisciOpzioniUtente()
        IntX.LeggiSetupAvvisiAcutici()
        IntX.RefreshTimer.Enabled = True

        ' Reverses the tenfold scaling in set_sound; a stored 50 is shown as 5.
        ComboBox28.Text = IntX.commutatore.AvvisoAcustico1_Lung1.valore / 10
        ComboBox26.Text = IntX.commutatore.AvvisoAcustico1_Lung0.valore / 10
        ComboBox29.Text = IntX.commutatore.AvvisoAcustico2_Lung1.valore / 10
        ComboBox27.Text = IntX.commutatore.AvvisoAcustico2_Lung0.valore / 10

        ' Adds one back to the zero-based stored values; a stored 2 is shown as "3".
        ComboBox18.Text = IntX.commutatore.AvvisoPassaggioGas.valore + 1
        ComboBox19.Text = IntX.commutatore.AvvisoPassaggioBenzina.valore + 1
        Dim opp As Integer
        opp = CInt(IntX.commutatore.AvvisoPassaggioBenzina.valore) + 1
        ComboBox20.Text = IntX.commutatore.AvvisoCommutazioneAvv.valore + 1
        ComboBox22.Text = IntX.commutatore.AvvisoSpegnimentoMotore.valore + 1
        ComboBox23.Text = IntX.commutatore.AvvisoAutocommutazione.valore + 1
        ComboBox24.Text = IntX.commutatore.AvvisoErroriRilevati.valore + 1
        ComboBox25.Text = IntX.commutatore.AvvisoRiserva.valore + 1

        ' Setting Checked in code does not raise the Click handlers below, so each combo's
        ' visibility is synced here by hand.
        CheckBox1.Checked = IntX.commutatore.EventoAvvisoPassaggioGas
        If CheckBox1.Checked = True Then
            ComboBox18.Visible = True
        Else
            ComboBox18.Visible = False
        End If

        CheckBox2.Checked = IntX.commutatore.EventoAvvisoPassaggioBenzina
        If CheckBox2.Checked = True Then
            ComboBox19.Visible = True
        Else
            ComboBox19.Visible = False
        End If

        CheckBox5.Checked = IntX.commutatore.EventoAvvisoCommutazioneAvv
        If CheckBox5.Checked = True Then
            ComboBox20.Visible = True
        Else
            ComboBox20.Visible = False
        End If

        CheckBox3.Checked = IntX.commutatore.EventoAvvisoSpegnimentoMotore
        If CheckBox3.Checked = True Then
            ComboBox22.Visible = True
        Else
            ComboBox22.Visible = False
        End If

        CheckBox4.Checked = IntX.commutatore.EventoAvvisoAutocommutazione
        If CheckBox4.Checked = True Then
            ComboBox23.Visible = True
        Else
            ComboBox23.Visible = False
        End If

        CheckBox6.Checked = IntX.commutatore.EventoAvvisoErroriRilevati
        If CheckBox6.Checked = True Then
            ComboBox24.Visible = True
        Else
            ComboBox24.Visible = False
        End If

        CheckBox7.Checked = IntX.commutatore.EventoAvvisoRiserva
        If CheckBox7.Checked = True Then
            ComboBox25.Visible = True
        Else
            ComboBox25.Visible = False
        End If

        ' Politone and Monotone are set as opposites from the same flag.
        sounden.Checked = IntX.commutatore.SuppAcustico
        Politone.Checked = IntX.commutatore.SuppPolit
        Monotone.Checked = Not IntX.commutatore.SuppPolit

    End Sub

    ''' <summary>
    ''' This handler and the six after it show the event's combo when its box is ticked and hide it
    ''' otherwise. A hidden combo is skipped by TestCorrettezzaDati and its value is not written by
    ''' set_sound.
    ''' </summary>
    Private Sub CheckBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.Click
        If CheckBox1.Checked = True Then
            ComboBox18.Visible = True
        Else
            ComboBox18.Visible = False
        End If
    End Sub

    Private Sub CheckBox2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.Click
        If CheckBox2.Checked = True Then
            ComboBox19.Visible = True
        Else
            ComboBox19.Visible = False
        End If
    End Sub

    Private Sub CheckBox5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox5.Click
        If CheckBox5.Checked = True Then
            ComboBox20.Visible = True
        Else
            ComboBox20.Visible = False
        End If
    End Sub

    Private Sub CheckBox3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.Click
        If CheckBox3.Checked = True Then
            ComboBox22.Visible = True
        Else
            ComboBox22.Visible = False
        End If
    End Sub

    Private Sub CheckBox4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.Click
        If CheckBox4.Checked = True Then
            ComboBox23.Visible = True
        Else
            ComboBox23.Visible = False
        End If
    End Sub

    Private Sub CheckBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox6.Click
        If CheckBox6.Checked = True Then
            ComboBox24.Visible = True
        Else
            ComboBox24.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' The mapping is not in numeric order: CheckBox7 drives ComboBox25, matching the pairing used
    ''' in set_sound and get_sound.
    ''' </summary>
    Private Sub CheckBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox7.Click
        If CheckBox7.Checked = True Then
            ComboBox25.Visible = True
        Else
            ComboBox25.Visible = False
        End If
    End Sub

End Class

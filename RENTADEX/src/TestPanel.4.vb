' Test-bench form that switches between three modes picked by radio buttons (ECU, pressure sensor,
' USB). Each mode reuses the same controls, and the mode decides which timer drives live readings:
' Timer1 for ECU, Timer4 for the other two when an rs232 connection is up. A sensor or USB test
' starts in collauda_sens_usb, and Timer5 then steps a counter until it calls TESTESITO_sens_usb.
' A pass raises a progressive counter and rewrites the .tsp or .tsu file, whose line order must
' match what CaricaParametri_senspress and aprisetuptest_usb read back. Shared helpers push a full
' configuration through IntX and pack or extract bracket-tagged parameters in strings.
Partial Public Class TestPanel
    Inherits System.Windows.Forms.Form

    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents Timer5 As System.Windows.Forms.Timer

    Public Shared Sub SriviImpostazioni()
        ' Periodic refresh is switched off for the whole write sequence so it cannot interleave
        ' with the setup writes, and it is switched back on only at the very end.
        IntX.RefreshTimer.Enabled = False

        ' The last four arguments are fixed literals passed alongside the commutatore values.
        IntX.ScriviSetupCommutatore(IntX.commutatore.tcomm.valore, IntX.commutatore.tacomm.valore, IntX.commutatore.pcommup.valore, IntX.commutatore.lowpcomm.valore, 101, 11, 51, 21)
        IntX.ScriviSetupAvvisiAcustici()
        IntX.ScriviSetupIniettoreGas(IntX.iniettore_gas.pwm_freq.valore, IntX.iniettore_gas.tempo_speed_up.valore, IntX.iniettore_gas.duty_cycle.valore, IntX.iniettore_gas.Res_min.valore, IntX.iniettore_gas.Res_max.valore, IntX.iniettore_gas.Offset.valore, IntX.iniettore_gas.RispApertura.valore)

        IntX.ScriviSoglieLivello(IntX.commutatore.l1.valore, IntX.commutatore.l2.valore, IntX.commutatore.l3.valore, IntX.commutatore.l4.valore, IntX.commutatore.levelspeed.valore)
        IntX.ScriviSetupCanali(IntX.ECU.canali_impostati.valore)

        IntX.ScriviSetupRPM()
        IntX.ScriviSetupCalibratura()

        ' Load the MAP SENSOR table matrix into memory
        For n = 0 To 255
            ' array_tabella is one shared staging buffer. Each 256-entry table is copied in and
            ' sent by WriteTab before the next copy overwrites it, so every copy loop must stay
            ' directly ahead of its own WriteTab call.
            IntX.array_tabella(n) = array_SMAP(n)
        Next
        IntX.WriteTab(IntX.pressione.sensoremap)

        ' Load the GAS SENSOR table matrix into memory
        For n = 0 To 255
            IntX.array_tabella(n) = array_SPG(n)
        Next
        IntX.WriteTab(IntX.pressione.sensoregas)

        ' Load the TEMPERATURE SENSOR table matrix into memory
        For n = 0 To 255
            IntX.array_tabella(n) = array_STEMP(n)
        Next
        IntX.WriteTab(IntX.temperatura.sensore)


        For n = 0 To 255
            IntX.array_tabella(n) = array_SBTEMP(n)
        Next
        IntX.WriteTab(IntX.temperatura.sensorepcb)

        ' Load IRPM matrix into memory
        For n = 0 To 24
            ' The four 25-entry injector tables (entries 0 to 24) are placed side by side in the
            ' buffer, each starting at its own indirizzo offset. All four are staged before the
            ' single WriteTab call below.
            IntX.array_tabella(n + IntX.iniettore_gas.TabellaIntegratoreRPM.indirizzo) = array_IRPM(n)
        Next

        ' Load IMAP matrix into memory
        For n = 0 To 24
            IntX.array_tabella(n + IntX.iniettore_gas.TabellaIntegratoreMAP.indirizzo) = array_IMAP(n)
        Next

        ' Load IPG matrix into memory
        For n = 0 To 24
            IntX.array_tabella(n + IntX.iniettore_gas.TabellaCompensatorePressioneGas.indirizzo) = array_IPG(n)
        Next

        ' Load ITG matrix into memory
        For n = 0 To 24
            IntX.array_tabella(n + IntX.iniettore_gas.TabellaIntegratoreTGAS.indirizzo) = array_ITG(n)
        Next

        IntX.WriteTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)

        IntX.CangellaCodiciErrore()
        ' After the error codes are cleared, the map is written with a True flag. The pause that
        ' follows gives the device time before the send_comm(55) command.
        IntX.WriteMap(True)

        IntX.attendi(100)

        IntX.send_comm(55)

        'RESET ON  (commento per testare su power pc)
        IntX.attendi(200)

        ' This runs only if every write above returned normally.
        IntX.RefreshTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Both parameters are untyped, so the Select dispatches on the runtime type name. Example:
    ''' WriteParam("AB", 65) takes the Int32 branch and returns "ABA".
    ''' </summary>
    Public Shared Function WriteParam(stringa, ByVal value) As String
        Dim tipo As String
        tipo = value.GetType().Name

        Select Case tipo

            Case "Boolean"
                ' A Boolean becomes one character: Chr(255) for True, Chr(1) for False.
                If value = True Then
                    stringa = stringa & Chr(255)
                Else
                    stringa = stringa & Chr(1)

                End If

            Case "Char"

                stringa = stringa & value

            Case "Int32"

                ' An Int32 zero is written as a space rather than Chr(0). Any other Int32 becomes
                ' the character with that code, and Chr throws for codes outside its range.
                If value = 0 Then
                    stringa = stringa & " "
                Else
                    stringa = stringa & Chr(value)

                End If
            ' Types other than Boolean, Char and Int32 are also passed to Chr, so they must
            ' convert to a valid character code.
            Case Else
                stringa = stringa & Chr(value)

        End Select
        Return stringa
    End Function

    ''' <summary>
    ''' Scans stringa for an opening tag and its matching closing tag and returns the text between
    ''' them. Only target's characters after the first are compared, because the first is replaced
    ''' by "[" or "[/". If no closing tag is found, the function result is never assigned and it
    ''' returns Nothing.
    ''' </summary>
    Public Shared Function ReadParam(ByVal stringa As String, ByVal target As String) As String

        Dim result As String = ""
        Dim inizio As Boolean = True
        Dim partenza As Boolean = False
        Dim finito As Boolean = False
        Dim start As Integer
        Dim stop_ As Integer
        Dim targetin As String
        Dim targetfin As String
        Dim testo As String = ""

        For n = 1 To Len(stringa)
            If inizio = True Then
                testo = testo & Mid(stringa, n, 1)
                targetin = Mid(stringa, n + 0, Len(target) + 0)
                ' Example with target "[ID]" and stringa "x[ID]42[/ID]": at n=2, Mid gives "[ID]",
                ' so start = 2+4 = 6 and the search switches to the closing tag.
                targetfin = "[" & Mid(target, 2, Len(target) - 1)
                If targetin = targetfin Then
                    start = n + Len(target)
                    inizio = False
                    partenza = True
                    testo = ""
                End If

            Else
                ' While inside a value, the opening-tag test stays off until another "[" is seen.
                If Mid(stringa, n, 1) = "[" Then
                    inizio = True
                End If
            End If

            If partenza = True Then
                testo = testo & Mid(stringa, n + 1, 1)
                targetin = Mid(stringa, n, Len(target) + 1)
                ' The closing tag is one character longer than target, hence Len(target)+1. In the
                ' example, at n=8 Mid gives "[/ID]", so stop_ = 8 and the result is Mid(stringa,
                ' 6, 2) = "42".
                targetfin = "[/" & Mid(target, 2, Len(target) - 1)
                If targetin = targetfin Then
                    finito = True
                    stop_ = n
                    result = Mid(stringa, start, stop_ - start)
                    ReadParam = result
                    Exit For
                End If
            End If
        Next

    End Function


    ' Write the selected default configuration to the ECU
    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' The timer states are captured before Try so the Catch block can put them back if
        ' anything below throws.
        Dim t1 As Boolean = Timer1.Enabled
        Dim rt As Boolean = IntX.RefreshTimer.Enabled
        Try
            ' The chosen default is loaded from the Defaults folder under maindir, as "<ComboBox
            ' text>.xlc".
            XLC.ApriConfig(maindir & "Defaults\" & (ComboBox1.Text) & ".xlc")

            IntX.StartIntQuery("DEFAULT CONFIGURATION WRITING..", 345)

            ' Call the sub that performs the BOOTSTRAP writing
            Timer1.Enabled = False
            ' Timer1 is held off only for the SwitchPet call and then set True, whatever its
            ' earlier state.
            IntX.SwitchPet()
            Timer1.Enabled = True

            IntX.attendi(1000)
            ' Call the sub that reads the values written by the previous sub to adjust the value on
            ' the panel 
            Dim a As Boolean = IntX.RefreshTimer.Enabled
            ' Because Timer1 was just set True, b is True here, so on success Timer1 ends up
            ' enabled.
            Dim b As Boolean = Timer1.Enabled

            Timer1.Enabled = False
            IntX.RefreshTimer.Enabled = False
            RentaDex_Browser.wrs()
            IntX.StopIntQuery()
            Timer1.Enabled = b
            IntX.RefreshTimer.Enabled = a

        Catch
            ' On any exception the progress query is closed and both timers return to the states
            ' seen on entry.
            IntX.StopIntQuery()
            Timer1.Enabled = t1
            IntX.RefreshTimer.Enabled = rt
        End Try

    End Sub

    ' Check if the ECU communication is on ECU mode, and then enable or disable the 
    ' timer that refresh the data
    Private Sub RadioButton3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton3.CheckedChanged
        ' Timer3 works as a one-shot guard. While it is enabled, repeated selections skip the
        ' reload, and its first tick disables it again.
        If RadioButton3.Checked Then
            If Rdbtn_ECU.Checked = True Then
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

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        Timer3.Enabled = False
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ' Choosing a default configuration loads it at once and unlocks the write button
        ' (Button15).
        XLC.ApriConfig(maindir & "Defaults\" & (ComboBox1.Text) & ".xlc")
        Button15.Enabled = True
    End Sub

    Private Sub Rdbtn_senspg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdbtn_senspg.CheckedChanged
        ' The load flag blocks this handler while the form is initialising. Checked is tested
        ' because CheckedChanged also fires on the button being cleared.
        If Not load And Rdbtn_senspg.Checked Then
            Header_default(True)
            CaricaParametri_senspress()
            aprisetuptest_senspress()
            GroupBox3.Visible = False
            GroupBox7.Visible = True
            GroupBox7.Text = "Versione sensore"
            RadioButton1.Text = "M6300 BLUE"
            RadioButton1.ForeColor = Color.Blue
            RadioButton2.Text = "M6400 RED"
            RadioButton2.ForeColor = Color.Red
            RadioButton3.Text = "F400 GREEN"
            RadioButton3.ForeColor = Color.Green
            GroupBox10.Visible = False
            Button2.Visible = False
            Button3.Visible = False
            ' With the ECU-only buttons hidden, Button7 and its indicator PictureBox5 move up to
            ' the first row (y = 44).
            Button7.Location = New Point(33, 44)
            Button9.Visible = False
            Button10.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Location = New Point(6, 44)

            ' The sensor mode sets SCount and index to 4, and the ECU mode sets them to 0.
            SCount = 4
            index = 4
            ' With a serial link, live readings switch from Timer1 to Timer4, whose tick calls
            ' AggiornaParametri_senspress.
            If IntX.rs232_connection Then
                Timer1.Enabled = False
                Timer4.Enabled = True
            End If
        End If
    End Sub

    Private Sub Rdbtn_ECU_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdbtn_ECU.CheckedChanged
        If Not load And Rdbtn_ECU.Checked Then

            Header_default(True)
            CaricaParametri()
            aprisetuptest()
            GroupBox3.Visible = True
            GroupBox7.Visible = True
            GroupBox7.Text = "Versione ECU"
            RadioButton1.Text = "4 cilindri"
            RadioButton1.ForeColor = Color.Black
            RadioButton2.Text = "6 cilindri"
            RadioButton2.ForeColor = Color.Black
            RadioButton3.Text = "8 cilindri"
            RadioButton3.ForeColor = Color.Black
            GroupBox10.Visible = True
            Button2.Visible = True
            ' The ECU layout stacks rows 32 pixels apart at y = 44, 76 and 108, restoring the
            ' positions the other modes collapse.
            Button2.Location = New Point(33, 44)
            Button3.Visible = True
            Button3.Location = New Point(33, 76)
            Button7.Location = New Point(33, 108)
            Button9.Visible = True
            Button10.Visible = True
            PictureBox3.Visible = True
            PictureBox3.Location = New Point(6, 44)
            PictureBox4.Visible = True
            PictureBox4.Location = New Point(6, 76)
            PictureBox5.Location = New Point(6, 108)

            SCount = 0
            index = 0
            If IntX.rs232_connection Then
                Timer1.Enabled = True
                Timer4.Enabled = False
            End If
        End If
    End Sub

    Private Sub Rdbtn_usb_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Rdbtn_usb.CheckedChanged
        If Not load And Rdbtn_usb.Checked Then

            ' The USB mode calls Header_default with False and hides GroupBox7 too, and it leaves
            ' SCount and index unchanged.
            Header_default(False)
            CaricaParametri_usb()
            aprisetuptest_usb()
            GroupBox3.Visible = False
            GroupBox7.Visible = False
            GroupBox10.Visible = False
            Button2.Visible = False
            Button3.Visible = False
            Button7.Location = New Point(33, 44)
            Button9.Visible = False
            Button10.Visible = False
            PictureBox3.Visible = False
            PictureBox4.Visible = False
            PictureBox5.Location = New Point(6, 44)

            If IntX.rs232_connection Then
                Timer1.Enabled = False
                Timer4.Enabled = True
            End If
        End If
    End Sub

    Private Sub Timer4_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Timer4 serves only the sensor and USB modes. With the ECU mode selected, a tick only
        ' sets modalita.
        IntX.modalita = "RealTime"

        If Rdbtn_senspg.Checked Then
            AggiornaParametri_senspress()
        ElseIf Rdbtn_usb.Checked Then
            AggiornaParametri_usb()
        End If
    End Sub

    Private Sub Timer5_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer5.Tick


        ' STEPCOUNT is raised after the Select, so the first tick (value 0) does nothing. The
        ' labels change at 1 and 20, and the verdict runs on the tick where the count reaches 60.
        Select Case STEPCOUNT
            Case 1
                Label7.Text = "Testing.."
                Label7.ForeColor = Color.Orange
                Label8.Text = "Preparazione"
                Me.Refresh()

            Case 20
                Label8.Text = "Test parametri.."
            ' Both timers are stopped before the verdict so no further readings or steps occur
            ' while results are logged.
            Case Is >= 60

                Timer4.Enabled = False
                Timer5.Enabled = False
                TESTESITO_sens_usb()
                Button1.Enabled = True
                Button7.Enabled = True
        End Select
        STEPCOUNT = STEPCOUNT + 1
    End Sub

    Public Sub collauda_sens_usb()
        Button1.Enabled = False
        Button7.Enabled = False
        ' Starting Timer4 and Timer5 together runs live readings alongside the step counter until
        ' Timer5 stops both.
        STEPCOUNT = 0
        Timer4.Enabled = True
        Timer5.Enabled = True
    End Sub

    Public Sub AggiornaParametri_senspress()
        SCount = 4
        index = 4
        ' esito is reset to True before every reading pass. The LED turns green only if it is
        ' still True after both Pref calls.
        esito = True

        ' The raw value is scaled by 0.0195 and shown with two decimals. For example, a raw 200
        ' gives "3.90".
        Pref(Format(IntX.pressione.PGasADRES.valore * 0.0195, "0.00"), "   V")

        Pref(Format(IntX.pressione.MapADRES.valore * 0.0195, "0.00"), "   V")

        If esito Then
            PictureBox1.Image = My.Resources.led_medio_verde
        Else
            PictureBox1.Image = My.Resources.led_medio_rosso
        End If

    End Sub

    Sub CaricaParametri_senspress()
        ' Reads the .tsp file next to the executable. The read order must mirror
        ' salvasetuptest_senspress: four header lines, then the gas pair and the MAP pair, each
        ' written as cell 2 then cell 3.
        Dim nome_file As String = My.Application.Info.DirectoryPath & "\" & VarApp.nome_applicazione & ".tsp"

        If System.IO.File.Exists(nome_file) Then
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(nome_file)
            Dim linea As String
            Dim con_inizio As String = ""
            Dim con_fine As String = ""
            Dim map_inizio As String = ""
            Dim map_fine As String = ""

            linea = sr.ReadLine()         'Dicitura del file
            linea = sr.ReadLine()         'Path e nomefile
            linea = sr.ReadLine()         'Data di salvataggio
            linea = sr.ReadLine()         'Ora di salvataggio

            ' The stored final value comes before the initial one, so the two ReadLine calls fill
            ' con_fine first.
            con_fine = sr.ReadLine()      'leggo la tensione finale
            con_inizio = sr.ReadLine()      'leggo la tensione iniziale

            map_fine = sr.ReadLine()      'leggo la tensione finale
            map_inizio = sr.ReadLine()      'leggo la tensione iniziale
            sr.Close()

            DataGridView1.Rows.Clear()
            PADD("Tensione Sensore di pressione gas         ", con_inizio, con_fine)
            PADD("Tensione Sensore MAP                      ", map_inizio, map_fine)

        Else
            ' Reset the panel
            DataGridView1.Rows.Clear()
            ' With no saved file, each row starts from "5" and "0.1", the counter is shown as
            ' 0000, and the first variant is selected.
            PADD("Tensione Sensore di pressione gas         ", "5", "0.1")
            PADD("Tensione Sensore MAP                      ", "5", "0.1")
            ' The code prefix is "SP ", the month character, a space, the two-digit year and a
            ' dash.
            TextBox7.Text = "SP " + Me.getmonthchar(Now.Month) + " " + Format(Now, "yy") + "-"
            RadioButton1.Checked = True
            TextBox8.Text = Format(CInt(0), "0000")
            CheckBox1.Checked = True

        End If

    End Sub

    Public Sub TESTESITO_sens_usb()
        ' On a pass, the progressive counter is updated and saved. On a fail, only a log entry is
        ' written, with True as its argument.
        If esito = True Then
            Label7.Text = "Pass!"
            Label7.ForeColor = Color.GreenYellow
            Label8.Text = "Esito positivo," & vbNewLine & "Processo terminato"
            If Rdbtn_senspg.Checked Then
                inc_pro_senspress()
            ElseIf Rdbtn_usb.Checked Then
                inc_pro_usb()
            End If
            PictureBox5.Image = My.Resources.led_medio_verde
            Me.Refresh()
        Else
            Label7.Text = "Fail!"
            Label7.ForeColor = Color.Red
            Label8.Text = "Esito negativo," & vbNewLine & "Impossibile procedere"
            If Rdbtn_senspg.Checked Then
                TestLog_senspress(True)
            ElseIf Rdbtn_usb.Checked Then
                TestLog_usb(True)
            End If
            Me.Refresh()
        End If
    End Sub

    Public Sub inc_pro_usb()

        ' Both timers are paused while the log and setup file are written, then enabled again
        ' regardless of their earlier state.
        Timer4.Enabled = False
        IntX.RefreshTimer.Enabled = False

        ' Write the log file
        TestLog_usb(False)
        ' Write the test file
        If CheckBox1.Checked = True Then

            ' The counter advances only when CheckBox1 is ticked, but the setup file is rewritten
            ' either way.
            idpro_usb = idpro_usb + 1
            TextBox8.Text = Format(CInt(idpro_usb), "0000")

        End If
        salvasetuptest_usb()

        Label8.Text = "Archivio aggiornato"
        Timer4.Enabled = True
        IntX.RefreshTimer.Enabled = True
    End Sub
    Public Sub inc_pro_senspress()

        Timer4.Enabled = False
        IntX.RefreshTimer.Enabled = False

        ' Write the log file
        TestLog_senspress(False)
        ' Write the test file
        If CheckBox1.Checked = True Then
            ' Each sensor variant keeps its own counter, chosen by whichever of the three radio
            ' buttons is checked.
            If RadioButton1.Checked Then
                idpro_senspress_B = idpro_senspress_B + 1
                TextBox8.Text = Format(CInt(idpro_senspress_B), "0000")
            ElseIf RadioButton2.Checked Then
                idpro_senspress_R = idpro_senspress_R + 1
                TextBox8.Text = Format(CInt(idpro_senspress_R), "0000")
            ElseIf RadioButton3.Checked Then
                idpro_senspress_G = idpro_senspress_G + 1
                TextBox8.Text = Format(CInt(idpro_senspress_G), "0000")
            End If
        End If
        salvasetuptest_senspress()

        Label8.Text = "Archivio aggiornato"
        Timer4.Enabled = True
        IntX.RefreshTimer.Enabled = True
    End Sub
    Sub salvasetuptest_usb()
        Dim sw As System.IO.StreamWriter = Nothing
        Try
            Dim filename As String = My.Application.Info.DirectoryPath & "\" & VarApp.nome_applicazione & ".tsu"
            ' This StreamWriter constructor replaces any existing file. Its line order is the one
            ' aprisetuptest_usb reads back.
            sw = New System.IO.StreamWriter(filename)
            Dim r As String = ""

            sw.WriteLine(VarApp.nome_applicazione & " - USB Test file")
            sw.WriteLine(filename)

            sw.WriteLine(Format(Now, "dd/MM/yyyy"))
            sw.WriteLine(Format(Now, "HH:mm:ss"))

            sw.WriteLine(TextBox7.Text) 'Il nome del codice
            sw.WriteLine(TextBox10.Text) 'Il nome del codice
            sw.WriteLine(idpro_usb)

            ' The checkbox state is stored as "1" or "0"; the reader treats anything other than
            ' "1" as unchecked.
            If CheckBox1.Checked = True Then
                sw.WriteLine("1")
            Else
                sw.WriteLine("0")

            End If

            sw.Close()
            sw = Nothing
        Catch ex As Exception
            ' On failure the message is shown and the writer is disposed, with any error during
            ' disposal ignored.
            MsgBox(ex.Message)
            Try
                If sw IsNot Nothing Then sw.Dispose()
            Catch
            End Try
        End Try


    End Sub

    Sub salvasetuptest_senspress()
        Dim sw As System.IO.StreamWriter = Nothing
        Try
            Dim filename As String = My.Application.Info.DirectoryPath & "\" & VarApp.nome_applicazione & ".tsp"
            sw = New System.IO.StreamWriter(filename)
            Dim r As String = ""

            sw.WriteLine(VarApp.nome_applicazione & " - Pressure Sensor Test file")
            sw.WriteLine(filename)

            sw.WriteLine(Format(Now, "dd/MM/yyyy"))
            sw.WriteLine(Format(Now, "HH:mm:ss"))

            ' Cells 2 and 3 of the first two grid rows are written in the order
            ' CaricaParametri_senspress reads them.
            sw.WriteLine(DataGridView1.Rows(0).Cells(2).Value)
            sw.WriteLine(DataGridView1.Rows(0).Cells(3).Value)

            sw.WriteLine(DataGridView1.Rows(1).Cells(2).Value)
            sw.WriteLine(DataGridView1.Rows(1).Cells(3).Value)

            sw.WriteLine(TextBox7.Text) 'Il nome del codice
            sw.WriteLine(TextBox10.Text) 'Il nome del codice
            ' If none of the three variants is checked, no variant line is written, and the
            ' counters follow straight after TextBox10.
            If RadioButton1.Checked Then
                sw.WriteLine("M6300 BLUE")
            ElseIf RadioButton2.Checked Then
                sw.WriteLine("M6400 RED")
            ElseIf RadioButton3.Checked Then
                sw.WriteLine("F400 GREEN")
            End If

            ' All three variant counters are saved every time, not only the one just raised.
            sw.WriteLine(idpro_senspress_B)
            sw.WriteLine(idpro_senspress_R)
            sw.WriteLine(idpro_senspress_G)


            If CheckBox1.Checked = True Then
                sw.WriteLine("1")
            Else
                sw.WriteLine("0")

            End If

            sw.Close()
            sw = Nothing
        Catch ex As Exception
            MsgBox(ex.Message)
            Try
                If sw IsNot Nothing Then sw.Dispose()
            Catch
            End Try
        End Try
    End Sub


    Sub aprisetuptest_usb()

        Dim nome_file As String = My.Application.Info.DirectoryPath & "\" & VarApp.nome_applicazione & ".tsu"
        Dim new_month As Boolean = False
        Dim mydate As Date
        Dim linea As String
        Dim separa As String()
        ' With no .tsu file yet, defaults are loaded instead.
        If Not System.IO.File.Exists(nome_file) Then
            Carica_default_test()
        Else
            Dim sr As System.IO.StreamReader = New System.IO.StreamReader(nome_file)

            linea = sr.ReadLine()
            linea = sr.ReadLine()
            linea = sr.ReadLine()
            linea = sr.ReadLine()

            linea = sr.ReadLine()
            If Not getmonthchar(Now.Month) = Mid(linea, 5, 1) Then
                new_month = True
            End If

            ' The prefix is rebuilt from the current date rather than taken from the file.
            TextBox7.Text = "USB " + Me.getmonthchar(Now.Month) + " " + Format(Now, "yy") + "-"

            linea = sr.ReadLine()
            TextBox10.Text = linea
            linea = sr.ReadLine()
            idpro_usb = CInt(linea)
            TextBox8.Text = Format(CInt(idpro_usb), "0000")

            If new_month = True Then
                If MsgBox("E'stata rilevata una mensilità diversa da quella salvata nell'ultimo collaudo effettuato." + "Si desidera azzerare il contatore progressivo?", MsgBoxStyle.YesNo, "Azzeramento contatore") = MsgBoxResult.Yes Then
                    idpro_usb = 0
                    TextBox8.Text = Format(CInt(0), "0000")
                End If
            End If

            linea = sr.ReadLine()
            If linea = "1" Then
                CheckBox1.Checked = True
            Else
                CheckBox1.Checked = False

            End If
            sr.Close()
        End If
    End Sub

#Region "Valori da impostare"
    ''' <summary>
    ''' SCount and index are set to 4 in sensor mode and 0 in ECU mode.
    ''' </summary>
    Public SCount As Integer
    ''' <summary>
    ''' Progressive counters for the three sensor variants (R, G, B) and for USB, saved and restored
    ''' through the .tsp and .tsu files.
    ''' </summary>
    Dim idpro_senspress_R As Integer
    Dim idpro_senspress_G As Integer
    Dim idpro_senspress_B As Integer
    Dim idpro_usb As Integer
    Public index As Integer
#End Region
End Class

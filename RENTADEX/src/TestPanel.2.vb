' Drives a test-bench form for a controller with petrol and gas injector channel maps. The start
' button picks one of three test modes, connects, and hands off to a step counter that Timer2
' advances tick by tick through gas switching, parameter reading and the final verdict. ideconf
' identifies the unit, rewrites its channel maps for a 4, 6 or 8 injector layout chosen by radio
' buttons, restarts it and saves the setup, updating a counter for that layout. STEPCOUNT, the
' idpro counters and the IntX state are shared across handlers, and periodic timers are stopped
' around device calls and restarted after them. Configuration files picked through OpenFileDialog1
' are loaded by XLC.
Imports System.IO

Partial Public Class TestPanel
    Inherits System.Windows.Forms.Form

    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    ''' <summary>
    ''' Mode selectors read by Button7_Click and RadioButton2_CheckedChanged; whichever is checked
    ''' decides the parameter set and the test routine.
    ''' </summary>
    Friend WithEvents Rdbtn_senspg As System.Windows.Forms.RadioButton
    Friend WithEvents Rdbtn_ECU As System.Windows.Forms.RadioButton
    Friend WithEvents Rdbtn_usb As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Runs the configuration sequence in a fixed order: identify, read the channel setup, rewrite
    ''' the channel maps, set parameters, restart, save. Timer1 and IntX.RefreshTimer stay off and
    ''' the LED stays red until the last steps turn them back on.
    ''' </summary>
    Sub ideconf()
        'identifica ecu iniettore
        IntX.SOURCE = "ECU"
        IntX.RefreshTimer.Enabled = False
        PictureBox4.Image = My.Resources.led_medio_rosso
        Timer1.Enabled = False
        IntX.get_ecu_identity_only()
        IntX.attendinoev(100)
        Label8.Text = "Esito positivo," & vbCrLf & "Caricamento setup iniettori"
        Me.Refresh()

        Dim regx As String

        IntX.LeggiSetupCanali()
        IntX.attendinoev(80)
        If IntX.platform = "Platform : oCtANe" Then
            regx = TextBox7.Text
            ' Replace swaps every occurrence of the text's first five characters, not only the
            ' leading ones, so ABCDEFG becomes IMP88FG.
            regx = regx.Replace(Mid(regx, 1, 5), "IMP88")
            TextBox7.Text = regx
        End If
        If RadioButton2.Checked Then
            If IntX.platform = "Platform : oCtANe" Then
                ' Overwrites the fifth character with 6 and keeps the rest, so IMP88FG becomes
                ' IMP86FG. The Mid length Len-5 needs at least five characters in TextBox7.
                TextBox7.Text = Mid(TextBox7.Text, 1, 4) & "6" & Mid(TextBox7.Text, 6, Len(TextBox7.Text) - 5)

                ' Six-injector map: channels 1 to 6 take the bit values 1, 2, 4, 16, 32 and 64,
                ' skipping 8, and channels 7 and 8 take 0. The gas map mirrors the petrol one.
                IntX.iniettore_benzina.Canale1.valore = 1
                IntX.iniettore_benzina.Canale2.valore = 2
                IntX.iniettore_benzina.Canale3.valore = 4
                IntX.iniettore_benzina.Canale4.valore = 16
                IntX.iniettore_benzina.Canale5.valore = 32
                IntX.iniettore_benzina.Canale6.valore = 64
                IntX.iniettore_benzina.Canale7.valore = 0
                IntX.iniettore_benzina.Canale8.valore = 0

                IntX.iniettore_gas.Canale1.valore = 1
                IntX.iniettore_gas.Canale2.valore = 2
                IntX.iniettore_gas.Canale3.valore = 4
                IntX.iniettore_gas.Canale4.valore = 16
                IntX.iniettore_gas.Canale5.valore = 32
                IntX.iniettore_gas.Canale6.valore = 64
                IntX.iniettore_gas.Canale7.valore = 0
                IntX.iniettore_gas.Canale8.valore = 0
            Else

            End If
            ' The maps are set first, then channelrestorer gets the injector count, and the setup
            ' is written after attendinoev(100). The same three-call pattern repeats for 8 and 4.
            IntX.channelrestorer(Val(6))
            IntX.attendinoev(100)
            IntX.ScriviSetupCanali(6)
        Else 'se 4 o 8 iniettori
            'pet
            IntX.iniettore_benzina.Canale1.valore = 1
            IntX.iniettore_benzina.Canale2.valore = 2
            IntX.iniettore_benzina.Canale3.valore = 4
            IntX.iniettore_benzina.Canale4.valore = 8
            IntX.iniettore_benzina.Canale5.valore = 16
            IntX.iniettore_benzina.Canale6.valore = 32
            IntX.iniettore_benzina.Canale7.valore = 64
            IntX.iniettore_benzina.Canale8.valore = 128

            'gas
            IntX.iniettore_gas.Canale1.valore = 1
            IntX.iniettore_gas.Canale2.valore = 2
            IntX.iniettore_gas.Canale3.valore = 4
            IntX.iniettore_gas.Canale4.valore = 8
            IntX.iniettore_gas.Canale5.valore = 16
            IntX.iniettore_gas.Canale6.valore = 32
            IntX.iniettore_gas.Canale7.valore = 64
            IntX.iniettore_gas.Canale8.valore = 128

            ' Every layout other than six gets the full map 1 to 128. RadioButton3 selects 8, and
            ' any other case, including no button checked, falls through to 4.
            If RadioButton3.Checked Then
                IntX.channelrestorer(Val(8))
                IntX.attendinoev(100)
                IntX.ScriviSetupCanali(8)
            Else
                If IntX.platform = "Platform : oCtANe" Then
                    TextBox7.Text = Mid(TextBox7.Text, 1, 4) & "4" & Mid(TextBox7.Text, 6, Len(TextBox7.Text) - 5)
                Else

                End If
                IntX.channelrestorer(Val(4))
                IntX.attendinoev(100)
                IntX.ScriviSetupCanali(4)
            End If
        End If
        Label8.Text = "Esito positivo," & vbCrLf & "Identificazione in corso"
        Me.Refresh()

        set_ecuparam()

        ' The counter for the chosen layout advances only when CheckBox1 is checked, but TextBox8
        ' is refreshed either way. Format pads to four digits, so 7 shows as 0007, while 12345
        ' shows in full.
        If CheckBox1.Checked Then
            If RadioButton3.Checked Then
                idpro8 = idpro8 + 1
            ElseIf RadioButton2.Checked Then
                idpro6 = idpro6 + 1
            ElseIf RadioButton1.Checked Then
                idpro4 = idpro4 + 1
            End If
        End If
        If RadioButton3.Checked Then
            TextBox8.Text = Format(idpro8, "0000")
        ElseIf RadioButton2.Checked Then
            TextBox8.Text = Format(idpro6, "0000")
        ElseIf RadioButton1.Checked Then
            TextBox8.Text = Format(idpro4, "0000")
        End If


        Dim index2 As Integer
        index2 = 4


        Label8.Text = "Esito positivo," & vbCrLf & "Scrittura setup iniettori"
        Me.Refresh()
        IntX.attendi(100)
        ' RiavviaEcuNow sits between two attendi(100) pauses, and salvasetuptest runs only after
        ' the restart. The timers and the green LED come back last.
        IntX.RiavviaEcuNow()
        IntX.attendi(100)
        salvasetuptest()
        Label8.Text = "Esito positivo," & vbCrLf & "Aggiornamento archivio"
        Timer1.Enabled = True
        PictureBox4.Image = My.Resources.led_medio_verde
        IntX.RefreshTimer.Enabled = True
        Exit Sub


    End Sub

    ''' <summary>
    ''' Each mode loads its parameter set, turns its LEDs red and calls connecu. Only if
    ''' IntX.rs232_connection is true does it reset STEPCOUNT to 0 and run the test routine;
    ''' otherwise Label7 and Label8 show the failure. With no mode checked, nothing happens.
    ''' </summary>
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        If Rdbtn_ECU.Checked = True Then
            ' Only ECU mode sets configura and resets all four LEDs. The sensor and USB modes
            ' reset two LEDs and share collauda_sens_usb.
            configura = True
            CaricaParametri()
            PictureBox2.Image = My.Resources.led_medio_rosso
            PictureBox3.Image = My.Resources.led_medio_rosso
            PictureBox4.Image = My.Resources.led_medio_rosso
            PictureBox5.Image = My.Resources.led_medio_rosso

            connecu()
            If IntX.rs232_connection Then
                PictureBox2.Image = My.Resources.led_medio_verde
                STEPCOUNT = 0
                collauda()
            Else
                Label7.Text = "Fail!"
                Label7.ForeColor = Color.Red
                Label8.Text = "Impossibile Comunicare!"
            End If
        ElseIf Rdbtn_senspg.Checked = True Then

            CaricaParametri_senspress()
            PictureBox2.Image = My.Resources.led_medio_rosso
            PictureBox5.Image = My.Resources.led_medio_rosso
            connecu()
            If IntX.rs232_connection Then
                PictureBox2.Image = My.Resources.led_medio_verde
                STEPCOUNT = 0
                collauda_sens_usb()
            Else
                Label7.Text = "Fail!"
                Label7.ForeColor = Color.Red
                Label8.Text = "Impossibile Comunicare!"
            End If
        ElseIf Rdbtn_usb.Checked = True Then
            CaricaParametri_usb()
            PictureBox2.Image = My.Resources.led_medio_rosso
            PictureBox5.Image = My.Resources.led_medio_rosso
            connecu()
            If IntX.rs232_connection Then
                PictureBox2.Image = My.Resources.led_medio_verde
                STEPCOUNT = 0
                collauda_sens_usb()
            Else
                Label7.Text = "Fail!"
                Label7.ForeColor = Color.Red
                Label8.Text = "Impossibile Comunicare!"
            End If
        End If
    End Sub

    ''' <summary>
    ''' Timer1 is stopped while SwitchGas runs and restarted afterwards; Button9 does the same
    ''' around SwitchPet.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Timer1.Enabled = False

        IntX.SwitchGas()

        Timer1.Enabled = True
    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        Timer1.Enabled = False

        IntX.SwitchPet()

        Timer1.Enabled = True
    End Sub

    ''' <summary>
    ''' Works as a step sequencer: STEPCOUNT rises by one on every tick, and the Select fires
    ''' actions at fixed counts. With STEPCOUNT reset to 0, the first tick does nothing, the second
    ''' shows Testing, and the verdict comes on the tick that sees 50.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick


        Select Case STEPCOUNT
            Case 1
                Label7.Text = "Testing.."
                Label7.ForeColor = Color.Orange
                Label8.Text = "Preparazione"
                Me.Refresh()
            Case 20
                IntX.SwitchGas()
                Label8.Text = "Commutazione a gas" & vbCrLf & "(Test iniettori..)"
            Case 25 'aggiuntivo
                Label8.Text = "Test parametri.."
            Case 30

                ' Both timers stop while get_ecuparam and LeggiSetupIniettoreGas run, so no tick
                ' advances the sequence during the reads, and both restart afterwards.
                Timer2.Enabled = False
                Timer1.Enabled = False
                get_ecuparam()
                IntX.LeggiSetupIniettoreGas()

                Timer2.Enabled = True
                Timer1.Enabled = True
            ' Is >= 50 also catches any larger count. Timer2 is disabled before TESTESITO so the
            ' verdict runs once, and only this step re-enables the buttons.
            Case Is >= 50
                Timer2.Enabled = False

                TESTESITO()

                Button1.Enabled = True
                Button2.Enabled = True
                Button3.Enabled = True
                Button7.Enabled = True
        End Select
        STEPCOUNT = STEPCOUNT + 1
        Exit Sub
    End Sub

    Sub InjectorLoopTest()
        ' 255 is the sum of all eight channel values from 1 to 128.
        IntX.channeltest(255)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        InjectorLoopTest()
    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        Variabili_applicazione.settarget = "diagnosi"
        RentaDex_Setwin.Show()

    End Sub

    Private Sub Button11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        Me.Hide()
        RentaDex_RTMonitor.Show()
    End Sub

    ''' <summary>
    ''' Show does not wait for the window to close, so ModType is EASY only while Show runs and is
    ''' FULL again as soon as it returns.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        Variabili_applicazione.settarget = "sens"
        Variabili_applicazione.ModType = "EASY"
        RentaDex_Setwin.Show()
        Variabili_applicazione.ModType = "FULL"


    End Sub

    ''' <summary>
    ''' CheckedChanged fires on uncheck too, hence the inner test. In ECU mode Timer3 acts as a
    ''' latch: the first selection enables it and loads the test setup and parameters, and later
    ''' selections skip this while Timer3 stays enabled.
    ''' </summary>
    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked Then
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

    Private Sub ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        ' Saves only after a Yes answer.
        If MsgBox("Salvare la configurazione impostata correntemente?", MsgBoxStyle.YesNo, "Salvataggio configurazione") = MsgBoxResult.Yes Then
            salvasetuptest()
        End If
    End Sub

    ''' <summary>
    ''' A file accepted here is handled by OpenFileDialog1_FileOk below.
    ''' </summary>
    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        OpenFileDialog1.InitialDirectory = Variabili_applicazione.AexpPath
        OpenFileDialog1.FileName = ""
        OpenFileDialog1.Filter = "DEC Configuration File (*.xlc)|*.xlc"
        OpenFileDialog1.CheckPathExists = True
        OpenFileDialog1.ShowDialog()
    End Sub


    ''' <summary>
    ''' Creates the folder if it is missing and records Ftype in Variabili_applicazione.filetype
    ''' before showing the shared dialog. The chosen file still goes to XLC.ApriConfig through
    ''' FileOk.
    ''' </summary>
    Public Sub ApriFile(ByVal Ftype As String, ByVal filter As String, ByVal path As String, ByVal fname As String)

        If Directory.Exists(path) = False Then MkDir(path)
        Variabili_applicazione.filetype = Ftype
        OpenFileDialog1.Filter = filter
        OpenFileDialog1.InitialDirectory = path
        OpenFileDialog1.FileName = fname
        OpenFileDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Raised only when a file is accepted, so cancelling leaves Label9 and Button15 unchanged.
    ''' Button15 is enabled only after XLC.ApriConfig returns.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialog1.FileOk
        XLC.ApriConfig(OpenFileDialog1.FileName)
        Label9.Text = OpenFileDialog1.FileName
        Button15.Enabled = True
    End Sub
End Class

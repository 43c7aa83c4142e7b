''' <summary>
''' Shows the contents of a configuration file opened through XLC.ApriConfig as rows, each with a
''' green or red LED for whether a section is present and a text for what it matched. Load sets
''' IntX.SOURCE to "XLC", disables the browser form and fills the rows through LoadXLC and
''' LoadParam. FormClosing sets the source back to "ECU" unless the close is cancelled. XLCMODIF
''' marks unsaved changes and triggers a Yes/No/Cancel prompt on close. In wizard mode the buttons
''' move WStep and RentaDex_Wizard forward instead of writing to the ECU.
''' </summary>
Public Class XLCViewer
    ''' <summary>
    ''' Must be set by the caller before the form loads, because Load reads it straight away.
    ''' </summary>
    Public TARGETFILE As String
    ''' <summary>
    ''' Copy of TARGETFILE taken at Load, used for the save dialog's folder and default name.
    ''' </summary>
    Public ORTARGETFILE As String
    Private Sub XLCViewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        ' On Yes, jumpreopen is set to True before the dialog, whereas Button1 sets it to False.
        ' If the dialog is not confirmed, the close is cancelled and the source stays "XLC".
        If XLCMODIF = True Then
            Select Case MsgBox(Languages.GetWord("xlcmodsdm"), MsgBoxStyle.YesNoCancel, Title:=Languages.GetWord("xlcmodsdt"))
                Case MsgBoxResult.Yes
                    RentaDex_Browser.jumpreopen = True
                    RentaDex_Browser.SaveFile.InitialDirectory = System.IO.Path.GetDirectoryName(ORTARGETFILE) + "\"
                    RentaDex_Browser.SaveFile.CheckPathExists = True
                    RentaDex_Browser.SaveFile.FileName = ORTARGETFILE
                    RentaDex_Browser.SaveFile.Filter = "DEC Configuration File (*.xlc)|*.xlc"
                    RentaDex_Browser.Refresh()
                    If RentaDex_Browser.SaveFile.ShowDialog() <> DialogResult.OK Then
                        e.Cancel = True
                        Exit Sub
                    End If
                    IntX.SOURCE = "ECU"
                Case MsgBoxResult.No
                    IntX.SOURCE = "ECU"
                Case MsgBoxResult.Cancel
                    e.Cancel = True
                    Exit Sub
            End Select
        Else
            IntX.SOURCE = "ECU"
        End If
        ' In wizard mode the step moves forward only when leaving step 2. Otherwise the ECU type
        ' is read again now that the source is "ECU", and the browser that Load disabled is
        ' enabled again.
        If Variabili_applicazione.WIZMODE = True Then
            If WStep = 2 Then
                WStep += 1
                RentaDex_Wizard.StepShow()
            End If
        Else

            IntX.get_ecutype()

            RentaDex_Browser.Enabled = True
        End If

    End Sub
    Private Sub XLCViewer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = VarApp.Icon
        Button3.Visible = False
        ' Taken before LoadXLC, so the save paths keep the file the viewer was opened with.
        ORTARGETFILE = TARGETFILE
        ' The source stays "XLC" while this viewer is open. Every closing path sets it back to
        ' "ECU"; a cancelled close keeps it.
        IntX.SOURCE = "XLC"
        LoadXLC(TARGETFILE)
        ' Must follow LoadXLC, because ECU_type in the title comes from the configuration just
        ' opened.
        Me.Text = VarApp.nome_applicazione + " " + versioneapplicazione + " - " + System.IO.Path.GetFileNameWithoutExtension(TARGETFILE) + "-ET" + CStr(IntX.ECU.ECU_type.valore)
        If Variabili_applicazione.WIZMODE = True Then
            Button3.Visible = True
            Button10.BackgroundImage = My.Resources.Resources.OK
            ' At wizard step 10, Button1 shows the decline image and Button1_Click only closes the
            ' form.
            If WStep = 10 Then Button1.BackgroundImage = My.Resources.Resources.decline
        Else
            Button10.BackgroundImage = My.Resources.Resources.Writeecu
        End If
        ' Reset after loading, so that filling the rows does not count as a change.
        XLCMODIF = False

        Label1.Text = TARGETFILE + Chr(13) + Chr(10) + CStr(FileDateTime(TARGETFILE))
        RentaDex_Browser.OpenFile.InitialDirectory = System.IO.Path.GetDirectoryName(TARGETFILE) + "\"
        RentaDex_Browser.SaveFile.InitialDirectory = System.IO.Path.GetDirectoryName(TARGETFILE) + "\"
        RentaDex_Browser.SendToBack()
        ' Stays disabled until FormClosing enables it again, which happens only outside wizard
        ' mode.
        RentaDex_Browser.Enabled = False
        Me.TopMost = True
        Me.BringToFront()
    End Sub
    Sub LoadXLC(ByVal TARGETFILE As String)


        ' Must run first, because every flag and IntX value read below comes from this call.
        XLC.ApriConfig(TARGETFILE)

        LoadParam(P1, Languages.GetWord("Basemap"), XLC.Flag_Mappabase, RiconosciMappa(Variabili_applicazione.basemap_path, ".dbm", IntX.array_mappa_base_gas))


        LoadParam(P2, Languages.GetWord("Iniettore"), XLC.Flag_Iniettore_gas, RiconosciIniettore())
        Dim canalizzatore As String = ""
        ' Builds one "(petrol-gas)" pair per configured channel, up to eight. For example, four
        ' channels wired 1→4, 2→3, 3→2, 4→1 give "(1-4)(2-3)(3-2)(4-1)", which the Select below
        ' turns into "4 Flipped". Zero channels give an empty string.
        For a = 0 To IntX.ECU.canali_impostati.valore - 1
            Select Case a
                Case 0
                    canalizzatore = canalizzatore + "(" + CStr(get_num_from_byte(IntX.iniettore_benzina.Canale1.valore)) + "-" + CStr(get_num_from_byte(IntX.iniettore_gas.Canale1.valore)) + ")"
                Case 1
                    canalizzatore = canalizzatore + "(" + CStr(get_num_from_byte(IntX.iniettore_benzina.Canale2.valore)) + "-" + CStr(get_num_from_byte(IntX.iniettore_gas.Canale2.valore)) + ")"
                Case 2
                    canalizzatore = canalizzatore + "(" + CStr(get_num_from_byte(IntX.iniettore_benzina.Canale3.valore)) + "-" + CStr(get_num_from_byte(IntX.iniettore_gas.Canale3.valore)) + ")"
                Case 3
                    canalizzatore = canalizzatore + "(" + CStr(get_num_from_byte(IntX.iniettore_benzina.Canale4.valore)) + "-" + CStr(get_num_from_byte(IntX.iniettore_gas.Canale4.valore)) + ")"
                Case 4
                    canalizzatore = canalizzatore + "(" + CStr(get_num_from_byte(IntX.iniettore_benzina.Canale5.valore)) + "-" + CStr(get_num_from_byte(IntX.iniettore_gas.Canale5.valore)) + ")"
                Case 5
                    canalizzatore = canalizzatore + "(" + CStr(get_num_from_byte(IntX.iniettore_benzina.Canale6.valore)) + "-" + CStr(get_num_from_byte(IntX.iniettore_gas.Canale6.valore)) + ")"
                Case 6
                    canalizzatore = canalizzatore + "(" + CStr(get_num_from_byte(IntX.iniettore_benzina.Canale7.valore)) + "-" + CStr(get_num_from_byte(IntX.iniettore_gas.Canale7.valore)) + ")"
                Case 7
                    canalizzatore = canalizzatore + "(" + CStr(get_num_from_byte(IntX.iniettore_benzina.Canale8.valore)) + "-" + CStr(get_num_from_byte(IntX.iniettore_gas.Canale8.valore)) + ")"
            End Select

        Next
        Dim testo As String
        ' Only these four exact strings get a name. Any other wiring, including a partly flipped
        ' one, is shown as the raw pair list.
        Select Case canalizzatore
            Case "(1-1)(2-2)(3-3)(4-4)"
                testo = "4 Straight"
            Case "(1-1)(2-2)(3-3)(4-4)(5-5)(6-6)"
                testo = "6 Straight"
            Case "(1-4)(2-3)(3-2)(4-1)"
                testo = "4 Flipped"
            Case "(1-6)(2-5)(3-4)(4-3)(5-2)(6-1)"
                testo = "6 Flipped"
            Case Else
                testo = canalizzatore
        End Select

        Dim s_comm As String = ""
        ' With both tests on, tcomm 30 and tacomm 15 give "GAS >30<15". If only the second test is
        ' on, the text starts with "<".
        If IntX.commutatore.TestTempCommutaz = True Then s_comm = "GAS >" + CStr(IntX.commutatore.tcomm.valore)
        If IntX.commutatore.TestTempCongelamento = True Then s_comm = s_comm + "<" + CStr(IntX.commutatore.tacomm.valore)
        LoadParam(P3, Languages.GetWord("Channels"), XLC.Flag_Canalizzatore, testo)
        LoadParam(P4, Languages.GetWord("Switching"), XLC.Flag_Commutatore, s_comm)
        LoadParam(P5, Languages.GetWord("Level indication"), XLC.Flag_Indicatore, RiconosciSensore())
        LoadParam(P6, Languages.GetWord("Acoustic support"), XLC.Flag_Segnalatore_acustico, "")
        ' Values are stored in hundredths. The maximum gas pressure is built from a high and a low
        ' byte, so PGas_massimoH 1 with PGas_massimo 44 gives (256+44)/100 = "3.00".
        LoadParam(P7, Languages.GetWord("Reducer"), XLC.Flag_Riduttore, _
        "MAP: " + Format(IntX.riduttore.Map_minimo.valore / 100, "0.00") + "-" + Format(IntX.riduttore.Map_massimo.valore / 100, "0.00") + _
        "bar GAS: " + Format(IntX.riduttore.PGas_minimo.valore / 100, "0.00") + "-" + Format((IntX.riduttore.PGas_massimoH.valore * 256 + IntX.riduttore.PGas_massimo.valore) / 100, "0.00"))

        LoadParam(P8, Languages.GetWord("snamemap"), XLC.Flag_Sens_Press_Map, RiconosciSensorePressTemp(Variabili_applicazione.Table_path, ".sen_map", Variabili_applicazione.array_SMAP))
        LoadParam(P9, Languages.GetWord("snamepgas"), XLC.Flag_Sens_Press_Gas, RiconosciSensorePressTemp(Variabili_applicazione.Table_path, ".sen_pgs", Variabili_applicazione.array_SPG))
        LoadParam(P10, Languages.GetWord("snametemp"), XLC.Flag_Sens_Temp, RiconosciSensorePressTemp(Variabili_applicazione.Table_path, ".sen_tem", Variabili_applicazione.array_STEMP))
        LoadParam(P11, Languages.GetWord("tempsk"), XLC.Flag_Sens_Temp_PCB, RiconosciSensorePressTemp(Variabili_applicazione.Table_path, ".sen_btem", Variabili_applicazione.array_SBTEMP))
        LoadParam(P13, Languages.GetWord("PGasInt"), XLC.Flag_Int_Press_Gas, RiconosciIntegratore(Variabili_applicazione.Table_path, ".gpc", Variabili_applicazione.array_IPG))
        LoadParam(P14, Languages.GetWord("TempInt"), XLC.Flag_Int_Temp_Gas, RiconosciIntegratore(Variabili_applicazione.Table_path, ".gtc", Variabili_applicazione.array_ITG))
        ' Row P12 depends on the setup. Over RS232 on the IMP6 platform, or without the matrix
        ' flag, P12 and P15 show the MAP and RPM integrators. In any other case P12 shows the
        ' matrix integrator and P15 is not filled.
        If MatrixIntFlag = True Then
            If IntX.rs232_connection And IntX.platform = "Platform : IMP6" Then
                LoadParam(P12, Languages.GetWord("MapInt"), XLC.Flag_Int_Map, RiconosciIntegratore(Variabili_applicazione.Table_path, ".mpc", Variabili_applicazione.array_IMAP))
                LoadParam(P15, Languages.GetWord("RPMInt"), XLC.Flag_Int_RPM, RiconosciIntegratore(Variabili_applicazione.Table_path, ".rpmc", Variabili_applicazione.array_IRPM))
            Else
                LoadParam(P12, Languages.GetWord("MatrInt"), XLC.Flag_IntMatrix, RiconosciMatrice(Variabili_applicazione.Table_path, ".dmi", Variabili_applicazione.MatrixIntBK))

            End If
        Else
            LoadParam(P12, Languages.GetWord("MapInt"), XLC.Flag_Int_Map, RiconosciIntegratore(Variabili_applicazione.Table_path, ".mpc", Variabili_applicazione.array_IMAP))
            LoadParam(P15, Languages.GetWord("RPMInt"), XLC.Flag_Int_RPM, RiconosciIntegratore(Variabili_applicazione.Table_path, ".rpmc", Variabili_applicazione.array_IRPM))
        End If

    End Sub

    ''' <summary>
    ''' Fills one row: the link caption, an LED chosen by presflag, and the match text. The text is
    ''' set even when the flag is False, but it is then hidden.
    ''' </summary>
    Sub LoadParam(ByVal targetcont As XLCParCont, ByVal linkname As String, ByVal presflag As Object, ByVal corrispondenza As String)
        targetcont.Link.Text = linkname
        Dim immagineled As System.Drawing.Image = Nothing

        Select Case presflag
            Case True
                immagineled = My.Resources.led_piccolo_verde
                targetcont.Label.Visible = True
            Case False
                immagineled = My.Resources.led_piccolo_rosso
                targetcont.Label.Visible = False
        End Select
        ' If presflag matched neither case, the image set here is Nothing.
        targetcont.led.Image = immagineled
        targetcont.Label.Text = corrispondenza
        targetcont.Visible = True

    End Sub
    ''' <summary>
    ''' In wizard mode this moves to step 8 and closes. Because WStep is then not 2, FormClosing
    ''' does not advance the wizard again.
    ''' </summary>
    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        If Variabili_applicazione.WIZMODE = True Then
            WStep = 8
            RentaDex_Wizard.NEXTSTEP()
            Me.Close()

            Exit Sub
        End If

        Me.Enabled = False
        ' Source and XLCMODIF are reset before RentaDex_Browser.wrs, so the close that follows
        ' neither prompts to save nor changes the source.
        IntX.SOURCE = "ECU"
        XLCMODIF = False

        RentaDex_Browser.wrs()

        ' Mono ignores Close on a disabled form.
        Me.Enabled = True
        Me.Close()
    End Sub
    'salvataggio file
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' At wizard step 10 this button acts as decline and closes the form without saving.
        If WIZMODE = True And WStep = 10 Then
            Me.Close()
            Exit Sub
        End If
        ' False here marks a save that is not part of closing, unlike the save started from
        ' FormClosing. The dialog's result is not checked in this method.
        RentaDex_Browser.jumpreopen = False
        RentaDex_Browser.SaveFile.InitialDirectory = System.IO.Path.GetDirectoryName(ORTARGETFILE) + "\"
        RentaDex_Browser.SaveFile.CheckPathExists = True
        RentaDex_Browser.SaveFile.Filter = "DEC Configuration File (*.xlc)|*.xlc"
        RentaDex_Browser.Refresh()
        RentaDex_Browser.SaveFile.ShowDialog()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The preview draws its pages through PrintDocument1_PrintPage, which passes them on to
        ' PrintReport.
        PrintPreviewDialog1.Document = PrintDocument1
        PrintPreviewDialog1.ShowDialog()
        PrintPreviewDialog1.ShowIcon = True
    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As System.Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        PrintReport(sender, e, PrintDocument1)

    End Sub


    ''' <summary>
    ''' This button is shown only in wizard mode and simply closes the form, which runs FormClosing.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class

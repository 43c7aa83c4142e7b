' Runs a numbered setup sequence whose position is kept in the shared WStep counter. Button2 moves
' forward one step and Button3 moves back one step, and both then call StepShow. StepShow's Select
' Case does the work for the step just entered: it connects to the ECU, checks the plate, saves a
' default configuration, opens a settings window, starts acquisition, saves the file or finishes.
' The eleven pb images track progress. Positions before the current step show OK1, the current
' step shows gear_321, and later steps show NoAction1. Timer1 repaints these images through
' STEPSHOWLABELS. The brand, model and engine lists mirror the subfolder tree under AexpPath, and
' Button1 creates missing folders in that tree. LoadDefaultSetup copies the LPG or CNG default
' table files into IntX.array_tabella through AggiornaArrayDaPag before calling IntX.WriteTab.
Imports System.IO.Ports
Imports System.IO

Public Class RentaDex_Wizard
    ''' <summary>
    ''' Takes IntX.ECU.identita.valore when step 0 runs, right after the connection attempt, whether
    ''' or not that attempt succeeded.
    ''' </summary>
    Dim ECUIDSTARRT As String

    ''' <summary>
    ''' Both buttons are disabled before advancing. The step entered through StepShow then
    ''' re-enables Button2 (and Button3 from step 1 on). No step re-enables Button1; only typing in
    ''' a combo box turns it back on.
    ''' </summary>
    Public Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Button2.Enabled = False
        Button1.Enabled = False
        NEXTSTEP()
    End Sub
    ''' <summary>
    ''' Moves forward one step. Steps 0 and 2 may decrement WStep again inside StepShow when their
    ''' precondition fails, so a failed step leaves the counter where it was before the click.
    ''' </summary>
    Public Sub NEXTSTEP()
        WStep = WStep + 1
        StepShow()
    End Sub
    ''' <summary>
    ''' WIZMODE is always cleared. The whole application exits only while ControlBox is still False
    ''' (step 3 sets it True) and WStep is below 2. For example, closing at step 1 ends the program,
    ''' but closing after step 3 only closes this form.
    ''' </summary>
    Private Sub RentaDex_Wizard_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        WIZMODE = False ' Disattivo wizard mode
        If ControlBox = False Then 'Se non sono nella configurazione finale
            If WStep < 2 Then ' Se non ho ancora letto la ECU
                Application.Exit()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills the brand list from disk and applies the current language before drawing the first
    ''' screen.
    ''' </summary>
    Private Sub Wizard_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        WIZMODE = True
        ImportaMarchi()
        Languages.RefreshForm(Me, ToolTip1)
        Me.Icon = VarApp.Icon
        Me.Text = Languages.GetWord("WizardTitle")
        Icon = VarApp.Icon
        ' The wizard starts at -1 rather than 0, so the first Next click enters step 0, which is
        ' where the ECU connection is attempted.
        WStep = -1
        StepShow()
    End Sub
    ''' <summary>
    ''' win is untyped, so ShowDialog is called late-bound. Once the modal dialog returns, the
    ''' shared setwinok flag is read, and the wizard advances and redraws only when that flag is
    ''' True.
    ''' </summary>
    Public Sub showwin(ByVal win)
        win.ShowDialog()
        If setwinok = True Then
            WStep = WStep + 1
            StepShow()
        End If
    End Sub
    ''' <summary>
    ''' Every case reacts to the WStep value that the caller has just set. Going back with Button3
    ''' therefore re-executes a step's actions: returning to step 2 saves the default configuration
    ''' again, and returning to steps 3 to 8 reopens the settings window.
    ''' </summary>
    Public Sub StepShow()
        Dim ua As Integer

        Select Case WStep
            Case -1
                ' Prima fase: disconnessione interfaccia e 
                'attivazione connessioni rit002
                Button3.Enabled = False
                ' Step -1 hides the vehicle frames and all status images and labels, leaving only
                ' the start text. Back is disabled so WStep cannot go below -1 from the buttons.
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False

                pb1.Image = MyResources.NoAction1
                pb2.Image = MyResources.NoAction1
                pb3.Image = MyResources.NoAction1
                pb4.Image = MyResources.NoAction1
                pb5.Image = MyResources.NoAction1
                pb6.Image = MyResources.NoAction1
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1

                pb1.Visible = False
                pb2.Visible = False
                pb3.Visible = False
                pb4.Visible = False
                pb5.Visible = False
                pb6.Visible = False
                pb7.Visible = False
                pb8.Visible = False
                pb9.Visible = False
                pb10.Visible = False
                pb11.Visible = False

                l1.Visible = False
                l2.Visible = False
                l3.Visible = False
                l4.Visible = False
                l5.Visible = False
                l6.Visible = False
                l7.Visible = False
                l8.Visible = False
                l9.Visible = False
                l10.Visible = False
                l11.Visible = False

                Label22.Text = Languages.GetWord("Start")
            Case 0
                ' 2-- Spiegazione del programma
                Button3.Enabled = False
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False

                pb1.Image = MyResources.NoAction1
                pb2.Image = MyResources.NoAction1
                pb3.Image = MyResources.NoAction1
                pb4.Image = MyResources.NoAction1
                pb5.Image = MyResources.NoAction1
                pb6.Image = MyResources.NoAction1
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1

                Label22.Text = Languages.GetWord("Start")
                ' The connect call is made only when no connection exists, so an already open link
                ' is not toggled off.
                If IntX.rs232_connection = False Then
                    RentaDex_Browser.ConnettiDisconnetti()
                End If
                ECUIDSTARRT = IntX.ECU.identita.valore
                ' The connection state is tested again after the attempt. If it is still down,
                ' WStep returns to -1 while this screen stays, and the next Next click retries the
                ' connection.
                If IntX.rs232_connection = False Then
                    MsgBox(Languages.GetWord("noecuconn"))
                    WStep = WStep - 1
                Else
                    Label20.Tag = "StartECUconn"
                End If

            Case 1
                '3-- Indicazioni plaque
                Button3.Enabled = True
                Button2.Enabled = True
                ' Step 1 shows the vehicle entry frames and makes all eleven images and labels
                ' visible, with only pb1 marked as current.
                frame_auto.Visible = True
                frame_inst.Visible = True
                GroupBox2.Visible = True

                pb1.Image = MyResources.gear_321
                pb2.Image = MyResources.NoAction1
                pb3.Image = MyResources.NoAction1
                pb4.Image = MyResources.NoAction1
                pb5.Image = MyResources.NoAction1
                pb6.Image = MyResources.NoAction1
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                pb1.Visible = True
                pb2.Visible = True
                pb3.Visible = True
                pb4.Visible = True
                pb5.Visible = True
                pb6.Visible = True
                pb7.Visible = True
                pb8.Visible = True
                pb9.Visible = True
                pb10.Visible = True
                pb11.Visible = True

                l1.Visible = True
                l2.Visible = True
                l3.Visible = True
                l4.Visible = True
                l5.Visible = True
                l6.Visible = True
                l7.Visible = True
                l8.Visible = True
                l9.Visible = True
                l10.Visible = True
                l11.Visible = True
                ' The repaint is forced here so the new images and frames appear at once, before
                ' the handler returns.
                Me.Update()
                Me.Refresh()
                Label22.Text = l1.Text 'auto
                Label20.Visible = False

            Case 2
                'marca modello e motorizzazione selezionati
                If TextBox1.Text = "" Then
                    If TextBox1.Text = "" Then
                        TextBox1.BackColor = Color.Red
                    Else
                        TextBox1.BackColor = Color.White
                    End If
                    MsgBox(Languages.GetWord("needplaque"))
                    WStep = WStep - 1
                Else
                    If TextBox1.Text <> "" Then
                        TextBox1.BackColor = Color.White
                    End If

                    frame_auto.Visible = False
                    frame_inst.Visible = False
                    GroupBox2.Visible = False

                    Button3.Enabled = True
                    Button2.Enabled = True
                    pb1.Image = MyResources.OK1
                    pb2.Image = MyResources.OK1
                    pb3.Image = MyResources.gear_321
                    pb4.Image = MyResources.NoAction1
                    pb5.Image = MyResources.NoAction1
                    pb6.Image = MyResources.NoAction1
                    pb7.Image = MyResources.NoAction1
                    pb8.Image = MyResources.NoAction1
                    pb9.Image = MyResources.NoAction1
                    pb10.Image = MyResources.NoAction1
                    pb11.Image = MyResources.NoAction1
                    Me.Update()
                    Me.Refresh()
                    ' Notes and plate are copied into the ECU field values before anything is
                    ' initialised or saved.
                    IntX.ECU.note.valore = TextBox8.Text
                    IntX.ECU.targa.valore = TextBox1.Text
                    ' Brand and model are joined with a space. For example, "FIAT" and "PUNTO"
                    ' give "FIAT PUNTO", 10 characters, which is stored whole.
                    If Len(ComboBox1.Text & " " & ComboBox2.Text) > 31 Then
                        ' Only the first 31 characters are kept. For example, a 40-character
                        ' brand-and-model string is cut to its characters 1 through 31.
                        IntX.ECU.automobile.valore = Mid((ComboBox1.Text & " " & ComboBox2.Text), 1, 31)
                    Else
                        IntX.ECU.automobile.valore = ComboBox1.Text & " " & ComboBox2.Text
                    End If

                    ' IntX.ECUInit is called only when the installation date field still reads
                    ' "000000". The form is disabled for the duration of that call.
                    If IntX.ECU.datainstallazione.valore = "000000" Then
                        Me.Enabled = False
                        IntX.ECUInit()
                        Me.Enabled = True
                        RentaDex_Browser.Enabled = True
                    End If

                    ' The form stays disabled while the configuration is read back and saved, and
                    ' is re-enabled at the end of this branch.
                    Me.Enabled = False
                    Languages.ReadConfigFromECU()
                    If Not Directory.Exists(FexpPath & "\Defaults\") Then MkDir(FexpPath & "\Defaults\")
                    RentaDex_Browser.jumpreopen = False
                    ' The default configuration is named after the plate. For example, plate
                    ' "AB123CD" gives FexpPath & "Defaults\AB123CD.xlc", which is saved first and
                    ' then shown.
                    Dim path As String = FexpPath & "Defaults\" & TextBox1.Text & ".xlc"
                    XLC.SalvaConfig(path)
                    RentaDex_Browser.ShowConfigWOS(path)

                    Me.Enabled = True
                End If
            Case 3 '4-- Canalizzazione

                ' Steps 3 to 8 share one pattern. wizardmode is set, settarget is given a section
                ' key, and the same settings window is opened through RentaDex_Browser.setwinopen,
                ' with RentaDex_Setwin placed on top.
                wizardmode = True
                settarget = "canalizz"
                RentaDex_Browser.Enabled = True
                ' From this step on, ControlBox is True. The wizard is no longer kept on top, and
                ' closing it no longer exits the application (see FormClosing).
                TopMost = False
                ControlBox = True
                RentaDex_Setwin.TopMost = True
                Label22.Text = l3.Text 'CANALIZZAZIONE
                Button2.Visible = True
                RentaDex_Browser.setwinopen()
            ' Gas injector section. Unlike step 3, this step also redraws the images, marking pb1
            ' to pb3 done and pb4 current.
            Case 4 '5-- GAS INJECTOR
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.gear_321
                pb5.Image = MyResources.NoAction1
                pb6.Image = MyResources.NoAction1
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Me.Update()
                Me.Refresh()
                wizardmode = True
                settarget = "ginj"
                RentaDex_Setwin.TopMost = True
                Label22.Text = l4.Text ' GAS INJECTOR
                Button2.Visible = True
                Button2.Enabled = True
                RentaDex_Browser.setwinopen()
            ' Sensor section. It also turns on EasySens and sets IntX.SOURCE to "ECU" before the
            ' settings window opens.
            Case 5 '6-- SENSORISTICA
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.gear_321
                pb6.Image = MyResources.NoAction1
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Me.Update()
                Me.Refresh()
                EasySens = True 'Modalita' facilitata
                wizardmode = True
                settarget = "sens"
                RentaDex_Setwin.TopMost = True
                Label22.Text = l5.Text ' SENSORISTICA
                Button2.Visible = True
                Button2.Enabled = True
                IntX.SOURCE = "ECU"
                RentaDex_Browser.setwinopen()
            ' Switch section, with settarget "comm" and pb6 current.
            Case 6 '7-- COMMUTATORE
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.gear_321
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Me.Update()
                Me.Refresh()
                wizardmode = True
                settarget = "comm"

                RentaDex_Setwin.TopMost = True
                Label22.Text = l6.Text ' COMMUTATORE
                Button2.Visible = True
                Button2.Enabled = True
                RentaDex_Browser.setwinopen()

            ' Level indicator section, with settarget "livello" and pb7 current.
            Case 7 '8-- INDICATORE DI LIVELLO
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.OK1
                pb7.Image = MyResources.gear_321
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Me.Update()
                Me.Refresh()
                wizardmode = True
                settarget = "livello"
                RentaDex_Setwin.TopMost = True
                Label22.Text = l7.Text
                Button2.Visible = True
                Button2.Enabled = True
                RentaDex_Browser.setwinopen()
            ' Acoustic section, with settarget "acustico" and pb8 current.
            Case 8 '9-- ACOUSTIC SUPPORT
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.OK1
                pb7.Image = MyResources.OK1
                pb8.Image = MyResources.gear_321 ' Supporto acustico
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Me.Update()
                Me.Refresh()
                wizardmode = True
                settarget = "acustico"
                RentaDex_Setwin.TopMost = True
                Label22.Text = l8.Text
                Button2.Visible = True
                Button2.Enabled = True
                RentaDex_Browser.setwinopen()
            ' Calibration sets wizardmode2 as well. The acquisition form is opened with Show
            ' rather than ShowDialog, so the wizard stays usable while it is open.
            Case 9 '10-- calibratura
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.OK1
                pb7.Image = MyResources.OK1
                pb8.Image = MyResources.OK1
                pb9.Image = MyResources.gear_321
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Label22.Text = l9.Text
                wizardmode = True
                Me.Update()
                Me.Refresh()
                Button2.Visible = True
                wizardmode2 = True
                I6PCS_Acquisizione.Show()

            ' Saving step. The four gas-injector correction tables are read into array_IPG,
            ' array_ITG, array_IMAP and array_IRPM before the file is written.
            Case 10 '11-- salvataggio
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.OK1
                pb7.Image = MyResources.OK1
                pb8.Image = MyResources.OK1
                pb9.Image = MyResources.OK1
                pb10.Image = MyResources.gear_321
                pb11.Image = MyResources.NoAction1
                Label22.Text = l10.Text
                Try
                    ' Next is disabled for the whole save. If any call throws, the message is
                    ' shown and Button2 stays disabled; Back remains enabled.
                    Button2.Enabled = False
                    RentaDex_Setwin.LeggiIntegratore(IntX.iniettore_gas.TabellaCompensatorePressioneGas, array_IPG)
                    RentaDex_Setwin.LeggiIntegratore(IntX.iniettore_gas.TabellaIntegratoreTGAS, array_ITG)
                    RentaDex_Setwin.LeggiIntegratore(IntX.iniettore_gas.TabellaIntegratoreMAP, array_IMAP)
                    RentaDex_Setwin.LeggiIntegratore(IntX.iniettore_gas.TabellaIntegratoreRPM, array_IRPM)

                    Me.Enabled = False

                    ' Empty brand or model names are left out of the folder path. For example,
                    ' brand "FIAT" with an empty model gives AexpPath & "\FIAT\".
                    Dim pat As String = AexpPath & "\"
                    If ComboBox1.Text <> "" Then
                        pat = pat & ComboBox1.Text & "\"
                    End If
                    If ComboBox2.Text <> "" Then
                        pat = pat & ComboBox2.Text & "\"
                    End If

                    RentaDex_Browser.SaveFile.InitialDirectory = pat
                    RentaDex_Browser.SaveFile.CheckPathExists = True
                    RentaDex_Browser.SaveFile.Filter = "DEC Configuration File (*.xlc)|*.xlc"
                    ' The file name is the chosen folder followed by the plate and ".xlc".
                    RentaDex_Browser.SaveFile.FileName = RentaDex_Browser.SaveFile.InitialDirectory & TextBox1.Text & ".xlc"

                    ' The browser's FileOk handler is called directly, with Nothing for sender and
                    ' arguments, after SaveFile's properties are set. The save dialog itself is
                    ' never shown here.
                    RentaDex_Browser.SaveFile_FileOk(Nothing, Nothing)
                    XLCViewer.Button1.Enabled = True
                    XLCViewer.Button10.Visible = False
                    XLCViewer.BringToFront()
                    Button2.Enabled = True

                Catch ex As Exception
                    MsgBox(ex.Message)
                End Try
                ' Runs after both the success path and the Catch, so the form is always re-enabled
                ' after a save attempt.
                Me.Enabled = True
            ' Final step. Every image is marked done, and the browser's RadioButton1 click handler
            ' is called directly.
            Case 11 '12-- termine
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False

                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.OK1
                pb7.Image = MyResources.OK1
                pb8.Image = MyResources.OK1
                pb9.Image = MyResources.OK1
                pb10.Image = MyResources.OK1
                pb11.Image = MyResources.OK1
                Label22.Text = l11.Text

                RentaDex_Browser.RadioButton1_Click(Nothing, Nothing)

            ' Closing from here happens with ControlBox already True, so FormClosing does not exit
            ' the application.
            Case 12 'fine wizard
                Me.Close()
        End Select


        ' The language texts are re-applied after every case, since each case may change
        ' visibility and texts.
        Languages.RefreshForm(Me, ToolTip1)

    End Sub
    ''' <summary>
    ''' Called repeatedly by Timer1. It only sets buttons, frames, images and Label22 for the
    ''' current WStep, and opens no window and touches no ECU data, so running it again has no side
    ''' effects. Because it runs on every tick, its images replace those drawn by StepShow. For
    ''' example, at step 2 it marks pb2 as current while StepShow marked pb3.
    ''' </summary>
    Public Sub STEPSHOWLABELS()
        Dim ua As Integer
        Select Case WStep
            ' Steps -1 and 0 are left untouched, so the hidden images set by StepShow stay hidden.
            Case -1
            ' Prima fase: disconnessione interfaccia e 
            'attivazione connessioni rit002
            Case 0
            Case 1
                ' Only images and frame visibility are set here; pb and l visibility remains as
                ' StepShow left it.
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = True
                frame_inst.Visible = True
                GroupBox2.Visible = True

                pb1.Image = MyResources.gear_321
                pb2.Image = MyResources.NoAction1
                pb3.Image = MyResources.NoAction1
                pb4.Image = MyResources.NoAction1
                pb5.Image = MyResources.NoAction1
                pb6.Image = MyResources.NoAction1
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1

                Label22.Text = l1.Text


            Case 2
                'marca modello e motorizzazione selezionati
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False

                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.gear_321
                pb3.Image = MyResources.NoAction1
                pb4.Image = MyResources.NoAction1
                pb5.Image = MyResources.NoAction1
                pb6.Image = MyResources.NoAction1
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1

                Label22.Text = l2.Text
            ' Besides repainting, this keeps the browser form enabled during step 3.
            Case 3 '4-- Canalizzazione
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.gear_321
                pb4.Image = MyResources.NoAction1
                pb5.Image = MyResources.NoAction1
                pb6.Image = MyResources.NoAction1
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Label22.Text = l3.Text 'CANALIZZAZIONE
                RentaDex_Browser.Enabled = True

            Case 4 '5-- GAS INJECTOR
                ' At step 4 only Button3 is set, so Button2 keeps whatever state StepShow gave it.
                Button3.Enabled = True
                Button3.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.gear_321
                pb5.Image = MyResources.NoAction1
                pb6.Image = MyResources.NoAction1
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Label22.Text = l4.Text ' GAS INJECTOR
            Case 5 '6-- SENSORISTICA
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.gear_321
                pb6.Image = MyResources.NoAction1
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Label22.Text = l5.Text ' SENSORISTICA
            Case 6 '7-- COMMUTATORE
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.gear_321
                pb7.Image = MyResources.NoAction1
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Label22.Text = l6.Text ' COMMUTATORE
            Case 7 '8-- INDICATORE DI LIVELLO
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.OK1
                pb7.Image = MyResources.gear_321
                pb8.Image = MyResources.NoAction1
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Label22.Text = l7.Text
            Case 8 '9-- ACOUSTIC SUPPORT
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.OK1
                pb7.Image = MyResources.OK1
                pb8.Image = MyResources.gear_321 ' Supporto acustico
                pb9.Image = MyResources.NoAction1
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Label22.Text = l8.Text
            Case 9 '10-- calibratura
                Button3.Enabled = True
                Button2.Enabled = True

                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.OK1
                pb7.Image = MyResources.OK1
                pb8.Image = MyResources.OK1
                pb9.Image = MyResources.gear_321
                pb10.Image = MyResources.NoAction1
                pb11.Image = MyResources.NoAction1
                Label22.Text = l9.Text
            ' Same pattern as the other cases: images before pb10 are marked done and pb10 is
            ' current.
            Case 10 '11-- salvataggio
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.OK1
                pb7.Image = MyResources.OK1
                pb8.Image = MyResources.OK1
                pb9.Image = MyResources.OK1
                pb10.Image = MyResources.gear_321
                pb11.Image = MyResources.NoAction1
                Label22.Text = l10.Text
            Case 11 '12-- termine
                Button3.Enabled = True
                Button2.Enabled = True
                frame_auto.Visible = False
                frame_inst.Visible = False
                GroupBox2.Visible = False
                pb1.Image = MyResources.OK1
                pb2.Image = MyResources.OK1
                pb3.Image = MyResources.OK1
                pb4.Image = MyResources.OK1
                pb5.Image = MyResources.OK1
                pb6.Image = MyResources.OK1
                pb7.Image = MyResources.OK1
                pb8.Image = MyResources.OK1
                pb9.Image = MyResources.OK1
                pb10.Image = MyResources.OK1
                pb11.Image = MyResources.OK1
                Label22.Text = l11.Text
        End Select
    End Sub
    ''' <summary>
    ''' Moves back one step and re-runs that step's StepShow case. Button3 is disabled at steps -1
    ''' and 0, so the counter cannot go below -1 this way.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        WStep = WStep - 1
        StepShow()
    End Sub
#Region "auto 1"



    ''' <summary>
    ''' Each subfolder name under AexpPath becomes one brand entry, sorted alphabetically. If the
    ''' folder cannot be listed, for example because it is missing, the error is shown and the list
    ''' stays empty.
    ''' </summary>
    Private Sub ImportaMarchi()
        Dim di As New IO.DirectoryInfo(AexpPath & "\")
        ComboBox1.Text = ""
        ComboBox1.Items.Clear()
        ComboBox1.Sorted = True
        Try

            Dim diar1 As IO.DirectoryInfo() = di.GetDirectories
            Dim dra As IO.DirectoryInfo
            'list the names of all subfolders in the specified directory
            For Each dra In diar1
                ComboBox1.Items.Add(dra.Name)
            Next
        Catch ex As Exception
            MsgBox("Unable to enumerate subfolders of :" & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' The list is cleared first so entries from a previous brand or model do not remain. Each
    ''' subfolder of AexpPath\Marca\Modello becomes one engine entry.
    ''' </summary>
    Public Sub ImportaMotorizz(ByVal Marca As String, ByVal Modello As String)

        Dim di As New IO.DirectoryInfo(AexpPath & "\" & Marca & "\" & Modello & "\")
        ComboBox3.Items.Clear()
        ComboBox3.Text = ""
        Try

            Dim diar1 As IO.DirectoryInfo() = di.GetDirectories
            Dim dra As IO.DirectoryInfo
            'list the names of all subfolders in the specified directory
            For Each dra In diar1

                ComboBox3.Items.Add(dra.Name)
            Next
        Catch ex As Exception
            MsgBox("Unable to enumerate subfolders of :" & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' Models are the subfolders of AexpPath\Marca. The model text is cleared along with the list.
    ''' </summary>
    Public Sub ImportaModelli(ByVal Marca As String)

        Dim di As New IO.DirectoryInfo(AexpPath & "\" & Marca & "\")
        ComboBox2.Items.Clear()
        ComboBox2.Text = ""
        Try

            Dim diar1 As IO.DirectoryInfo() = di.GetDirectories
            Dim dra As IO.DirectoryInfo
            'list the names of all subfolders in the specified directory
            For Each dra In diar1
                ComboBox2.Items.Add(dra.Name)
            Next

        Catch ex As Exception
            MsgBox("Unable to enumerate subfolders of :" & ex.ToString)
        End Try
    End Sub
    ''' <summary>
    ''' A brand picked from the list already has a folder, so the create button is turned off and
    ''' Next is turned on.
    ''' </summary>
    Public Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        ClickMarchi()
        Button2.Enabled = True
        Button1.Enabled = False

    End Sub
    ''' <summary>
    ''' Nothing happens for an empty brand. Otherwise the model list is loaded and the model
    ''' controls are shown.
    ''' </summary>
    Public Sub ClickMarchi()
        If ComboBox1.Text <> "" Then
            ImportaModelli(ComboBox1.Text)
            ComboBox2.Visible = True
            Label2.Visible = True
        End If

        Try
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Tries to create the brand, brand\model and brand\model\engine folders in that order. Each
    ''' level has its own Try, so a failure at one level does not stop the next. VB's MkDir throws
    ''' when the folder already exists. Each Catch reports "already existing" only when the filled
    ''' fields match that level. For example, with FIAT already present and a new model PUNTO, the
    ''' first MkDir fails silently (a model is filled in), and the second creates FIAT\PUNTO and
    ''' reports it.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Try
            MkDir(AexpPath & "\" & ComboBox1.Text & "\")
            MsgBox(Languages.GetWord("newbrand") & ComboBox1.Text)
            ' ImportaMarchi blanks ComboBox1.Text, so the typed brand is kept in tmp and written
            ' back after the reload.
            Dim tmp As String = ComboBox1.Text
            Me.ImportaMarchi()

            Call ClickMarchi()
            ComboBox1.Text = tmp
        Catch
            If ComboBox1.Text <> "" And ComboBox2.Text = "" And ComboBox3.Text = "" Then
                MsgBox(Languages.GetWord("brand") & ComboBox1.Text & Languages.GetWord("alreadyexisting"))
            End If
        End Try

        Try
            MkDir(AexpPath & "\" & ComboBox1.Text & "\" & ComboBox2.Text & "\")
            MsgBox(Languages.GetWord("newmodel") & ComboBox1.Text & " " & ComboBox2.Text)
            Call clickmodello()
        Catch
            If ComboBox1.Text <> "" And ComboBox2.Text <> "" And ComboBox3.Text = "" Then
                MsgBox(Languages.GetWord("model") & ComboBox1.Text & " " & ComboBox2.Text & Languages.GetWord("alreadyexisting"))
            End If
        End Try

        Try
            MkDir(AexpPath & "\" & ComboBox1.Text & "\" & ComboBox2.Text & "\" & ComboBox3.Text & "\")
            MsgBox(Languages.GetWord("newmodel") & ComboBox1.Text & " " & ComboBox2.Text & " " & ComboBox3.Text)
        Catch
            If ComboBox1.Text <> "" And ComboBox2.Text <> "" And ComboBox3.Text <> "" Then
                MsgBox(Languages.GetWord("model") & ComboBox1.Text & " " & ComboBox2.Text & " " & ComboBox3.Text & Languages.GetWord("alreadyexisting"))
            End If
        End Try
        ' The browser rebuilds its data from the folder tree after the attempts, whether or not
        ' any folder was created.
        RentaDex_Browser.AEXPBuildXLC()
    End Sub

    Private Sub ComboBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox2.SelectedIndexChanged
        clickmodello()
    End Sub
    ''' <summary>
    ''' Loads the engine list only when a model name is present. It is called both from the model
    ''' selection and after a model folder is created.
    ''' </summary>
    Public Sub clickmodello()
        If ComboBox2.Text <> "" Then
            ImportaMotorizz(ComboBox1.Text, ComboBox2.Text)
            Label3.Visible = True
            ComboBox3.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Typing a new name in any of the three combo boxes enables Button1, so the typed entry can be
    ''' created as a folder.
    ''' </summary>
    Private Sub ComboBox1_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox1.TextUpdate
        Me.Button1.Enabled = True
    End Sub

    Private Sub ComboBox2_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox2.TextUpdate
        Me.Button1.Enabled = True

    End Sub

    Private Sub ComboBox3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.SelectedIndexChanged

    End Sub

    Private Sub ComboBox3_TextUpdate(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboBox3.TextUpdate
        Me.Button1.Enabled = True
    End Sub

    ''' <summary>
    ''' Repaints the progress indicators on each tick through the side-effect-free STEPSHOWLABELS
    ''' rather than StepShow.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        STEPSHOWLABELS()
    End Sub

#End Region


    ''' <summary>
    ''' Only cngopt's change is handled here, but both lpgopt and cngopt states are copied into the
    ''' reducer flags on each change.
    ''' </summary>
    Private Sub cngopt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cngopt.CheckedChanged
        IntX.riduttore.LPG = lpgopt.Checked
        IntX.riduttore.CNG = cngopt.Checked
    End Sub
    ''' <summary>
    ''' Chooses the LPG folder when IntX.riduttore.LPG is True and the CNG folder in every other
    ''' case. The pressure-compensation table is read first with IntX.ReadTab. Then the .mpc, .rpmc
    ''' and .gpc defaults, when present, overwrite the MAP, RPM and gas-pressure entries. Missing
    ''' files are skipped without any message.
    ''' </summary>
    Public Sub LoadDefaultSetup()
        Dim defl As Boolean
        ' Holds 256 entries and is reused for all three table files; each load then copies 24 of
        ' its entries.
        Dim templarray(255) As Integer

        If IntX.riduttore.LPG Then ' Sono in modalità LPG
            IntX.ReadTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)
            Try
                If IO.File.Exists(defsetup_path & "\LPG\Default.mpc") Then
                    RentaDex_Setwin.ApriFileTab(defsetup_path & "\LPG\Default.mpc", templarray)
                    AggiornaArrayDaPag(IntX.iniettore_gas.TabellaIntegratoreMAP.indirizzo, templarray)
                End If
            Catch
                ' A failure loading the MAP or RPM file sets defl, which suppresses the WriteTab
                ' call. A failure on the .gpc file is ignored and does not stop the write.
                defl = True
            End Try
            Try
                If IO.File.Exists(defsetup_path & "\LPG\Default.rpmc") Then
                    RentaDex_Setwin.ApriFileTab(defsetup_path & "\LPG\Default.rpmc", templarray)
                    AggiornaArrayDaPag(IntX.iniettore_gas.TabellaIntegratoreRPM.indirizzo, templarray)
                End If
            Catch
                defl = True
            End Try
            Try
                If IO.File.Exists(defsetup_path & "\LPG\Default.gpc") Then
                    RentaDex_Setwin.ApriFileTab(defsetup_path & "\LPG\Default.gpc", templarray)
                    AggiornaArrayDaPag(IntX.iniettore_gas.TabellaCompensatorePressioneGas.indirizzo, templarray)
                End If
            Catch
            End Try
            ' Runs only when neither the MAP nor the RPM load threw. A missing file does not count
            ' as a failure.
            If Not defl Then IntX.WriteTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)
            Try
                ' The reducer file is loaded first, then the reducer setup is written, and the
                ' configuration write command is sent last. Any exception skips the remaining
                ' calls silently.
                If IO.File.Exists(defsetup_path & "\LPG\Reducer.drs") Then
                    apririd(defsetup_path & "\LPG\Reducer.drs")
                    IntX.ScriviSetupRiduttore()
                    IntX.send_comm(IntCommand.ScriviConfigurazione)
                End If
            Catch
            End Try
        Else 'CNG
            ' Same sequence as the LPG branch, reading files from the CNG subfolder.
            IntX.ReadTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)
            Try
                If IO.File.Exists(defsetup_path & "\CNG\Default.mpc") Then
                    RentaDex_Setwin.ApriFileTab(defsetup_path & "\CNG\Default.mpc", templarray)
                    AggiornaArrayDaPag(IntX.iniettore_gas.TabellaIntegratoreMAP.indirizzo, templarray)
                End If
            Catch
                defl = True
            End Try
            Try
                If IO.File.Exists(defsetup_path & "\CNG\Default.rpmc") Then
                    RentaDex_Setwin.ApriFileTab(defsetup_path & "\CNG\Default.rpmc", templarray)
                    AggiornaArrayDaPag(IntX.iniettore_gas.TabellaIntegratoreRPM.indirizzo, templarray)
                End If
            Catch
                defl = True

            End Try
            Try
                If IO.File.Exists(defsetup_path & "\CNG\Default.gpc") Then
                    RentaDex_Setwin.ApriFileTab(defsetup_path & "\CNG\Default.gpc", templarray)
                    AggiornaArrayDaPag(IntX.iniettore_gas.TabellaCompensatorePressioneGas.indirizzo, templarray)
                End If
            Catch
            End Try
            If Not defl Then IntX.WriteTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)
            Try
                If IO.File.Exists(defsetup_path & "\CNG\Reducer.drs") Then
                    apririd(defsetup_path & "\CNG\Reducer.drs")
                    IntX.ScriviSetupRiduttore()
                    IntX.send_comm(IntCommand.ScriviConfigurazione)
                End If
            Catch
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Copies 24 values into IntX.array_tabella from Startadd upward, in reverse order. At i=1,
    ''' targetarray(23) goes to Startadd; at i=24, targetarray(0) goes to Startadd+23.
    ''' </summary>
    Public Sub AggiornaArrayDaPag(ByVal Startadd As Integer, ByVal targetarray As Integer())
        Dim i As Integer
        Dim bvalore As Byte
        For i = 1 To 24
            ' Converting to Byte throws for values outside 0 to 255, and a bad index also throws.
            ' Either way only that entry is skipped, and the loop goes on with the next one.
            Try
                bvalore = targetarray(24 - i)
                IntX.array_tabella(Startadd + i - 1) = bvalore
            Catch
            End Try

        Next
    End Sub
End Class

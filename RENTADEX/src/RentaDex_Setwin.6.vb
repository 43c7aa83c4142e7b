' Drives a settings window: it shows the licence type and a flag through indicator images, fills
' combo lists with evenly spaced values, and opens and saves injector, level-signal and table
' files through shared dialogs. It also clamps numeric text to fixed ranges. Settings are written
' through applica_impostazione and reread through leggi_impostazioni, with Timer2 paused around
' the exchange and restarted according to CheckBox13. Timer1 refreshes one live panel chosen by
' settarget, reading values from IntX and setting its mode to "RealTime". The file routines store
' the file kind in the shared filetype before showing a dialog, so it is already set when the
' dialog returns.
Imports System.IO.Path
Imports System.IO.Directory

Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Resets all three indicators to grey, then turns green only the one matching ModType. An
    ''' unrecognised ModType leaves all three grey and leaves MatrixIntModerator's visibility as it
    ''' was.
    ''' </summary>
    Public Sub ModTest()
        ' verifica la tipologia di licenza
        l1.Image = My.Resources.Resources.led_piccolo_grigio
        l2.Image = My.Resources.Resources.led_piccolo_grigio
        l3.Image = My.Resources.Resources.led_piccolo_grigio
        Select Case ModType
            Case "EASY"
                l1.Image = My.Resources.Resources.led_piccolo_verde
                MatrixIntModerator.Visible = False
            Case "PRO"
                l2.Image = My.Resources.Resources.led_piccolo_verde
                MatrixIntModerator.Visible = True
            Case "FULL"
                l3.Image = My.Resources.Resources.led_piccolo_verde
                MatrixIntModerator.Visible = True
        End Select
        ' This indicator depends only on MatrixIntFlag, whatever the licence case above: green
        ' when the flag is set, red otherwise.
        If MatrixIntFlag Then PictureBox4.Image = My.Resources.Resources.led_piccolo_verde Else PictureBox4.Image = My.Resources.Resources.led_piccolo_rosso
    End Sub

    ''' <summary>
    ''' obj is late bound, so any control with an Items collection works. The items start one step
    ''' above vmin, so vmin itself is never added. For example, vmax 250, vmin 0, interv 10 and
    ''' DIVISORE 10 give 25 items, 1 through 25, which with strformat become "1.00" through "25.00".
    ''' </summary>
    Private Sub loadcombo(ByVal obj As Object, ByVal vmax As Integer, ByVal vmin As Integer, ByVal interv As Integer, ByVal DIVISORE As Integer, ByVal strformat As Boolean)
        obj.items.clear()
        Dim indice, numero_elementi As Integer
        Dim stringa As String
        Dim stringa1 As String
        ' The quotient is a Double, and assigning it to an Integer rounds to even. A range that is
        ' not a multiple of interv can therefore gain or lose its last step, and an interv of zero
        ' makes the conversion throw.
        numero_elementi = (vmax - vmin) / interv
        For indice = 1 To numero_elementi
            ' The Double result is turned into a string using the current culture. The CDbl below
            ' parses it back with the same culture before reformatting.
            stringa = (vmin + indice * interv) / DIVISORE
            If strformat Then
                stringa1 = Format(CDbl(stringa), "0.00")
                obj.Items.Add(stringa1)
            Else
                obj.Items.Add(stringa)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Creates the start folder if it does not exist, then sets filetype before the dialog opens.
    ''' The dialog's return value is not used here.
    ''' </summary>
    Public Sub ApriFile(ByVal Ftype As String, ByVal filter As String, ByVal path As String, ByVal fname As String)
        If Not Exists(path) Then MkDir(path)
        filetype = Ftype
        OpenFile.Filter = filter
        OpenFile.InitialDirectory = path
        OpenFile.FileName = fname
        OpenFile.ShowDialog()
    End Sub


    ''' <summary>
    ''' Same pattern as ApriFile, except that the target folder is not created first.
    ''' </summary>
    Public Sub SalvaFile(ByVal Ftype As String, ByVal filter As String, ByVal path As String, ByVal fname As String)
        filetype = Ftype
        SaveFile.Filter = filter
        SaveFile.InitialDirectory = path
        SaveFile.FileName = fname
        SaveFile.ShowDialog()
    End Sub

    Private Sub OpenFileInjButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileInjButton.Click
        ' The combo's current text is offered as the file name, with path_injtype as the start
        ' folder.
        ApriFile("Inj", "Injector Type Files (*.dit)|*.dit", path_injtype, Comboinj.Text)
    End Sub

    Private Sub SaveFileInjButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFileInjButton.Click
        SalvaFile("Inj", "Injector Type Files (*.dit)|*.dit", path_injtype, Comboinj.Text)
    End Sub

    Private Sub OpenFileLevelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenFileLevelButton.Click
        ' Level files follow the injector pattern, using the "Lev" kind and the path_sliv folder.
        ApriFile("Lev", "Level Signal Files (*.dls)|*.dls", path_sliv, ComboSliv.Text)
    End Sub

    Private Sub SaveFileLevelButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SaveFileLevelButton.Click
        SalvaFile("Lev", "Level Signal Files (*.dls)|*.dls", path_sliv, ComboSliv.Text)
    End Sub


    Private Sub Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel.Click
        ' The monitor is reactivated only while its form still exists. The window is then hidden
        ' rather than closed, so its instance and field values stay available.
        If Not RentaDex_RTMonitor.IsDisposed Then RentaDex_RTMonitor.ReactivateRTM()
        Me.Hide()
    End Sub

    Private Sub OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ' Both the button and Timer2 are switched off so no Timer2 tick and no second click runs
        ' while settings are applied and reread.
        Button1.Enabled = False
        Timer2.Enabled = False

        applica_impostazione()

        ' For an XLC source, the configuration is saved to the viewer's target file and then
        ' reloaded from that same file, so the viewer shows what was just written.
        If IntX.SOURCE = "XLC" Then
            XLC.SalvaConfig(XLCViewer.TARGETFILE)
            XLCViewer.LoadXLC(XLCViewer.TARGETFILE)
        End If

        ' Timer2 restarts only if CheckBox13 is checked. Rereading comes after the write so
        ' leggi_impostazioni loads the settings just applied.
        Timer2.Enabled = CheckBox13.Checked
        leggi_impostazioni()
        Button1.Enabled = True

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Reread-only counterpart of Button1, with the same Timer2 pause around it.
        Timer2.Enabled = False
        leggi_impostazioni()
        Timer2.Enabled = CheckBox13.Checked
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        ' Clears all five fields before set_ecuparam. Button5 and Button6 each clear only one
        ' pair.
        TextBox1.Text = ""
        TextBox2.Text = ""
        TextBox3.Text = ""
        TextBox5.Text = ""
        TextBox6.Text = ""
        set_ecuparam()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        TextBox2.Text = ""
        TextBox3.Text = ""
        set_ecuparam()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        TextBox5.Text = ""
        TextBox6.Text = ""
        set_ecuparam()
    End Sub


    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' setwinok is raised before applying the settings. The window hides only if errorflag is
        ' still false afterwards, so on an error the user stays in the window.
        setwinok = True
        applica_impostazione()
        If Not errorflag Then
            If Not RentaDex_RTMonitor.IsDisposed Then RentaDex_RTMonitor.ReactivateRTM()
            Me.Hide()
        End If

        ' The wizard step and the XLC save below run whether or not errorflag was set.
        If WIZMODE Then RentaDex_Wizard.Button2_Click(Nothing, Nothing)

        If IntX.SOURCE = "XLC" Then
            XLC.SalvaConfig(XLCViewer.TARGETFILE)
            XLCViewer.LoadXLC(XLCViewer.TARGETFILE)
        End If


    End Sub

    Private Sub TSU_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TSU.SelectedIndexChanged
        ' The selected value is clamped to the range 0.1 to 25.0 each time the selection changes.
        checkformat(TSU, 0.1, 25.0)
    End Sub

    Private Sub checkformat(ByVal obj As Object, ByVal vmin As Object, ByVal vmax As Object)
        ' Val reads only the leading numeric part and gives 0 for text with none. So "30" becomes
        ' "25" for a 0.1 to 25.0 range, and "abc" becomes "0.1". Text already in range is left
        ' exactly as typed.
        Dim valore As Double = Val(obj.Text)
        If valore < vmin Then
            obj.Text = vmin
        ElseIf valore > vmax Then
            obj.Text = vmax
        End If
    End Sub

    Private Sub Sliv_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Sliv1.TextChanged, Sliv2.TextChanged, Sliv3.TextChanged, Sliv4.TextChanged
        ' A change in any of the four fields rechecks all four against 0 to 5. A clamping
        ' assignment raises TextChanged again, and that pass finds every value in range and stops.
        checkformat(Sliv4, 0.0, 5.0)
        checkformat(Sliv3, 0.0, 5.0)
        checkformat(Sliv2, 0.0, 5.0)
        checkformat(Sliv1, 0.0, 5.0)
    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The list is reloaded right after the codes are cleared, so the display matches the
        ' cleared state.
        IntX.CangellaCodiciErrore()
        CaricaCodiciErrore()
    End Sub

    'SEGUE TIMER////////////////////////////////////////////////////////////////////////////////////
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        ' settarget selects which panel is refreshed. Any other value skips straight to the
        ' button-state check at the end.
        Select Case settarget
            Case "livello"
                IntX.modalita = "RealTime"
                Dim spannotens As Single
                Try
                    ' For ECU type 0, the level voltage is forced to 2 bytes with a 0.001 scale,
                    ' so a raw 2500 shows as "2.50 V". Any exception leaves signvalx unchanged.
                    Select Case IntX.ECU.ECU_type.valore
                        Case 0
                            IntX.ECU.tens_livello.nbyte = 2
                            IntX.ECU.tens_livello.coeff = 0.001
                    End Select
                    spannotens = IntX.ECU.tens_livello.valore * IntX.ECU.tens_livello.coeff
                    signvalx.Text = Format(spannotens, "0.00") + " V"
                Catch

                End Try

                ' The number of green indicators equals the level value from 1 to 4. A value of 0
                ' shows the first one red. A value outside 0 to 4 leaves all four as they were.
                Select Case IntX.commutatore.livello.valore
                    Case 0
                        led1.Image = My.Resources.Resources.led_piccolo_rosso
                        led2.Image = My.Resources.Resources.led_piccolo_grigio
                        led3.Image = My.Resources.Resources.led_piccolo_grigio
                        led4.Image = My.Resources.Resources.led_piccolo_grigio
                    Case 1
                        led1.Image = My.Resources.Resources.led_piccolo_verde
                        led2.Image = My.Resources.Resources.led_piccolo_grigio
                        led3.Image = My.Resources.Resources.led_piccolo_grigio
                        led4.Image = My.Resources.Resources.led_piccolo_grigio
                    Case 2
                        led1.Image = My.Resources.Resources.led_piccolo_verde
                        led2.Image = My.Resources.Resources.led_piccolo_verde
                        led3.Image = My.Resources.Resources.led_piccolo_grigio
                        led4.Image = My.Resources.Resources.led_piccolo_grigio
                    Case 3
                        led1.Image = My.Resources.Resources.led_piccolo_verde
                        led2.Image = My.Resources.Resources.led_piccolo_verde
                        led3.Image = My.Resources.Resources.led_piccolo_verde
                        led4.Image = My.Resources.Resources.led_piccolo_grigio
                    Case 4
                        led1.Image = My.Resources.Resources.led_piccolo_verde
                        led2.Image = My.Resources.Resources.led_piccolo_verde
                        led3.Image = My.Resources.Resources.led_piccolo_verde
                        led4.Image = My.Resources.Resources.led_piccolo_verde

                End Select
                TabGrid.Refresh()
            Case "comm"
                IntX.modalita = "RealTime"
                tempcurr.Text = IntX.temperatura.riduttore.valore & " " & IntX.temperatura.riduttore.unita
                ' Raw pressure is multiplied by its own coefficient and shown with two decimals,
                ' followed by its unit.
                mapcurr.Text = Format(IntX.pressione.map.valore * IntX.pressione.map.coeff, "0.00") + " " + IntX.pressione.map.unita
                pgascurr.Text = Format(IntX.pressione.gas.valore * IntX.pressione.gas.coeff, "0.00") + " " + IntX.pressione.gas.unita
                TabGrid.Refresh()

            Case "ridutt"
                'codice pannello riduttore.

                IntX.modalita = "RealTime"
                Dim t_delta As Boolean
                Dim t_rodd, deltatemp As Integer


                Label133.BackColor = DispColorOn
                Label135.BackColor = DispColorOn
                Label137.BackColor = DispColorOn
                Label139.BackColor = DispColorOn
                Label143.BackColor = DispColorOn
                Label145.BackColor = DispColorOn
                Label147.BackColor = DispColorOn
                Label141.BackColor = DispColorOn

                Label133.Text = IntX.temperatura.gas.valore & "°C"
                Label135.Text = IntX.temperatura.riduttore.valore & "°C"
                ' The difference is reducer temperature minus gas temperature.
                deltatemp = IntX.temperatura.riduttore.valore - IntX.temperatura.gas.valore
                Label137.Text = deltatemp & "°C"
                t_rodd = 0
                Try
                    ' The ratio is computed only when both temperatures are above zero, which
                    ' avoids dividing by zero. Otherwise t_rodd stays 0.
                    t_delta = IntX.temperatura.gas.valore > 0 And IntX.temperatura.riduttore.valore > 0
                    ' Gas temperature as a percentage of reducer temperature: gas 40 and reducer
                    ' 80 give 50. The result is rounded into an Integer, and an overflow is caught
                    ' and leaves 0.
                    If t_delta Then t_rodd = IntX.temperatura.gas.valore / (IntX.temperatura.riduttore.valore / 100)
                Catch
                End Try
                ' CStr(0) yields the format "0", so the percentage is shown as a whole number.
                Label139.Text = Format(t_rodd, CStr(0)) + "%"
                Dim errpress As Integer = 0
                t_delta = IntX.iniettore_gas.ScompensoPressioneRiduttore.valore > 0
                ' The raw value is centred on 128, so a raw 138 gives +10 and a raw 120 gives -8
                ' before scaling by coeff. A raw 0 is treated as absent and shows 0.00.
                If t_delta Then errpress = IntX.iniettore_gas.ScompensoPressioneRiduttore.valore - 128
                Label143.Text = Format(errpress * IntX.iniettore_gas.ScompensoPressioneRiduttore.coeff, "0.00")
                ' Theoretical pressure uses a fixed 0.01 scale instead of a coefficient field.
                Label145.Text = Format(IntX.riduttore.PressTeorica.valore * 0.01, "0.00")
                Label147.Text = Format(IntX.pressione.gas.valore * IntX.pressione.gas.coeff, "0.00")
                Label141.Text = Format(IntX.pressione.map.valore * IntX.pressione.map.coeff, "0.00")
                TabGrid.Refresh()

            Case "canalizz"
                ' When the ninth character of the binary string is 1, all eight channel-test
                ' buttons are enabled; otherwise all eight are disabled. The string-to-number
                ' comparison is late bound.
                If Mid(IntX.ToBinary(IntX.commutatore.stato.valore), 9, 1) = 1 Then
                    BIS1.Enabled = True
                    BIS2.Enabled = True
                    BIS3.Enabled = True
                    BIS4.Enabled = True
                    BIS5.Enabled = True
                    BIS6.Enabled = True
                    BIS7.Enabled = True
                    BIS8.Enabled = True
                Else
                    BIS1.Enabled = False
                    BIS2.Enabled = False
                    BIS3.Enabled = False
                    BIS4.Enabled = False
                    BIS5.Enabled = False
                    BIS6.Enabled = False
                    BIS7.Enabled = False
                    BIS8.Enabled = False
                End If

                TabGrid.Refresh()
        End Select

        ' On every panel except "AppSetup", Button1 and Button2 follow the serial connection
        ' state. On "AppSetup" only Button7 is enabled.
        If settarget <> "AppSetup" Then
            If IntX.rs232_connection Then
                Button1.Enabled = True
                Button2.Enabled = True
            Else
                Button1.Enabled = False
                Button2.Enabled = False
            End If
        Else
            Button7.Enabled = True
        End If

    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub BIS1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIS1.Click
        ' The text holds a 1-based channel number, and 2^(n-1) turns it into a one-bit mask:
        ' channel 3 gives 4. Non-numeric text throws when it is converted.
        IntX.channeltest(2 ^ (BCHG1.Text - 1))
    End Sub

    Private Sub BIS2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIS2.Click
        IntX.channeltest(2 ^ (BCHG2.Text - 1))
    End Sub

    Private Sub BIS3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIS3.Click
        IntX.channeltest(2 ^ (BCHG3.Text - 1))
    End Sub

    Private Sub BIS4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIS4.Click
        IntX.channeltest(2 ^ (BCHG4.Text - 1))
    End Sub

    Private Sub BIS5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIS5.Click
        ' On this platform with 8 channels the mask uses n-1. With 6 channels it uses n, so 5
        ' gives 32. Any other platform or channel count sends nothing.
        If IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 8 Then IntX.channeltest(2 ^ (BCHG5.Text - 1)) Else If IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 6 Then IntX.channeltest(2 ^ (BCHG5.Text))
    End Sub

    Private Sub BIS6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIS6.Click
        If IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 8 Then IntX.channeltest(2 ^ (BCHG6.Text - 1)) Else If IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 6 Then IntX.channeltest(2 ^ (BCHG6.Text))
    End Sub

    Private Sub BIS7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIS7.Click
        If IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 8 Then IntX.channeltest(2 ^ (BCHG7.Text - 1)) Else If IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 6 Then IntX.channeltest(2 ^ (BCHG7.Text))
    End Sub

    Private Sub BIS8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BIS8.Click
        ' Both branches send the same n-1 mask, so the platform makes no difference for this
        ' button.
        If IntX.platform = "Platform : oCtANe" Then IntX.channeltest(2 ^ (BCHG8.Text - 1)) Else IntX.channeltest(2 ^ (BCHG8.Text - 1))
    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' Reset clears any filter, name and folder left by an earlier use before the new ones are
        ' set.
        OpenFile.Reset()
        Dim Lista_File_Tabelle() As String
        Dim targetgpc As String
        Select Case settarget
            Case "CPG"
                filetype = "CPG"
                OpenFile.Filter = "DEC GPC Table File (*.gpc)|*.gpc"
            Case Else
                If settarget <> "CPG" Then
                    filetype = "Table"
                    ' With nothing selected, SelectedItem is Nothing and ToString throws. Any
                    ' selection other than the four sensor kinds falls back to the ECU table
                    ' filter.
                    targetgpc = ComboBox21.SelectedItem.ToString
                    If targetgpc = "MAP" Then
                        OpenFile.Filter = "DEC MAP Sensor File (*.sen_map)|*.sen_map"
                    ElseIf targetgpc = "PGAS" Then
                        OpenFile.Filter = "DEC PGAS Sensor File (*.sen_pgs)|*.sen_pgs"
                    ElseIf targetgpc = "TEMP" Then
                        OpenFile.Filter = "DEC TEMP Sensor File (*.sen_tem)|*.sen_tem"
                    ElseIf targetgpc = "BOARDTEMP" Then
                        OpenFile.Filter = "DEC Board TEMP Sensor File (*.sen_btem)|*.sen_btem"
                    Else
                        OpenFile.Filter = "ECU Table Files (*.dtf;*.dcm;*.dim)|*.dtf;*.dcm;*.dim"
                    End If
                End If
        End Select

        Try
            ' The file list serves only to test the folder. If GetFiles throws, the folder is
            ' created, and Finally shows the dialog in both cases.
            Lista_File_Tabelle = GetFiles(Table_path, "*.dtf")
        Catch
            MkDir(Table_path)
        Finally
            OpenFile.InitialDirectory = Table_path
            OpenFile.CheckPathExists = True
            OpenFile.ShowDialog()

        End Try

    End Sub

End Class

' Event handlers for a device-configuration form: programming three memory regions of a connected
' device, choosing open and save filters for table and sensor files, editing the selected table
' cell, switching access levels, and driving live monitoring. Shared state ties them together.
' settarget picks both the file filters and how the live cursor is placed. IntX.modalita and the
' Timer1/Timer2 flags are set by the checkboxes and by mouse clicks on the grid. TrackBar1 is kept
' in step with the first selected cell of TabGrid, so edits from buttons, trackbar and wheel all
' land in that cell.
Imports System.ComponentModel
Imports System.IO
Imports ChartFX.WinForms
Imports PICbootloader
Imports PICbootloader.PicBootS

Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

#Region "Component objects"
#End Region

#Region "Global Object variables"
#End Region

#Region "Local Variables & Constant"

#End Region

#Region "Form Initialisation"
    ''' <summary>
    ''' Writes program memory, then EEPROM, then the user ID region, each through WriteRangeDevMem
    ''' with its own file, address bounds and label. A return of -100 (user abort) or -101 (error)
    ''' stops the sequence, so later regions are not written, and the cursor is restored before
    ''' leaving. Only a program-memory error opens the error log.
    ''' </summary>
    Private Sub Button21_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button21.Click
        Dim rc As Short
        Cursor = Cursors.AppStarting
        rc = WriteRangeDevMem(DeviceWrtBlock, DevBytesPerAddr, 2, ProgMemFile, ProgMemAddrL, ProgMemAddrH, "Program Memory")
        If rc = -100 Then
            'user aborted
            Cursor = Cursors.Default
            Exit Sub
        End If
        If rc = -101 Then
            Cursor = Cursors.Default
            ' Launches the editor named by EditorFile on the error log in the application folder.
            ' The log path is wrapped in quotes so spaces survive. Shell is called without
            ' waiting, so the form returns at once.
            Shell(EditorFile & " """ & My.Application.Info.DirectoryPath & "\" & ErrorLogFile & """", AppWinStyle.NormalFocus, False)
            Exit Sub
        End If
        If rc = 1 Then
        Else
        End If
        ' EEPROM is written with a block size and bytes-per-address of 1, unlike program memory,
        ' which takes both from the device globals.
        rc = WriteRangeDevMem(1, _
                            1, _
                            5, _
                            EEDataFile, _
                            EEDataAddrL, _
                            EEDataAddrH, _
                            "EEPROM Memory")
        If rc = -100 Then
            'user aborted
            Cursor = Cursors.Default
            Exit Sub
        End If
        If rc = -101 Then
            Cursor = Cursors.Default
            Exit Sub
        End If
        If rc = 1 Then
        Else
        End If

        ' Program ID's NEW
        rc = WriteRangeDevMem(DeviceWrtBlock, _
                            1, _
                            2, _
                            UserIDFile, _
                            UserIDAddrL, _
                            UserIDAddrH, _
                            "Config Memory")
        If rc = -100 Then
            'user aborted
            Cursor = Cursors.Default
            Exit Sub
        End If
        If rc = -101 Then
            Cursor = Cursors.Default
            Exit Sub
        End If

        If rc = 1 Then
        Else

        End If
        ' Reached only when none of the three writes returned -100 or -101.
        Cursor = Cursors.Default
        Exit Sub
    End Sub

    Private Sub Button20_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button20.Click
        ViewDataFiles()
    End Sub

    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button19.Click
        GotoRunMode()
        DisconnectDev()
    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged
        ' Runs on both checking and unchecking, calling ConnectToPIC either way.
        ConnectToPIC()
    End Sub
#End Region

#Region "Add files in the main record"
    ''' <summary>
    ''' The open dialog's filter and filetype come from settarget. The four integrator targets each
    ''' get a fixed extension. Any other target uses filetype "Table" and a filter chosen by the
    ''' sensor type in ComboBox21. The dialog result is not read here.
    ''' </summary>
    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        OpenFile.Reset()
        Dim ECUDirectoryList() As String
        Dim SensorType As String

        Select Case settarget
            Case Is = "CPG"
                filetype = "CPG" : OpenFile.Filter = "ZALRAZO GPC Table File (*.gpc)|*.gpc"
            Case "MapInt"
                filetype = "CPM" : OpenFile.Filter = "ZALRAZO MPC Table File (*.mpc)|*.mpc"
            Case "TempInt"
                filetype = "CTG" : OpenFile.Filter = "ZALRAZO GTC Table File (*.gtc)|*.gtc"
            Case "RPMInt"
                filetype = "CRPM" : OpenFile.Filter = "ZALRAZO CRPM Table File (*.rpmc)|*.rpmc"
            Case Else
                filetype = "Table"
                Try
                    ' With no item selected, SelectedItem is Nothing and ToString throws, so the
                    ' Catch falls back to the all-files filter.
                    SensorType = ComboBox21.SelectedItem.ToString
                    ' Exit Select leaves the whole Select Case, so a matching sensor type skips
                    ' the ECU filter line below. For example, "TEMP" ends with the *.sen_tem
                    ' filter, while an unlisted type reaches the ECU filter.
                    If SensorType = "MAP" Then OpenFile.Filter = "ZALRAZO MAP Sensor File (*.sen_map)|*.sen_map" : Exit Select
                    If SensorType = "PGAS" Then OpenFile.Filter = "ZALRAZO PGAS Sensor File (*.sen_pgs)|*.sen_pgs" : Exit Select
                    If SensorType = "TEMP" Then OpenFile.Filter = "ZALRAZO TEMP Sensor File (*.sen_tem)|*.sen_tem" : Exit Select
                    If SensorType = "BOARDTEMP" Then OpenFile.Filter = "ZALRAZO Board TEMP Sensor File (*.sen_btem)|*.sen_btem" : Exit Select
                    OpenFile.Filter = "ECU Table Files (*.dtf;*.dcm;*.dim)|*.dtf;*.dcm;*.dim"
                Catch
                    OpenFile.Filter = "All Files (*.*)|*.*"
                End Try

        End Select
        ' GetFiles throws when Table_path does not exist, and the Catch then creates the folder.
        ' Finally runs in both cases, so the dialog opens there even if MkDir itself fails.
        Try
            ECUDirectoryList = Directory.GetFiles(Table_path, "*.dtf")
        Catch
            MkDir(Table_path)
        Finally

            OpenFile.InitialDirectory = Table_path
            OpenFile.CheckPathExists = True
            OpenFile.ShowDialog()

        End Try
    End Sub

    ''' <summary>
    ''' Picks filters and filetype the same way as the open handler. Here ShowDialog sits outside
    ''' the Try, so an exception from MkDir propagates before the dialog is shown.
    ''' </summary>
    Private Sub Button14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button14.Click
        SaveFile.Reset()
        Dim ECUDirectoryList() As String
        Dim SensorType As String

        Select Case settarget
            Case Is = "CPG"
                filetype = "CPG" : SaveFile.Filter = "ZALRAZO GPC Table File (*.gpc)|*.gpc"
            Case "MapInt"
                filetype = "CPM" : SaveFile.Filter = "ZALRAZO MPC Table File (*.mpc)|*.mpc"
            Case "TempInt"
                filetype = "CTG" : SaveFile.Filter = "ZALRAZO GTC Table File (*.gtc)|*.gtc"
            Case "RPMInt"
                filetype = "CRPM" : SaveFile.Filter = "ZALRAZO CRPM Table File (*.rpmc)|*.rpmc"
            Case Else
                filetype = "Table"
                Try
                    SensorType = ComboBox21.SelectedItem.ToString
                    If SensorType = "MAP" Then SaveFile.Filter = "ZALRAZO MAP Sensor File (*.sen_map)|*.sen_map" : Exit Select
                    If SensorType = "PGAS" Then SaveFile.Filter = "ZALRAZO PGAS Sensor File (*.sen_pgs)|*.sen_pgs" : Exit Select
                    If SensorType = "TEMP" Then SaveFile.Filter = "ZALRAZO TEMP Sensor File (*.sen_tem)|*.sen_tem" : Exit Select
                    If SensorType = "BOARDTEMP" Then SaveFile.Filter = "ZALRAZO Board TEMP Sensor File (*.sen_btem)|*.sen_btem" : Exit Select
                    SaveFile.Filter = "ECU Table Files (*.dtf;*.dcm;*.dim)|*.dtf;*.dcm;*.dim"
                Catch
                    SaveFile.Filter = "All Files (*.*)|*.*"
                End Try
        End Select
        Try
            ECUDirectoryList = Directory.GetFiles(Table_path, "*.dtf")
        Catch
            MkDir(Table_path)
        Finally
            SaveFile.InitialDirectory = Table_path
        End Try

        SaveFile.ShowDialog()

    End Sub
#End Region

#Region "Get sensor vector"
    Private Sub ComboBox21_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox21.SelectedIndexChanged
        ' Every change of sensor selection reloads the sensor data through GetSensor.
        GetSensor()
    End Sub
#End Region

#Region "Scroll Table"
    Private Sub Button8_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        Try
            ' The cell value is incremented through late binding and stored back as a string; for
            ' example, "7" becomes "8". If the new number is outside TrackBar1's range, the
            ' assignment below throws and is swallowed, but the cell keeps the new value.
            TabGrid.SelectedCells.Item(0).Value = Convert.ToString(TabGrid.SelectedCells.Item(0).Value + 1)
            TrackBar1.Value = TabGrid.SelectedCells.Item(0).Value
        Catch
        End Try
        ' Resyncs TrackBar1 from the cell even when the edit above threw.
        tabmodified()
    End Sub

    Private Sub Button10_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        Try
            ' Mirror of the increment: "7" becomes "6", with the same range behaviour for the
            ' trackbar.
            TabGrid.SelectedCells.Item(0).Value = Convert.ToString(TabGrid.SelectedCells.Item(0).Value - 1)
            TrackBar1.Value = TabGrid.SelectedCells.Item(0).Value
        Catch
        End Try
        tabmodified()
    End Sub

    Private Sub TrackBar1_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.Scroll
        Try
            ' Dragging writes the trackbar position into the first selected cell as a string. With
            ' no selection, Item(0) throws and nothing changes.
            TabGrid.SelectedCells.Item(0).Value = Convert.ToString(TrackBar1.Value)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Copies the first selected cell into TrackBar1. A non-numeric cell or an out-of-range value
    ''' throws inside the Try, and the trackbar keeps its old position.
    ''' </summary>
    Public Sub tabmodified()
        Try
            If TabGrid.SelectedCells.Count > 0 Then

                Dim Stringa As Integer = TabGrid.SelectedCells.Item(0).Value

                TrackBar1.Value = Stringa

            End If
        Catch
        End Try
    End Sub

#End Region

#Region "Load Modality Password"
    Private Sub Button12_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click

        ' Maps the entered text to an access level. Two texts set PRO and FULL, and a third only
        ' shows an information box, leaving ModType unchanged. Anything else falls back to EASY
        ' and clears MatrixIntFlag. The box is then emptied and ModTest applies the level.
        Select Case MaskedTextBox1.Text
            Case Is = "proservice"
                ModType = "PRO"
            Case "decproduzione4"
                ModType = "FULL"
            Case "developer"
                MsgBox("", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, VarApp.nome_applicazione & " Hardware,Firmware and software fully developed by ." & ControlChars.NewLine)
            Case Else
                ModType = "EASY"
                MatrixIntFlag = False

        End Select
        MaskedTextBox1.Text = ""
        ModTest()
    End Sub

#End Region

#Region "RealTime Checkbox Enable"
    Private Sub CheckBox14_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox14.CheckedChanged
        Dim DriverPortOpened As Boolean = True

        ' DriverPortOpened is always True, so the second case simply matches a checked box.
        Select Case CheckBox14.Checked
            Case Is = False
                ' Unchecking stops Timer1, idles IntX and resets all eight readout labels to "-"
                ' with the off colour.
                Timer1.Enabled = False
                IntX.modalita = "Idle"
                Label133.Text = "-"
                Label135.Text = "-"
                Label137.Text = "-"
                Label139.Text = "-"
                Label143.Text = "-"
                Label145.Text = "-"
                Label147.Text = "-"
                Label141.Text = "-"

                Label133.BackColor = DispColorOff
                Label135.BackColor = DispColorOff
                Label137.BackColor = DispColorOff
                Label139.BackColor = DispColorOff
                Label143.BackColor = DispColorOff
                Label145.BackColor = DispColorOff
                Label147.BackColor = DispColorOff
                Label141.BackColor = DispColorOff
                CheckBox14.Image = My.Resources.led_piccolo_grigio
            Case Is = DriverPortOpened
                Timer1.Enabled = True
                CheckBox14.Image = My.Resources.led_piccolo_verde
                ' Checking starts both Timer1 and IntX.RefreshTimer and puts IntX in "RealTimeX"
                ' mode, which differs from the "RealTime" mode used by cursor tracking.
                IntX.modalita = "RealTimeX"
                IntX.RefreshTimer.Enabled = True
                Timer1.Enabled = True


        End Select
    End Sub
#End Region

#Region "RealTime Cursor Enable"
    Private Sub CheckBox13_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox13.CheckedChanged
        Dim DriverPortOpened As Boolean = True
        ' Timer2 drives the live row cursor, so it runs exactly while this box is checked.
        Timer2.Enabled = CheckBox13.Checked
        Select Case CheckBox13.Checked
            Case Is = False
                CheckBox13.Image = My.Resources.led_piccolo_grigio
                IntX.modalita = "Idle"
                ' Clears the highlight left by the last tick once tracking stops.
                TabGrid.ClearSelection()
            Case Is = DriverPortOpened
                CheckBox13.Image = My.Resources.led_piccolo_verde
                IntX.modalita = "RealTime"

        End Select

    End Sub
#End Region

#Region "Combo FLAG enable"
    Private Sub CheckBox15_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox15.CheckedChanged
        ' Unchecking resets the three flag combos to "-" and disables them with their labels.
        ' Checking only re-enables them and leaves "-" until the user picks a value.
        If CheckBox15.Checked = False Then
            ComboF2.Text = "-"
            ComboF3.Text = "-"
            ComboF4.Text = "-"
            ComboF2.Enabled = False
            ComboF3.Enabled = False
            ComboF4.Enabled = False
            Label41.Enabled = False
            Label42.Enabled = False
            Label43.Enabled = False
        Else
            ComboF2.Enabled = True
            ComboF3.Enabled = True
            ComboF4.Enabled = True
            Label41.Enabled = True
            Label42.Enabled = True
            Label43.Enabled = True
        End If
    End Sub
#End Region

#Region "RealTime Event Handling"
    ''' <summary>
    ''' Moves the grid selection to follow a live device value, and does nothing while the grid has
    ''' no rows. Integrator targets also set IntX.modalita to "RealTime" on each tick, and a
    ''' negative cursor value is skipped.
    ''' </summary>
    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick

        If TabGrid.RowCount > 0 Then
            Select Case settarget
                Case ("sens")
                    TabGrid.ClearSelection()
                    Try
                        Select Case ComboBox21.SelectedIndex
                            Case 0
                                ' In sensor mode the device reading is used directly as the row index,
                                ' without reversal. A reading outside the grid's rows is swallowed
                                ' by the empty Catch.
                                TabGrid.Rows(IntX.pressione.MapADRES.valore).Selected = True
                            Case 1
                                TabGrid.Rows(IntX.pressione.PGasADRES.valore).Selected = True
                            Case 2
                                TabGrid.Rows(IntX.temperatura.NTCRidADRES.valore).Selected = True
                            Case 3
                                TabGrid.Rows(IntX.temperatura.NTCPCBADRES.valore).Selected = True
                        End Select
                    Catch
                    End Try
                    TabGrid.Refresh()
                Case "CPG"
                    IntX.modalita = "RealTime"
                    Try
                        Dim ValuePositionCPG As Integer = IntX.iniettore_gas.CursoreIntegratorePressioneGas.valore
                        If ValuePositionCPG >= 0 Then
                            TabGrid.ClearSelection()
                            ' Integrator rows are reversed: cursor 0 selects row 23 and cursor 23
                            ' selects row 0. A cursor of 30 gives row -7, which throws and is
                            ' swallowed, leaving the selection cleared.
                            TabGrid.Rows((23 - ValuePositionCPG)).Selected = True
                            TabGrid.Refresh()
                        End If
                    Catch
                    End Try

                Case "MapInt"
                    IntX.modalita = "RealTime"
                    Try
                        Dim ValuePositionCPG As Integer = IntX.iniettore_gas.CursoreIntegratoreMAP.valore
                        If ValuePositionCPG >= 0 Then
                            TabGrid.ClearSelection()
                            TabGrid.Rows((23 - ValuePositionCPG)).Selected = True
                            TabGrid.Refresh()
                        End If
                    Catch
                    End Try

                Case "TempInt"
                    IntX.modalita = "RealTime"
                    Try
                        If IntX.iniettore_gas.CursoreIntegratoreTemperaturaGas.valore >= 0 Then
                            TabGrid.ClearSelection()
                            ' Same reversal as the CPG case, reading the gas temperature cursor.
                            TabGrid.Rows((23 - IntX.iniettore_gas.CursoreIntegratoreTemperaturaGas.valore)).Selected = True
                            TabGrid.Refresh()
                        End If
                    Catch
                    End Try
                Case "RPMInt"
                    IntX.modalita = "RealTime"
                    Try
                        Dim ValuePosRPM As Integer = IntX.iniettore_gas.CursoreIntegratoreRPM.valore
                        If IntX.iniettore_gas.CursoreIntegratoreRPM.valore >= 0 Then
                            TabGrid.ClearSelection()
                            ' Same reversal, using the RPM cursor.
                            TabGrid.Rows((23 - IntX.iniettore_gas.CursoreIntegratoreRPM.valore)).Selected = True
                            TabGrid.Refresh()
                        End If
                    Catch
                    End Try
            End Select
        End If
    End Sub

#End Region

#Region "ShowHide Setup"

    ''' <summary>
    ''' Switches between the setup panel and the table panels. Leaving setup reloads the settings
    ''' via leggi_impostazioni and re-enables the grid. Entering setup disables grid editing.
    ''' </summary>
    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click
        If GroupBox32.Visible = True Then
            GroupBox32.Visible = False
            GroupBox14.Visible = True
            GroupBox13.Visible = True
            GroupBox34.Visible = True
            TabGrid.Enabled = True
            leggi_impostazioni()
        Else
            GroupBox32.Visible = True
            GroupBox14.Visible = False
            GroupBox13.Visible = False
            GroupBox34.Visible = False
            TabGrid.Enabled = False
        End If

    End Sub
#End Region

    Private Sub Button15_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button15.Click
        ' Passes the path of an executable in the application folder to the browser form's GoURL.
        RentaDex_Browser.GoURL(My.Application.Info.DirectoryPath & "\ZALRAZO2001 Dictionary Editor.exe")
    End Sub

    Private Sub Button16_Click_2(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button16.Click
        helphand()
    End Sub

    Private Sub TabGrid_SelectionChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabGrid.SelectionChanged
        Try
            ' Keeps the trackbar on the newly selected cell. An empty selection or a non-numeric
            ' value throws, and the trackbar stays where it was.
            TrackBar1.Value = TabGrid.SelectedCells.Item(0).Value
        Catch
        End Try
    End Sub

    Private Sub irpmen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles irpmen.CheckedChanged
        ' Minimum is always set before Value, because a Value below Minimum would throw. Turning
        ' off therefore lowers the minimum to 0 first.
        psirpm.Enabled = irpmen.Checked
        If irpmen.Checked = False Then
            psirpm.Minimum = 0
            psirpm.Value = 0
        Else
            psirpm.Minimum = 1
            Try
                ' The control shows 11 minus the device value; for example, PSIRPM 3 shows 8. If
                ' the device value is unreadable or the result is out of range, the control falls
                ' back to 10.
                psirpm.Value = (11 - IntX.iniettore_gas.PSIRPM.valore)
            Catch
                psirpm.Value = 10
            End Try

        End If
    End Sub

    Private Sub TabGrid_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabGrid.MouseDown
        ' A left click pauses live tracking so Timer2 cannot overwrite the user's selection, and
        ' any other button resumes it. Only the LED image changes; CheckBox13.Checked is left as
        ' it is.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Timer2.Enabled = False
            CheckBox13.Image = My.Resources.led_piccolo_grigio
            IntX.modalita = "Idle"
        Else
            Timer2.Enabled = True
            CheckBox13.Image = My.Resources.led_piccolo_verde
            IntX.modalita = "RealTime"
        End If
    End Sub

    Private Sub TabGrid_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabGrid.MouseWheel

        Try
            ' A standard wheel notch has a delta of 120, so each notch adds or subtracts 1; a
            ' delta of -240 subtracts 2. With no current cell the exception is swallowed, and
            ' TrackBar1 is not resynced here.
            TabGrid.CurrentCell.Value += e.Delta / 120
            ' Recolours the grid after the value change.
            REFGRIDCOLORBYVECT()

        Catch ex As Exception

        End Try

    End Sub

End Class

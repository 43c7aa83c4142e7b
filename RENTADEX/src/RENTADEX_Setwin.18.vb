' Moves configuration between this form's controls and the values that `IntX` and the shared
' application variables hold. `set_reduc` turns the reducer text fields into scaled integers,
' writes the reducer setup and sends command 55. `GetAppSetup` and `SetAppSetup` are inverses:
' they move the acquisition and calibration settings between text boxes and scaled shared
' variables, and the setter saves them to the INI file. `ScriviIntegratore`, `LeggiIntegratore`
' and `SetSensor` send tables through the shared buffer `IntX.array_tabella`, going to or from the
' ECU or a local array depending on `IntX.SOURCE`. Sensor writes are bracketed by
' `SwitchOnWriting`/`StartIntQuery` and `StopIntQuery`/`RestoreOnWriting`, and the refresh timer
' is enabled again afterwards.
Imports VarApp.Variabili_applicazione
Imports RENTADEX.AssiCartesian
Imports RENTADEX.TabCommon
Imports RENTADEX.ECU_locks
Imports KineticaRT.Controls
Imports KineticaRT.Controls.Dial


Partial Public Class RentaDex_Setwin
    Inherits Form


    ''' <summary>
    ''' Text fields are converted implicitly, so non-numeric text throws and the Catch shows the
    ''' message box; values assigned before the failing field keep their new contents and nothing is
    ''' sent.
    ''' </summary>
    Public Sub set_reduc()
        Try
            ' MAP limits are stored as hundredths, e.g. "1.25" becomes 125.
            IntX.riduttore.Map_massimo.valore = (mapmax.Text) * 100
            IntX.riduttore.Map_minimo.valore = (mapmin.Text) * 100
            ' ECU type 0 keeps the maximum gas pressure as a 16-bit value split across two byte
            ' registers; other types use one register plus a divisor.
            If IntX.ECU.ECU_type.valore = 0 Then
                Dim maxh, maxl As Byte
                ' Example: pgasmax "3.00" gives 300, so maxh = Int(300/256) = 1 and maxl = 300 -
                ' 256 = 44; a value of 655.36 or more makes maxh exceed the Byte range and throws.
                maxh = Int((pgasmax.Text) * 100 / 256)
                maxl = ((pgasmax.Text) * 100) - Int((pgasmax.Text) * 100 / 256) * 256
                IntX.riduttore.PGas_massimoH.valore = maxh
                IntX.riduttore.PGas_massimo.valore = maxl
                IntX.riduttore.PGas_minimo.valore = (pgasmin.Text) * 100
                IntX.pressione.DivisorePgas.valore = 1
            Else
                ' Below 2.55, hundredths fit in one byte (2.54 gives 254); from 2.55 upward tenths
                ' are used, e.g. 3.0 gives 30 with DivisorePgas 10, and the minimum follows the
                ' scale chosen by the maximum.
                If (pgasmax.Text) < 2.55 Then
                    IntX.riduttore.PGas_massimo.valore = (pgasmax.Text) * 100
                    IntX.riduttore.PGas_minimo.valore = (pgasmin.Text) * 100
                    IntX.pressione.DivisorePgas.valore = 1
                Else
                    IntX.riduttore.PGas_massimo.valore = (pgasmax.Text) * 10
                    IntX.riduttore.PGas_minimo.valore = (pgasmin.Text) * 10
                    IntX.pressione.DivisorePgas.valore = 10
                End If
            End If
            ' Starts from 0, so only bit 5 (value 32) can be set; all other bits of InjStrat are
            ' cleared.
            Dim temp As Integer = 0
            If CheckBox17.Checked = True Then temp = temp + 32
            IntX.iniettore_gas.InjStrat.valore = temp
            ' The setup is written first, then a 200 wait, then command 55.
            IntX.ScriviSetupRiduttore()
            IntX.attendi(200)
            IntX.send_comm(55)
        Catch
            MsgBox("Sintax Error", MsgBoxStyle.Critical)
        End Try

    End Sub
    ''' <summary>
    ''' Shared settings are held as scaled integers and divided for display: MAP values by 100 (2050
    ''' shows as 20.5), times, drifts, correction factors and integrator limits by 10.
    ''' </summary>
    Public Sub GetAppSetup() ' carica setup applicazione dall'RentaDex.ini

        TextBox14.Text = AcquisizBenzMinRpmMin     '"AquisizBenzRpmMin=700"

        ' [AquisizBenz] - Impostazioni acquisizione benzina
        TextBox15.Text = AcquisizBenzMinRpmMax     '"AquisizBenzRpmMax=1500"
        TextBox16.Text = (AcquisizBenzMinMapMin) / 100      '"AquisizBenzMapMin=20.5"
        TextBox17.Text = AcquisizBenzMinMapMax / 100        '"AquisizBenzMapMax=40.5"
        TextBox19.Text = (AcquisizBenzMinTempoMin) / 10     '"AquisizBenzTempoMin=3"
        TextBox18.Text = (AcquisizBenzMinTempoMax) / 10     '"AquisizBenzTempoMax=7"
        ' TextBox42 is filled from CalGasRegMapMin here and again further down with the same
        ' value.
        TextBox42.Text = CalGasRegMapMin / 100      '"AquisizBenzMapRif=30"
        TextBox20.Text = AcquisizBenzMinNScan     '"AquisizBenzNScan=7"

        TextBox46.Text = CalGasMinNScanCorr     '"AquisizBenzNScanCorr=1"
        TextBox24.Text = (CalgasMinDerivaGrandissima) / 10 '"CalgasDerivaGrandissima=10"
        TextBox25.Text = CalgasMinDerivaGrande / 10       '"CalgasDerivaGrande=5"
        TextBox26.Text = (CalgasMinDerivaPiccola) / 10     '"CalgasDerivaPiccola=1"
        TextBox29.Text = (CalgasMinDerivaGrandissimaFattoreCorrezione) / 10      '"CalgasDerivaGrandissimaFattoreCorrezione=5"
        TextBox28.Text = (CalgasMinDerivaGrandeFattoreCorrezione) / 10       '"CalgasDerivaGrandeFattoreCorrezione=2"
        TextBox27.Text = (CalgasMinDerivaPiccolaFattoreCorrezione) / 10     '"CalgasDerivaPiccolaFattoreCorrezione=1"
        TextBox22.Text = (CalGasMinIntegratoreMin) / 10      '"CalgasIntegratoreMin=8"
        TextBox21.Text = (CalGasMinIntegratoreMax) / 10      '"CalgasIntegratoreMax=12"
        TextBox23.Text = (CalGasMinTolleranzaTempo) / 10      '"CalgasTolleranzaTempo=1,5"
        ' [AquisizBenzReg] - Impostazioni acquisizione benzina regime
        TextBox39.Text = AcquisizBenzRegNScan     '"AquisizBenzRegNScan=3"
        TextBox40.Text = rrotminreg      '"AquisizBenzRegrrotmin=2200"
        TextBox41.Text = rrotmaxreg      '"AquisizBenzRegrrotmax=9400"
        TextBox42.Text = CalGasRegMapMin / 100      '"AquisizBenzRegMapMin=250"
        TextBox43.Text = CalGasRegMapMax / 100      '"AquisizBenzRegMapMax=280"
        TextBox47.Text = RegStab   '"AquisizBenzRegTempoStab=10"
        TextBox12.Text = (tunewaittime) / 10      '"TunesWaitTime=1"

        CheckBox8.Checked = StartupAutoConnection
        CheckBox9.Checked = UseLastCom

        cbtcsu.Checked = TroubleCheck
        cbckfw.Checked = FirmwareCheck



    End Sub
    ''' <summary>
    ''' Reverses GetAppSetup, multiplying by the same factors; Val fields read the leading number
    ''' and give 0 for non-numeric text, while fields converted implicitly throw, which leaves
    ''' earlier variables changed and skips INISave.
    ''' </summary>
    Public Sub SetAppSetup()
        AcquisizBenzMinRpmMin = Val(TextBox14.Text)     ' AquisizBenzRpmMin=700"

        ' [AquisizBenz] - Impostazioni acquisizione benzina
        AcquisizBenzMinRpmMax = Val(TextBox15.Text)    '"AquisizBenzRpmMax=1500"
        AcquisizBenzMinMapMin = (TextBox16.Text) * 100     '"AquisizBenzMapMin=20.5"
        AcquisizBenzMinMapMax = (TextBox17.Text) * 100     '"AquisizBenzMapMax=40.5"
        AcquisizBenzMinTempoMin = (TextBox19.Text) * 10    '"AquisizBenzTempoMin=3"
        AcquisizBenzMinTempoMax = (TextBox18.Text) * 10    '"AquisizBenzTempoMax=7"
        ' CalGasRegMapMin is assigned from TextBox42 here and again later, so both lines store the
        ' same value.
        CalGasRegMapMin = (TextBox42.Text) * 100     '"AquisizBenzMapRif=30"
        AcquisizBenzMinNScan = Val(TextBox20.Text)     '"AquisizBenzNScan=7"

        CalGasMinNScanCorr = Val(TextBox46.Text)     '"AquisizBenzNScanCorr=1"
        CalgasMinDerivaGrandissima = (TextBox24.Text) * 10   '"CalgasDerivaGrandissima=10"
        CalgasMinDerivaGrande = (TextBox25.Text) * 10    '"CalgasDerivaGrande=5"
        CalgasMinDerivaPiccola = (TextBox26.Text) * 10   '"CalgasDerivaPiccola=1"
        CalgasMinDerivaGrandissimaFattoreCorrezione = (TextBox29.Text) * 10    '"CalgasDerivaGrandissimaFattoreCorrezione=5"
        CalgasMinDerivaGrandeFattoreCorrezione = (TextBox28.Text) * 10   '"CalgasDerivaGrandeFattoreCorrezione=2"
        CalgasMinDerivaPiccolaFattoreCorrezione = (TextBox27.Text) * 10     '"CalgasDerivaPiccolaFattoreCorrezione=1"
        CalGasMinIntegratoreMin = (TextBox22.Text) * 10      '"CalgasIntegratoreMin=8"
        CalGasMinIntegratoreMax = (TextBox21.Text) * 10      '"CalgasIntegratoreMax=12"
        CalGasMinTolleranzaTempo = (TextBox23.Text) * 10      '"CalgasTolleranzaTempo=1,5"
        ' [AquisizBenzReg] - Impostazioni acquisizione benzina regime
        AcquisizBenzRegNScan = (TextBox39.Text)     '"AquisizBenzRegNScan=3"
        rrotminreg = TextBox40.Text      '"AquisizBenzRegrrotmin=2200"
        rrotmaxreg = TextBox41.Text      '"AquisizBenzRegrrotmax=9400"
        CalGasRegMapMin = (TextBox42.Text) * 100     '"AquisizBenzRegMapMin=250"
        CalGasRegMapMax = (TextBox43.Text) * 100     '"AquisizBenzRegMapMax=280"
        RegStab = (TextBox47.Text)     '"AquisizBenzRegTempoStab=10"
        tunewaittime = (TextBox12.Text) * 10    '"TunesWaitTime=1"

        StartupAutoConnection = CheckBox8.Checked
        UseLastCom = CheckBox9.Checked
        TroubleCheck = cbtcsu.Checked
        FirmwareCheck = cbckfw.Checked
        ' Runs only after every variable has been assigned, so the INI file gets the complete set.
        INI.INISave()
    End Sub

    ''' <summary>
    ''' Writes 24 integrator entries (range -50 to 50) into the gas pressure compensator table; a
    ''' SOURCE other than ECU, XLC or ARR does nothing.
    ''' </summary>
    Sub ScriviIntegratore(ByVal Target As IntX.segnale, ByVal Vettore As Object)
        Me.Refresh()
        Select Case IntX.SOURCE
            Case "ECU"
                ' The ECU table is read into the shared buffer before the grid values are merged
                ' at Target.indirizzo, and the whole buffer is then written back.
                IntX.ReadTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)
                AggiornaArrayDaTabella(Target.indirizzo, 24, "R", -50, 50, "I")
                IntX.WriteTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)
            Case "XLC"
                ' In XLC mode only the passed array is updated from the grid; nothing goes to the
                ' ECU.
                AggiornaArrayIDaTabella(Vettore, 0, 24, "R", -50, 50, "I")
            Case "ARR"
                ' SOURCE is switched to ECU for the read-merge-write and set back to ARR
                ' afterwards; if one of these calls throws, SOURCE remains ECU.
                IntX.SOURCE = "ECU"
                IntX.ReadTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)
                ' In ARR mode the values come from Vettore instead of the grid.
                AggiornaArrayDaPag(Target.indirizzo, Vettore)
                IntX.WriteTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)
                IntX.SOURCE = "ARR"
        End Select

    End Sub
    ''' <summary>
    ''' Loads 24 entries into the grid, either reading Target from the ECU or taking them from
    ''' Vettore; Vettore must be an array of at least 24 elements.
    ''' </summary>
    Sub LeggiIntegratore(ByVal Target As IntX.segnale, ByVal Vettore As Object)
        Me.Refresh()
        Select Case IntX.SOURCE
            Case "ECU"
                ' The refresh timer is stopped, with 100 pauses around the read, and is left
                ' disabled when this method returns.
                IntX.RefreshTimer.Enabled = False
                IntX.attendinoev(100)
                IntX.ReadTab(Target)
                IntX.attendinoev(100)
                ' The ECU values are also copied back into Vettore, so the caller's array mirrors
                ' the ECU.
                Array.Copy(IntX.array_tabella, Vettore, 24)
                AggiornaTabellaDaArray(24, "R", -50, 50, "I")
            Case "XLC"
                Array.Copy(Vettore, IntX.array_tabella, 24)
                AggiornaTabellaDaArray(24, "R", -50, 50, "I")
        End Select

        ' The grid is made visible for any SOURCE value, even one that loaded nothing.
        TabGrid.Visible = True
    End Sub


    ''' <summary>
    ''' Writes sensor tables in one of two modes: a single table from the grid while GroupBox32 is
    ''' hidden, or four tables from files chosen in four list boxes.
    ''' </summary>
    Sub SetSensor()
        Dim i As Integer
        ' Each buffer has 256 elements (indices 0 to 255), one table's worth.
        Dim arraysensmapH(255) As Integer
        Dim arraysensmapL(255) As Integer

        Dim arraysens16bit(255) As Integer
        Dim pdummy As Boolean
        If GroupBox32.Visible = False Then
            Me.Refresh()
            ' variabili comuni ad entrambe le sorgenti
            IntX.SwitchOnWriting()


            IntX.StartIntQuery("Writing SENSOR..", 8)
            ' TopMost is cleared during the write and set again once the selected table is done.
            TopMost = False
            ' Index 0 is the MAP sensor, 1 gas pressure, 2 ECU temperature and 3 board
            ' temperature; any other index writes nothing but still runs the bracketing calls.
            Select Case ComboBox21.SelectedIndex
                Case 0
                    AggiornaArrayDaTabella(0, 255, "A", 0, 255, "D") ' trasferisce dalla tabella attuale al buffer della stessa
                    Select Case IntX.SOURCE
                        Case "ECU"
                            IntX.WriteTab(IntX.pressione.sensoremap) ' scrive direttamente la tabella sull ecu
                        Case "XLC"
                            Array.Copy(IntX.array_tabella, array_SMAP, 256)
                    End Select

                Case 1  '   tabella sensore Pgas
                    Select Case IntX.SOURCE
                        Case "ECU"
                            If IntX.ECU.ECU_type.valore = 0 Then
                                ' 16-bit gas pressure values (range 0 to 65536) are split by two
                                ' passes over the grid: the high part goes to sensoregasH and the
                                ' low part to sensoregas.
                                AggiornaArrayDaTabella(0, 255, "A", 0, 65536, "D", "H")
                                IntX.WriteTab(IntX.pressione.sensoregasH)
                                AggiornaArrayDaTabella(0, 255, "A", 0, 65536, "D", "L")
                                IntX.WriteTab(IntX.pressione.sensoregas)
                            Else
                                AggiornaArrayDaTabella(0, 255, "A", 0, 255, "D") ' trasferisce dalla tabella attuale al buffer della stessa
                                IntX.WriteTab(IntX.pressione.sensoregas)
                            End If

                        Case "XLC"
                            ' XLC mode splits the grid the same way, then rebuilds 16-bit values,
                            ' e.g. H = 1 and L = 44 give 256 + 44 = 300, before storing them in
                            ' array_SPG.
                            AggiornaArrayDaTabella(0, 255, "A", 0, 65536, "D", "H")
                            Array.Copy(IntX.array_tabella, arraysensmapH, 256)
                            AggiornaArrayDaTabella(0, 255, "A", 0, 65536, "D", "L")
                            Array.Copy(IntX.array_tabella, arraysensmapL, 256)
                            For i = 0 To 255
                                arraysens16bit(i) = ((256 * arraysensmapH(i)) + arraysensmapL(i))
                            Next
                            Array.Copy(arraysens16bit, array_SPG, 256)

                    End Select

                Case 2  ' sensor temp

                    AggiornaArrayDaTabella(0, 255, "A", 0, 255, "D") ' trasferisce dalla tabella attuale al buffer della stessa
                    Select Case IntX.SOURCE
                        Case "ECU"

                            IntX.WriteTab(IntX.temperatura.sensore)

                        Case "XLC"

                            Array.Copy(IntX.array_tabella, array_STEMP, 256)

                    End Select


                Case 3  ' sensor butemp

                    AggiornaArrayDaTabella(0, 255, "A", 0, 255, "D") ' trasferisce dalla tabella attuale al buffer della stessa
                    Select Case IntX.SOURCE
                        Case "ECU"

                            IntX.WriteTab(IntX.temperatura.sensorepcb)

                        Case "XLC"

                            Array.Copy(IntX.array_tabella, array_SBTEMP, 256)

                    End Select


            End Select


            TopMost = True
            IntX.StopIntQuery()
            IntX.RestoreOnWriting()
            IntX.RefreshTimer.Enabled = True
        Else
            ' All four list boxes must have a selection; And evaluates every test, and no test can
            ' fail by itself.
            pdummy = ListBox1.SelectedIndex > -1 And ListBox2.SelectedIndex > -1 And ListBox3.SelectedIndex > -1 And ListBox4.SelectedIndex > -1
            If pdummy Then
                IntX.SwitchOnWriting()
                IntX.StartIntQuery("Writing SENSORS..", 32)
                ' prima leggiamo la mappa
                ApriFileTab(Table_path & ListBox1.SelectedItem & ".sen_map", IntX.array_tabella)
                Select Case IntX.SOURCE
                    Case "ECU"
                        IntX.WriteTab(IntX.pressione.sensoremap)
                        IntX.attendi(100)
                    Case "XLC"
                        Array.Copy(IntX.array_tabella, array_SMAP, 256)
                End Select

                ' poi leggiamo la tabella sensore di pressione gas
                Select Case IntX.SOURCE
                    Case "ECU"
                        If IntX.ECU.ECU_type.valore = 0 Then
                            ' For ECU type 0 the 16-bit file is loaded into the grid first, so it
                            ' can be split into high and low bytes like the grid path above.
                            ApriFileTab16(Table_path & ListBox2.SelectedItem & ".sen_pgs", arraysens16bit)
                            AggiornaTabellaDaArrayARG(255, "A", 0, 65536, "D", arraysens16bit)
                            AggiornaArrayDaTabella(0, 255, "A", 0, 65536, "D", "H")
                            IntX.WriteTab(IntX.pressione.sensoregasH)
                            AggiornaArrayDaTabella(0, 255, "A", 0, 65536, "D", "L")
                            IntX.WriteTab(IntX.pressione.sensoregas)
                        Else
                            ' Other ECU types load the file straight into the buffer and write one
                            ' table.
                            ApriFileTab(Table_path & ListBox2.SelectedItem & ".sen_pgs", IntX.array_tabella)
                            IntX.WriteTab(IntX.pressione.sensoregas)
                            IntX.attendi(100)
                        End If

                    Case "XLC"
                        ' XLC reads the 16-bit file directly into array_SPG and shows it in the
                        ' grid; no split is needed.
                        ApriFileTab16(Table_path & ListBox2.SelectedItem & ".sen_pgs", array_SPG)
                        AggiornaTabellaDaArrayARG(255, "A", 0, 65536, "D", array_SPG)

                End Select
                ' poi leggiamo la tabella temperatura ECU
                ApriFileTab(Table_path & ListBox3.SelectedItem & ".sen_tem", IntX.array_tabella)
                Select Case IntX.SOURCE
                    Case "ECU"
                        IntX.WriteTab(IntX.temperatura.sensore)
                        IntX.attendi(100)
                    Case "XLC"
                        Array.Copy(IntX.array_tabella, array_STEMP, 256)
                End Select
                ' poi leggiamo la tabella temperatura PCB
                ApriFileTab(Table_path & ListBox4.SelectedItem & ".sen_btem", IntX.array_tabella)
                Select Case IntX.SOURCE
                    Case "ECU"
                        IntX.WriteTab(IntX.temperatura.sensorepcb)
                        IntX.attendi(100)
                    Case "XLC"
                        Array.Copy(IntX.array_tabella, array_SBTEMP, 256)
                End Select
                ' Set to False only after all four tables are written; it is True when the
                ' selection check fails.
                errorflag = False
                IntX.StopIntQuery()
                IntX.RestoreOnWriting()
                IntX.RefreshTimer.Enabled = True
            Else
                errorflag = True
                MsgBox(Languages.GetWord("needsensselect"), MsgBoxStyle.Critical, Variabili_applicazione.VarApp.nome_applicazione)
            End If
        End If
    End Sub


End Class

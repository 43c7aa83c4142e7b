' Shows and recognises sensor tables and converts the integrator matrix for a source that is
' either the ECU or the stored XLC arrays. GetSensor reads a table from the unit through IntX or
' copies it from a stored array. When GroupBox32 is hidden it shows one table in TabGrid and puts
' a recognised name in Label101; when GroupBox32 is visible it selects the matching entry in each
' of ListBox1 to ListBox4. BuildMatrixByVectorInt and GetVectorsByMatrixInt convert between two
' 24-entry offset vectors and the 24 by 24 matrix in MatrixIntFrm, and both dispose that form when
' done. IntX.StartIntQuery and StopIntQuery bracket each exchange with the unit.
Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Its visibility chooses the GetSensor path: hidden shows one table in TabGrid, visible
    ''' selects a sensor in all four list boxes.
    ''' </summary>
    Friend WithEvents GroupBox32 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Holds the names of temperature sensor files, each tested with the .sen_tem extension.
    ''' </summary>
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Holds the names of SENSOREPCB temperature files, each tested with the .sen_btem extension.
    ''' </summary>
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Holds the names of gas pressure files, each tested with the .sen_pgs extension against the
    ''' combined 16-bit table.
    ''' </summary>
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    ''' <summary>
    ''' Holds the names of MAP pressure files, each tested with the .sen_map extension.
    ''' </summary>
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox

    'ESTRAZIONE DEL TIPO DI SENSORE
    Public Sub GetSensor()
        'ripristino modalita
        Dim modalita As String = IntX.modalita
        ' Combined 16-bit gas pressure table; it starts at zero, so when the high table is not
        ' read only the low values remain.
        Dim array_appoggio(255) As Integer
        IntX.modalita = ""

        Dim SMR, KK, j, GasIntP As Integer
        Dim ecutype As String
        Dim ii, jj As Integer
        Dim n As Integer
        If Not GroupBox32.Visible Then : Me.Refresh()

            ' The refresh timer is stopped during the read and re-enabled after the Try, even if a
            ' read fails.
            IntX.StartIntQuery("Reading SENSORS..", 8) : IntX.RefreshTimer.Enabled = False

            Try
                ' The combo index picks the table: 0 MAP pressure, 1 gas pressure, 2 temperature,
                ' 3 SENSOREPCB temperature.
                Select Case ComboBox21.SelectedIndex

                    Case 0
                        If IntX.SOURCE = "ECU" Then
                            Call IntX.ReadTab(IntX.PRESSIONE.SENSOREMAP)
                            Call AggiornaTabellaDaArray(255, "A"c, 0, 255, "D")

                            Label101.Text = RiconosciSensorePressTemp(Table_path, ".sen_map", IntX.array_tabella)

                        ElseIf IntX.SOURCE = "XLC" Then

                            ' For an XLC source no unit is queried; the stored array is copied
                            ' into the shared table, 256 entries.
                            Array.Copy(array_SMAP, IntX.array_tabella, 256)

                            Call AggiornaTabellaDaArray(255, "A"c, 0, 255, "D")

                            Label101.Text = RiconosciSensorePressTemp(Table_path, ".sen_map", IntX.array_tabella)
                        End If

                    Case 1
                        If IntX.SOURCE = "ECU" Then
                            ' The high table is read only for ECU type 0 and scaled by 256; for
                            ' example, high 2 and low 10 give 2*256+10 = 522.
                            If IntX.ECU.ECU_type.valore = 0 Then
                                Call IntX.ReadTab(IntX.PRESSIONE.SENSOREGASH)

                                For SMR = 0 To 255
                                    array_appoggio(SMR) = IntX.array_tabella(SMR) * 256
                                Next
                            End If

                            Call IntX.ReadTab(IntX.PRESSIONE.SENSOREGAS)
                            For GasIntP = 0 To 255
                                array_appoggio(GasIntP) = array_appoggio(GasIntP) + IntX.array_tabella(GasIntP)
                            Next
                            ' The grid is filled with a 0 to 65536 range, unlike the 0 to 255
                            ' range of the single-byte tables.
                            Call AggiornaTabellaDaArrayARG(255, "A"c, 0, 65536, "D", array_appoggio)

                            Label101.Text = RiconosciSensorePressTemp(Table_path, ".sen_pgs", array_appoggio)

                        ElseIf IntX.SOURCE = "XLC" Then

                            Array.Copy(array_SPG, array_appoggio, 256)

                            Call AggiornaTabellaDaArrayARG(255, "A"c, 0, 65536, "D", array_appoggio)

                            Label101.Text = RiconosciSensorePressTemp(Table_path, ".sen_pgs", array_appoggio)

                        End If

                    Case 2
                        If IntX.SOURCE = "ECU" Then

                            Call IntX.ReadTab(IntX.TEMPERATURA.SENSORE)

                            Call AggiornaTabellaDaArray(255, "A"c, 0, 255, "D")

                            Label101.Text = RiconosciSensorePressTemp(Table_path, ".sen_tem", IntX.array_tabella)

                        ElseIf IntX.SOURCE = "XLC" Then

                            Array.Copy(array_STEMP, IntX.array_tabella, 256)

                            Call AggiornaTabellaDaArray(255, "A"c, 0, 255, "D")

                            Label101.Text = RiconosciSensorePressTemp(Table_path, ".sen_tem", IntX.array_tabella)

                        End If


                    Case 3
                        If IntX.SOURCE = "ECU" Then

                            Call IntX.ReadTab(IntX.TEMPERATURA.SENSOREPCB)

                            Call AggiornaTabellaDaArray(255, "A"c, 0, 255, "D")

                            Label101.Text = RiconosciSensorePressTemp(Table_path, ".sen_btem", IntX.array_tabella)

                        ElseIf IntX.SOURCE = "XLC" Then

                            Array.Copy(array_SBTEMP, IntX.array_tabella, 256)

                            Call AggiornaTabellaDaArray(255, "A"c, 0, 255, "D")

                            Label101.Text = RiconosciSensorePressTemp(Table_path, ".sen_btem", IntX.array_tabella)

                        End If


                End Select
                ' All 256 rows are deselected after filling, so the grid needs at least 256 rows;
                ' any exception here or in a read ends in the empty Catch.
                For SMR = 0 To 255
                    TabGrid.Rows(SMR).Selected = False
                Next

            Catch : End Try

            ' Runs after the Try whether or not a read failed, so the query display is closed and
            ' the timer restarted.
            IntX.StopIntQuery() : IntX.RefreshTimer.Enabled = True

        Else

            ecutype = IntX.SOURCE

            Select Case ecutype

                Case "ECU" 'TUTTE LE ECU

                    ' Without an RS232 connection the ECU branch does nothing and leaves the list
                    ' selections as they were.
                    If IntX.rs232_connection = True Then

                        IntX.StartIntQuery("Reading SENSORS..", 32)

                        IntX.attendi(20) : Call IntX.ReadTab(IntX.PRESSIONE.SENSOREMAP)

                        'FACCIO RICONOSCIMENTO TABELLE
                        For jj = 0 To ListBox1.Items.Count - 1 'RICAVO RISPOSTA CON I 255
                            ' Every candidate file is tested: if several match, the last matching
                            ' index stays selected, and if none match, the previous selection is
                            ' kept.
                            If TestaTabella(IntX.array_tabella, Table_path & ListBox1.Items(jj) & ".sen_map") = True Then
                                ListBox1.SelectedIndex = jj
                            End If
                        Next
                        ' The ECU type is read again here, before deciding whether the gas high
                        ' table is requested.
                        IntX.get_ecutype()
                        If IntX.ECU.ECU_type.valore = 0 Then
                            IntX.attendi(20) : Call IntX.ReadTab(IntX.PRESSIONE.SENSOREGASH)
                            For jj = 0 To 255
                                array_appoggio(jj) = IntX.array_tabella(jj) * 256
                            Next jj
                        End If

                        IntX.attendi(20) : Call IntX.ReadTab(IntX.PRESSIONE.SENSOREGAS)
                        For jj = 0 To 255
                            array_appoggio(jj) = array_appoggio(jj) + IntX.array_tabella(jj)
                        Next jj
                        Call AggiornaTabellaDaArrayARG(255, "A"c, 0, 65536, "D", array_appoggio)

                        'FACCIO RICONOSCIMENTO TABELLE
                        For jj = 0 To ListBox2.Items.Count - 1 'RICAVO RISPOSTA CON I 255
                            ' The combined 16-bit gas table is compared with TestaTabellaTab16,
                            ' while the single-byte tables use TestaTabella.
                            If TestaTabellaTab16(array_appoggio, Table_path & ListBox2.Items(jj) & ".sen_pgs") = True Then
                                ListBox2.SelectedIndex = jj
                            End If
                        Next

                        'PASSO B) TEMPERATURE-------------------------------------------
                        IntX.attendi(20) : Call IntX.ReadTab(IntX.TEMPERATURA.SENSORE)

                        'FACCIO RICONOSCIMENTO TABELLE
                        For jj = 0 To ListBox3.Items.Count - 1 'RICAVO RISPOSTA CON I 255
                            If TestaTabella(IntX.array_tabella, Table_path & ListBox3.Items(jj) & ".sen_tem") = True Then
                                ListBox3.SelectedIndex = jj
                            End If
                        Next

                        IntX.attendi(20) : Call IntX.ReadTab(IntX.TEMPERATURA.SENSOREPCB)

                        'FACCIO RICONOSCIMENTO TABELLE
                        For jj = 0 To ListBox4.Items.Count - 1 'RICAVO RISPOSTA CON I 255
                            If TestaTabella(IntX.array_tabella, Table_path & ListBox4.Items(jj) & ".sen_btem") = True Then
                                ListBox4.SelectedIndex = jj
                            End If
                        Next
                        IntX.attendi(20)

                        IntX.StopIntQuery() : IntX.RefreshTimer.Enabled = True : End If

                Case "XLC"

                    ' For XLC the stored arrays are compared with TestaTabellaTab, instead of the
                    ' TestaTabella used on data just read from the ECU.
                    For jj = 0 To ListBox1.Items.Count - 1 'RICAVO GLI INDICI IN BASE AI NOMI
                        If TestaTabellaTab(array_SMAP, Table_path & ListBox1.Items(jj) & ".sen_map") = True Then
                            ListBox1.SelectedIndex = jj
                        End If
                    Next
                    For jj = 0 To ListBox2.Items.Count - 1 'RICAVO GLI INDICI IN BASE AI NOMI
                        If TestaTabellaTab16(array_SPG, Table_path & ListBox2.Items(jj) & ".sen_pgs") = True Then
                            ListBox2.SelectedIndex = jj
                        End If
                    Next


                    For jj = 0 To ListBox3.Items.Count - 1 'RICAVO GLI INDICI IN BASE AI NOMI
                        If TestaTabellaTab(array_STEMP, Table_path & ListBox3.Items(jj) & ".sen_tem") = True Then
                            ListBox3.SelectedIndex = jj
                        End If
                    Next

                    For jj = 0 To ListBox4.Items.Count - 1 'RICAVO GLI INDICI IN BASE AI NOMI
                        If TestaTabellaTab(array_SBTEMP, Table_path & ListBox4.Items(jj) & ".sen_btem") = True Then
                            ListBox4.SelectedIndex = jj
                        End If
                    Next

            End Select


        End If
        ' Restores the mode saved at the start, on both the grid path and the list path.
        IntX.modalita = modalita

    End Sub

    'SETTA TAB GRID
    Public Sub Reset_TabGrid()

        For jj = 1 To TabGrid.Rows.Count
            ' Sets the first cell of every row to the string "0"; the loop runs from 1 to Count
            ' and indexes jj - 1, so it covers rows 0 to Count-1.
            TabGrid.Rows(jj - 1).Cells(0).Value = Format("0", "0")
        Next

    End Sub

    Public Sub BuildMatrixByVectorInt(ByVal VettoreX() As Byte, ByVal VettoreY() As Byte)
        ' Each cell is the sum of both vectors' offsets from 128, with X taken in reverse column
        ' order; for example, 140 and 150 give 12+22 = 34, while 200 and 180 give 124, which is
        ' clamped to 50.
        For x = 0 To 23
            For y = 0 To 23
                Dim xx As Integer
                ' A 255 in the X vector is kept as 255 in the cell rather than summed, and the
                ' upper clamp below skips it.
                If VettoreX(23 - x) = 255 Then xx = 255 Else xx = CInt(VettoreX(23 - x) - 128 + (VettoreY(y) - 128))
                If (xx > 50 And xx <> 255) Then xx = 50
                If xx < -50 Then xx = -50
                MatrixIntFrm.MatrixTrim1.IntMatrix(y, x) = xx

            Next y
        Next x

        IntX.StartIntQuery("Writing Matrix Integrator..", 24)

        ' The whole matrix is sent in one call once built; MatrixIntFrm is disposed right after,
        ' so its matrix must not be used later.
        Call IntX.SetMatrixInt(MatrixIntFrm.MatrixTrim1.IntMatrix)

        IntX.StopIntQuery()
        MatrixIntFrm.Dispose()

    End Sub
    Public Sub GetVectorsByMatrixInt()

        ' Only an ECU source is read from the unit; otherwise the matrix already held in
        ' MatrixIntFrm is used.
        If IntX.SOURCE = "ECU" Then

            IntX.StartIntQuery("Reading Matrix Integrator..", 24)
            MatrixIntFrm.MatrixTrim1.IntMatrix = IntX.GetMatrixInt()

            IntX.StopIntQuery()
        End If
        IntX.Visible = False
        'Estrazione dati da matrice Int
        For jj = 0 To 23
            ' This inverts BuildMatrixByVectorInt when both vectors had 128 at index 0: row 0 then
            ' holds the X offsets in reverse column order and column 23 holds the Y offsets, so
            ' adding 128 restores them; for example, IntMatrix(0, 20) = -10 gives array_IRPM(3) =
            ' 118.
            If MatrixIntFrm.MatrixTrim1.IntMatrix(0, 23 - jj) = 255 Then
                array_IRPM(jj) = 255
            Else
                array_IRPM(jj) = CByte(128 + MatrixIntFrm.MatrixTrim1.IntMatrix(0, 23 - jj))
            End If
            array_IMAP(jj) = CByte(128 + MatrixIntFrm.MatrixTrim1.IntMatrix(jj, 23))
        Next jj
        ' Index 0 is forced to 128, the zero offset, which keeps row 0 and column 23 as pure
        ' single-vector offsets on the next build.
        array_IRPM(0) = 128
        array_IMAP(0) = 128

        MatrixIntFrm.Dispose()
    End Sub

    Private Sub ButtonRES_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonRES.Click
        ' The RES button starts the firmware upload directly, with no confirmation in this
        ' handler.
        FirmwareUpload()
    End Sub

End Class

' Edits and applies a settings page. Its grid fills a multi-cell selection through ParInputFrm,
' either with one constant or with values interpolated from four corners. applica_impostazione
' reads the shared settarget and sends the matching setting or integrator table to the device
' through IntX, or, when the source is XLC, only reloads the in-memory vectors from the grid. The
' submit button sets MatrixIntFlag, which applica_impostazione later reads to choose how MAP and
' RPM integrators are written on the oCtANe platform. The shared array_I* vectors carry grid data
' into those writes.
Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both fill paths need more than one selected cell, so a single-cell click only recolours the
    ''' grid.
    ''' </summary>
    Private Sub TabGrid_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TabGrid.MouseClick
        Dim i, j, temp1, temp, ritorno As Integer
        Dim mincol As Integer = 1
        Dim minrow As Integer = 0

        Try
            ' With nothing selected, Item(0) throws. The empty Catch leaves ritorno and temp1 at
            ' 0, so neither case below does anything.
            ritorno = TabGrid.SelectedCells.Item(0).RowIndex()
            temp1 = TabGrid.SelectedCells.Item(TabGrid.SelectedCells.Count - 1).RowIndex()
        Catch

        End Try
        ' Select Case True runs only the first true case. Because mincol and minrow are fixed at 1
        ' and 0, the first case reduces to ritorno < temp1. In that case the first SelectedCells
        ' entry lies on an earlier row than the last one, and the whole selection gets one
        ' constant. Every other multi-cell selection goes to corner interpolation.
        Select Case True
            Case mincol < minrow Or ritorno < temp1
                If TabGrid.SelectedCells.Count > 1 Then
                    ParInputFrm.Text = "Insert Value"
                    ParInputFrm.TextBox1.Visible = True
                    ParInputFrm.TextBox2.Visible = False
                    ParInputFrm.TextBox3.Visible = False
                    ParInputFrm.TextBox4.Visible = False
                    ParInputFrm.TextBox5.Visible = False
                    Dim formato As String = String.Format("0")
                    ParInputFrm.TextBox1.TabIndex = 0
                    ParInputFrm.ShowDialog()
                    If ParInputFrm.DialogResult = Windows.Forms.DialogResult.OK Then
                        ' P or p becomes the marker 255. Only when settarget is "RPMInt" does the
                        ' marker reach the cells as the literal "P"; otherwise the cells receive
                        ' 255.
                        If ParInputFrm.TextBox1.Text = "P" Or ParInputFrm.TextBox1.Text = "p" Then
                            temp = 255
                        Else : temp = ParInputFrm.RetVal
                        End If
                        For i = 0 To TabGrid.SelectedCells.Count - 1
                            ' Each cell is written inside its own Try, so a cell that rejects the
                            ' value is skipped and the rest are still filled.
                            Try
                                If temp = 255 And settarget = "RPMInt" Then
                                    TabGrid.SelectedCells.Item(i).Value() = "P"
                                Else : TabGrid.SelectedCells.Item(i).Value() = temp
                                End If

                            Catch

                            End Try

                        Next
                    End If
                End If
            Case mincol >= minrow And TabGrid.SelectedCells.Count > 1
                ParInputFrm.Text = "Insert Value"
                ' Which text boxes show depends on the selection's shape. A single column shows
                ' TextBox2 and TextBox4, a single row shows TextBox2 and TextBox3, and a block
                ' shows TextBox2 to TextBox5. TextBox1 stays hidden on this path.
                If TabGrid.SelectedCells.Item(0).ColumnIndex = TabGrid.SelectedCells.Item(TabGrid.SelectedCells.Count - 1).ColumnIndex Then
                    ParInputFrm.TextBox1.Visible = False
                    ParInputFrm.TextBox2.Visible = True
                    ParInputFrm.TextBox3.Visible = False
                    ParInputFrm.TextBox4.Visible = True
                    ParInputFrm.TextBox5.Visible = False

                Else
                    If TabGrid.SelectedCells.Item(0).RowIndex = TabGrid.SelectedCells.Item(TabGrid.SelectedCells.Count - 1).RowIndex Then
                        ParInputFrm.TextBox1.Visible = False
                        ParInputFrm.TextBox2.Visible = True
                        ParInputFrm.TextBox3.Visible = True
                        ParInputFrm.TextBox4.Visible = False
                        ParInputFrm.TextBox5.Visible = False
                    Else
                        ParInputFrm.TextBox1.Visible = False
                        ParInputFrm.TextBox2.Visible = True
                        ParInputFrm.TextBox3.Visible = True
                        ParInputFrm.TextBox4.Visible = True
                        ParInputFrm.TextBox5.Visible = True
                    End If
                End If
                ParInputFrm.TextBox2.TabIndex = 0
                ParInputFrm.TextBox3.TabIndex = 1
                ParInputFrm.TextBox4.TabIndex = 2
                ParInputFrm.TextBox5.TabIndex = 3
                Dim formato As String = String.Format("0")
                ' For a single row or column, the boxes are prefilled from the selection's
                ' corners. TextBox2 gets the last cell, TextBox5 the first, TextBox4 the cell at
                ' (last column, first row) and TextBox3 the cell at (first column, last row). For
                ' a block, only TextBox2 and TextBox5 are prefilled, and TextBox3 and TextBox4
                ' keep their previous text.
                If ParInputFrm.TextBox5.Visible = False Then

                    ParInputFrm.TextBox3.Text = TabGrid.SelectedCells.Item(0).Value
                    ParInputFrm.TextBox2.Text = TabGrid.SelectedCells.Item(TabGrid.SelectedCells.Count - 1).Value
                    ParInputFrm.TextBox4.Text = TabGrid.SelectedCells.Item(0).Value
                    ParInputFrm.TextBox4.Text = TabGrid.Item(TabGrid.SelectedCells.Item(TabGrid.SelectedCells.Count - 1).ColumnIndex(), TabGrid.SelectedCells.Item(0).RowIndex()).Value
                    ParInputFrm.TextBox3.Text = TabGrid.Item(TabGrid.SelectedCells.Item(0).ColumnIndex(), TabGrid.SelectedCells.Item(TabGrid.SelectedCells.Count - 1).RowIndex()).Value
                    ParInputFrm.TextBox5.Text = TabGrid.Item(TabGrid.SelectedCells.Item(0).ColumnIndex(), TabGrid.SelectedCells.Item(0).RowIndex()).Value
                Else
                    ParInputFrm.TextBox2.Text = TabGrid.SelectedCells.Item(TabGrid.SelectedCells.Count - 1).Value
                    ParInputFrm.TextBox5.Text = TabGrid.Item(TabGrid.SelectedCells.Item(0).ColumnIndex(), TabGrid.SelectedCells.Item(0).RowIndex()).Value


                End If

                ParInputFrm.ShowDialog()
                If ParInputFrm.DialogResult = Windows.Forms.DialogResult.OK Then
                    Dim c, r As Integer
                    Dim c1, r1 As Integer
                    ' c and r are the columns, and c1 and r1 the rows, of the first and last
                    ' SelectedCells entries. The dialog's values act as corners: x0 at (r,r1), x1
                    ' at (c,r1), y0 at (r,c1) and y1 at (c,c1).
                    c = TabGrid.SelectedCells.Item(0).ColumnIndex
                    r = TabGrid.SelectedCells.Item(TabGrid.SelectedCells.Count - 1).ColumnIndex
                    c1 = TabGrid.SelectedCells.Item(0).RowIndex
                    r1 = TabGrid.SelectedCells.Item(TabGrid.SelectedCells.Count - 1).RowIndex
                    ' This fills column c in even steps from x1 at row r1 to y1 at row c1. For
                    ' example, x1=10, y1=20 and c1-r1=4 give 10, 12.5, 15, 17.5 and 20. Edge
                    ' values are stored without rounding.
                    If c1 - r1 > 0 Then
                        For j = r1 To c1
                            TabGrid.Item(c, j).Value = ParInputFrm.x1 + (((ParInputFrm.y1 - ParInputFrm.x1)) / (c1 - r1)) * (j - r1)
                        Next

                    End If
                    ' c and r are the columns of the first and last selected cells, so this loop
                    ' and the one at 131 only run when c - r > 0.
                    If c - r > 0 Then
                        ' Row c1 runs from y0 in column r to y1 in column c.
                        For j = r To c
                            TabGrid.Item(j, c1).Value = ParInputFrm.y0 + (((ParInputFrm.y1 - ParInputFrm.y0)) / (c - r)) * (j - r)
                        Next
                    End If
                    If c - r > 0 Then
                        ' Row r1 runs from x0 in column r to x1 in column c.
                        For j = r To c
                            TabGrid.Item(j, r1).Value = ParInputFrm.x0 + (((ParInputFrm.x1 - ParInputFrm.x0)) / (c - r)) * (j - r)
                        Next
                    End If
                    ' Column r runs from x0 at row r1 to y0 at row c1. With this loop, all four
                    ' edges are in place before the interior is computed.
                    If c1 - r1 > 0 Then
                        For j = r1 To c1
                            TabGrid.Item(r, j).Value = ParInputFrm.x0 + (((ParInputFrm.y0 - ParInputFrm.x0)) / (c1 - r1)) * (j - r1)
                        Next

                    End If
                    ' Each interior row is interpolated between the values just written in columns
                    ' r and c, so the edge loops must come first. Int rounds toward negative
                    ' infinity. For example, with edges 0 and 10, c-r=4 and k=r+1, the cell gets
                    ' Int(2.5)=2, and -2.5 would become -3.
                    If c - r > 0 And c1 - r1 > 0 Then
                        For j = r1 + 1 To c1 - 1
                            For k = r + 1 To c - 1
                                TabGrid.Item(k, j).Value = Int(TabGrid.Item(r, j).Value + (((TabGrid.Item(c, j).Value - TabGrid.Item(r, j).Value)) / (c - r)) * (k - r))

                            Next
                        Next
                    End If

                Else

                End If



        End Select
        ' Recolouring runs after every click, including clicks that change nothing.
        refgridcolorbyvect()
    End Sub

    Private Sub TabGrid_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles TabGrid.Validated


        ' Edits typed directly into the grid are recoloured once they pass validation, the same
        ' way as dialog fills.
        refgridcolorbyvect()
    End Sub
    Private Sub RentaDex_Setwin_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' avvio load frame
        Me.load_frame.BringToFront()
        ' Both check boxes start unchecked each time the form loads.
        Me.cbckfw.Checked = False
        Me.cbtcsu.Checked = False
    End Sub

    Private Sub Button17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonSubmitPWMatrint.Click

        ' MatrixIntFlag is set only when the entry equals "matrixactive"; any other entry clears
        ' it, and the LED image follows the result. When the flag is False, applica_impostazione
        ' sends oCtANe MAP and RPM writes through BuildMatrixByVectorInt instead of the plain
        ' table write.
        Select Case MaskedTextBox2.Text
            Case "matrixactive"
                MatrixIntFlag = True
                PictureBox4.Image = My.Resources.led_piccolo_verde
            Case Else
                MatrixIntFlag = False
                PictureBox4.Image = My.Resources.led_piccolo_rosso

        End Select
        ' Every submit, valid or not, raises the tree view update request, starts the browser's
        ' Timer4 and clears the box.
        TreeViewUpdateRequest = True

        RentaDex_Browser.Timer4.Enabled = True
        MaskedTextBox2.Text = ""


    End Sub

    ''' <summary>
    ''' The current mode and the Timer1 and Timer2 states are saved before anything else and
    ''' restored at the end. Only the monitor's Timer1 is actually stopped; Timer2 is merely
    ''' recorded. While the write runs, the mode is Idle and both buttons, this form and the browser
    ''' are disabled.
    ''' </summary>
    Public Sub applica_impostazione()
        Dim mod_old As String
        mod_old = IntX.modalita
        Dim tmr_stat As Boolean
        tmr_stat = RentaDex_RTMonitor.Timer1.Enabled
        RentaDex_RTMonitor.Timer1.Enabled = False
        Dim tmrrt_stat As Boolean
        tmrrt_stat = Timer2.Enabled
        IntX.modalita = "Idle"
        Button1.Enabled = False
        Button2.Enabled = False
        Enabled = False
        RentaDex_Browser.Enabled = False
        ' Device writes from the ECU source follow a nested order: SwitchOnWriting, StartIntQuery,
        ' ScriviIntegratore, StopIntQuery and then RestoreOnWriting. Every XLC branch instead
        ' calls AggiornaArrayIDaTabella with the same 0, 24, "R"c, -50, 50 and "I" arguments and
        ' sends nothing.
        Select Case settarget
            Case "comm"
                Call set_comm_param()

            Case "ginj"
                Call set_injector_param()
            Case "livello"
                Call set_levels()

            Case "ecuparam"
                Call set_ecuparam()
            Case "acustico"
                Call set_sound()
            Case "canalizz"
                Call set_chann()
            Case "ridutt"
                Call set_reduc()

            Case "datinstall"
                Call set_fittingdata()
            Case "sens"
                Call SetSensor()
            Case "CPG"
                If IntX.SOURCE = "ECU" Then
                    IntX.SwitchOnWriting()
                    IntX.StartIntQuery("Writing GAS PRESS INT..", 16)
                    ScriviIntegratore(IntX.iniettore_gas.TabellaCompensatorePressioneGas, array_IPG) 'metto il vettore su tabella
                    IntX.StopIntQuery()
                    IntX.RestoreOnWriting()

                ElseIf IntX.SOURCE = "XLC" Then
                    AggiornaArrayIDaTabella(array_IPG, 0, 24, "R"c, -50, 50, "I")
                End If
            Case "MapInt"

                If IntX.SOURCE = "ECU" Then
                    IntX.SwitchOnWriting()
                    ' With this platform string and MatrixIntFlag False, the MAP vector is
                    ' reloaded from the grid, and element 0 of both vectors is set to 128 before
                    ' BuildMatrixByVectorInt combines them. On the other path, array_IMAP is
                    ' written exactly as it already stands.
                    If (IntX.platform = "Platform : oCtANe" And MatrixIntFlag = False) Then
                        AggiornaArrayIDaTabella(array_IMAP, 0, 24, "R"c, -50, 50, "I")
                        array_IMAP(0) = 128
                        array_IRPM(0) = 128
                        BuildMatrixByVectorInt(array_IRPM, array_IMAP)
                    Else
                        IntX.StartIntQuery("Writing MAP INT..", 16)
                        ScriviIntegratore(IntX.iniettore_gas.TabellaIntegratoreMAP, array_IMAP) 'metto il vettore su tabella
                        IntX.StopIntQuery()
                    End If
                    IntX.RestoreOnWriting()

                ElseIf IntX.SOURCE = "XLC" Then
                    AggiornaArrayIDaTabella(array_IMAP, 0, 24, "R"c, -50, 50, "I")
                End If
            Case "RPMInt"

                If IntX.SOURCE = "ECU" Then
                    IntX.SwitchOnWriting()
                    If (IntX.platform = "Platform : oCtANe" And MatrixIntFlag = False) Then
                        AggiornaArrayIDaTabella(array_IRPM, 0, 24, "R"c, -50, 50, "I")
                        array_IRPM(0) = 128
                        array_IMAP(0) = 128
                        BuildMatrixByVectorInt(array_IRPM, array_IMAP)
                        ' PSIRPM is stored reversed from the control: psirpm.Value 3 gives 11 - 3
                        ' = 8. After it is written, a 50 wait precedes command 55.
                        IntX.iniettore_gas.PSIRPM.valore = 11 - psirpm.Value
                        IntX.ScriviPSIRPM(IntX.iniettore_gas.PSIRPM.valore)
                        IntX.attendinoev(50)
                        IntX.send_comm(55)
                    Else
                        IntX.StartIntQuery("Writing RPM INT..", 16)
                        ScriviIntegratore(IntX.iniettore_gas.TabellaIntegratoreRPM, array_IRPM)
                        IntX.StopIntQuery()
                        ' This extra 50 wait separates the RPM table write from the PSIRPM write.
                        IntX.attendinoev(50)
                        IntX.iniettore_gas.PSIRPM.valore = 11 - psirpm.Value
                        IntX.ScriviPSIRPM(IntX.iniettore_gas.PSIRPM.valore)
                        IntX.attendinoev(50)
                        IntX.send_comm(55)

                    End If
                    IntX.RestoreOnWriting()

                ElseIf IntX.SOURCE = "XLC" Then
                    ' For XLC, the RPM vector and PSIRPM are updated only in memory, and nothing
                    ' is sent to the device.
                    AggiornaArrayIDaTabella(array_IRPM, 0, 24, "R"c, -50, 50, "I")

                    IntX.iniettore_gas.PSIRPM.valore = 11 - psirpm.Value
                End If
            Case "TempInt"
                If IntX.SOURCE = "ECU" Then
                    IntX.SwitchOnWriting()
                    IntX.StartIntQuery("Writing TEMP INT..", 16)
                    ScriviIntegratore(IntX.iniettore_gas.TabellaIntegratoreTGAS, array_ITG) 'metto il vettore su tabella
                    IntX.StopIntQuery()
                    IntX.RestoreOnWriting()
                ElseIf IntX.SOURCE = "XLC" Then
                    AggiornaArrayIDaTabella(array_ITG, 0, 24, "R"c, -50, 50, "I")
                End If
            Case "ecuparam"
                IntX.set_ecuparam()
        End Select

        ' AppSetup is handled in a second Select after the device dispatch. menu_drive then runs
        ' again with the browser's current sender.
        Select Case settarget
            Case "AppSetup"
                SetAppSetup()
                RentaDex_Browser.menu_drive(RentaDex_Browser.currentsenderx)


        End Select
        ' Everything saved at the start is put back here: Timer1, the buttons, this form, the
        ' browser, the previous mode and Timer2's recorded state.
        RentaDex_RTMonitor.Timer1.Enabled = tmr_stat
        Button1.Enabled = True
        Button2.Enabled = True
        Enabled = True
        RentaDex_Browser.Enabled = True
        IntX.modalita = mod_old
        Timer2.Enabled = tmrrt_stat
    End Sub

End Class

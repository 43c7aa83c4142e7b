' Stores a set of min/max test limits, an operator name, a unit ID string and three progressive
' counters in a plain text .tst file next to the executable, and runs a grid-based test session.
' aprisetuptest reads that file line by line into the form's fields and rebuilds the ID for the
' current month and chosen variant. salvasetuptest takes the values back from the grid and text
' boxes and rewrites the file in the same line order, so the two methods must always change
' together. RadioButton1, 2 and 3 select variant 4, 6 or 8, which also moves the grid rows that
' hold the repeated block and the rows after it. collauda starts a run by locking the buttons and
' enabling both timers; TESTESITO reports the result held in esito, and TestLog dumps the grid to
' a dated report file.
Imports System.IO
Imports Variabili_applicazione
Partial Public Class TestPanel
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Limit fields come in Mn/Mx pairs and are declared without a type, so they hold whatever
    ''' object they are given: strings when read from the file, cell values when copied from the
    ''' grid.
    ''' </summary>
    Private VbattMn
    Private VbattMx
    Private VperMn
    Private VperMx
    Private VlevMn
    Private VlevMx
    Private MapMn
    Private MapMx
    Private PgasMn
    Private PgasMx
    Private TridMn
    Private TridMx
    Private TgasMn
    Private TgasMx
    Private TskMn
    Private TskMx
    Private L1Mn
    Private L1Mx
    Private L2Mn
    Private L2Mx
    ''' <summary>
    ''' IRMn/IRMx are filled from the first row of the repeated block (row 11) when saving, so that
    ''' one row stands for every row in the block.
    ''' </summary>
    Private IRMn
    Private IRMx
    Private PInjMn
    Private PInjMx
    Private GInjMn
    Private GInjMx
    Private RPMMn
    Private RPMMx

    Private collaudatore As String
    Private idrad As String
    ''' <summary>
    ''' One progressive counter per variant; only the counter of the selected variant is shown in
    ''' TextBox8 and written back from it.
    ''' </summary>
    Private idpro4 As Integer
    Private idpro6 As Integer
    Private idpro8 As Integer
    Private CIL6 As Boolean
    Public esito As Boolean
    Public incid As Boolean
    ''' <summary>
    ''' Reset to 0 each time collauda starts a run.
    ''' </summary>
    Private STEPCOUNT As Integer
    Private configura As Boolean
    Private CIL8 As Boolean
    ''' <summary>
    ''' While True, DataGridView1_CellValueChanged does nothing, so the grid can be filled from code
    ''' without triggering the row copying.
    ''' </summary>
    Private load As Boolean

    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents Button7 As System.Windows.Forms.Button
    ''' <summary>
    ''' Both timers are enabled together in collauda; TESTESITO disables only Timer2.
    ''' </summary>
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox4 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton

    ''' <summary>
    ''' Keeps the repeated block of rows in step: an edit to column 2 or 3 in any block row is
    ''' copied to every row of the block in that column. Example: with RadioButton2 checked, editing
    ''' row 13 column 2 writes the same value to rows 11 through 16. Any exception, such as there
    ''' being no selected cell, is ignored.
    ''' </summary>
    Private Sub DataGridView1_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellValueChanged
        If load = False Then
            ' RMAX is the last row of the block: 14, 16 or 18 depending on the selected variant.
            Dim RMAX As Integer = 14
            If RadioButton2.Checked = True Then RMAX = 16
            If RadioButton3.Checked = True Then RMAX = 18
            Try
                ' The position is taken from the first selected cell rather than from e, so the
                ' copy source is whatever cell is selected.
                If DataGridView1.SelectedCells(0).RowIndex >= 11 And DataGridView1.SelectedCells(0).RowIndex <= RMAX Then
                    If DataGridView1.SelectedCells(0).ColumnIndex = 2 Or DataGridView1.SelectedCells(0).ColumnIndex = 3 Then
                        Dim COL As Integer
                        COL = DataGridView1.SelectedCells(0).ColumnIndex
                        Dim NCAM As Integer = 3
                        If RadioButton2.Checked = True Then NCAM = 5
                        If RadioButton3.Checked = True Then NCAM = 7
                        ' The loop covers 4 rows (11-14), 6 rows (11-16) when RadioButton2 is
                        ' checked, or 8 rows (11-18) when RadioButton3 is.
                        For In_ = 0 To NCAM
                            DataGridView1.Rows(11 + In_).Cells(COL).Value = DataGridView1.Rows(DataGridView1.SelectedCells(0).RowIndex).Cells(DataGridView1.SelectedCells(0).ColumnIndex).Value
                        Next
                    End If
                End If
            Catch
            End Try
        End If
    End Sub

    ''' <summary>
    ''' The reads below must follow the exact line order that salvasetuptest writes. If reading
    ''' fails partway, the inner Catch drops the error, the fields already read keep their new
    ''' values, and the rest of the method still runs on the remaining values.
    ''' </summary>
    Friend Sub aprisetuptest()
        Try
            Try
                Dim scheda As String
                scheda = My.Application.Info.DirectoryPath & "\" & VarApp.nome_applicazione & ".tst"
                Dim objReader As New System.IO.StreamReader(scheda)
                Dim RIGA As String
                ' These four lines are the header written by salvasetuptest (title, file path,
                ' date, time) and are skipped.
                RIGA = objReader.ReadLine
                RIGA = objReader.ReadLine
                RIGA = objReader.ReadLine
                RIGA = objReader.ReadLine
                VbattMn = (objReader.ReadLine)
                VbattMx = (objReader.ReadLine)
                VperMn = (objReader.ReadLine)
                VperMx = (objReader.ReadLine)
                VlevMn = (objReader.ReadLine)
                VlevMx = (objReader.ReadLine)
                MapMn = (objReader.ReadLine)
                MapMx = (objReader.ReadLine)
                PgasMn = (objReader.ReadLine)
                PgasMx = (objReader.ReadLine)
                TridMn = (objReader.ReadLine)
                TridMx = (objReader.ReadLine)
                TgasMn = (objReader.ReadLine)
                TgasMx = (objReader.ReadLine)
                TskMn = (objReader.ReadLine)
                TskMx = (objReader.ReadLine)
                L1Mn = (objReader.ReadLine)
                L1Mx = (objReader.ReadLine)
                L2Mn = (objReader.ReadLine)
                L2Mx = (objReader.ReadLine)
                IRMn = (objReader.ReadLine)
                IRMx = (objReader.ReadLine)
                PInjMn = (objReader.ReadLine)
                PInjMx = (objReader.ReadLine)
                GInjMn = (objReader.ReadLine)
                GInjMx = (objReader.ReadLine)
                RPMMn = (objReader.ReadLine)
                RPMMx = (objReader.ReadLine)
                collaudatore = (objReader.ReadLine)
                idrad = (objReader.ReadLine)
                ' The counters and flags go through CInt/CBool, so a non-numeric line ends the
                ' read at that point.
                idpro6 = CInt(objReader.ReadLine)
                idpro4 = CInt(objReader.ReadLine)
                CIL6 = CBool(objReader.ReadLine)
                incid = CBool(objReader.ReadLine)
                idpro8 = CInt(objReader.ReadLine)
                CIL8 = CBool(objReader.ReadLine)
                objReader.Close()
                objReader = Nothing
            Catch
            Finally
            End Try
            ' The 9th character of the stored ID is the month letter written by the rebuild below.
            ' If it differs from the current month's letter, the user may reset all three
            ' counters.
            If getmonthchar(Now.Month) <> Mid(idrad, 9, 1) Then
                If MsgBox("E'stata rilevata una mensilità diversa da quella salvata nell'ultimo collaudo effettuato.Si desidera azzerare il contatore progressivo?", MsgBoxStyle.YesNo, "Azzeramento contatore") = MsgBoxResult.Yes Then
                    idpro8 = 0
                    idpro6 = 0
                    idpro4 = 0
                End If
            End If
            ' RID stays "X" if no radio button is checked. If several were checked, the last
            ' matching If wins, which is RadioButton1.
            Dim RID As String
            RID = "X"
            If RadioButton3.Checked = True Then
                TextBox8.Text = Format(idpro8, "0000")
                RID = "8"
            End If
            If RadioButton2.Checked = True Then
                TextBox8.Text = Format(idpro6, "0000")
                RID = "6"
            End If
            If RadioButton1.Checked = True Then
                TextBox8.Text = Format(idpro4, "0000")
                RID = "4"
            End If
            ' Rebuilds the ID as chars 1–3, the variant digit, chars 5–8, the current month
            ' letter, a two-digit year and "-". Example: "ABC4DEFGA23-" in October 2024 with
            ' RadioButton2 checked becomes "ABC6DEFGL24-", so the month letter again sits at
            ' position 9.
            idrad = (Mid(idrad, 1, 3) & RID & (Mid(idrad, 5, 4)) & getmonthchar(Now.Month) & (Format(Now, "yy")) & "-")
            TextBox7.Text = idrad
            TextBox10.Text = collaudatore

            CheckBox1.Checked = incid

        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Maps months 1–12 to A–I, then L, M, N, with J and K left out; any other value returns "X".
    ''' </summary>
    Function getmonthchar(ByVal month As Integer) As String
        getmonthchar = "X"
        Select Case month
            Case 1
                getmonthchar = "A"
            Case 2
                getmonthchar = "B"
            Case 3
                getmonthchar = "C"
            Case 4
                getmonthchar = "D"
            Case 5
                getmonthchar = "E"
            Case 6
                getmonthchar = "F"
            Case 7
                getmonthchar = "G"
            Case 8
                getmonthchar = "H"
            Case 9
                getmonthchar = "I"
            Case 10
                getmonthchar = "L"
            Case 11
                getmonthchar = "M"
            Case 12
                getmonthchar = "N"
        End Select

    End Function
    ''' <summary>
    ''' Collects the grid and form values into the fields and overwrites the .tst file. Rows 0–9
    ''' give the first ten limit pairs, row 10 is not read, and row 11 gives the IR pair. Any
    ''' failure, including a grid with too few rows, is ignored and the file may be left unwritten.
    ''' </summary>
    Public Sub salvasetuptest()
        Try
            VbattMn = (DataGridView1.Rows(0).Cells(2).Value)
            VbattMx = (DataGridView1.Rows(0).Cells(3).Value)
            VperMn = (DataGridView1.Rows(1).Cells(2).Value)
            VperMx = (DataGridView1.Rows(1).Cells(3).Value)
            VlevMn = (DataGridView1.Rows(2).Cells(2).Value)
            VlevMx = (DataGridView1.Rows(2).Cells(3).Value)
            MapMn = (DataGridView1.Rows(3).Cells(2).Value)
            MapMx = (DataGridView1.Rows(3).Cells(3).Value)
            PgasMn = (DataGridView1.Rows(4).Cells(2).Value)
            PgasMx = (DataGridView1.Rows(4).Cells(3).Value)
            TridMn = (DataGridView1.Rows(5).Cells(2).Value)
            TridMx = (DataGridView1.Rows(5).Cells(3).Value)
            TgasMn = (DataGridView1.Rows(6).Cells(2).Value)
            TgasMx = (DataGridView1.Rows(6).Cells(3).Value)
            TskMn = (DataGridView1.Rows(7).Cells(2).Value)
            TskMx = (DataGridView1.Rows(7).Cells(3).Value)
            L1Mn = (DataGridView1.Rows(8).Cells(2).Value)
            L1Mx = (DataGridView1.Rows(8).Cells(3).Value)
            L2Mn = (DataGridView1.Rows(9).Cells(2).Value)
            L2Mx = (DataGridView1.Rows(9).Cells(3).Value)
            IRMn = (DataGridView1.Rows(11).Cells(2).Value)
            IRMx = (DataGridView1.Rows(11).Cells(3).Value)
            collaudatore = TextBox10.Text
            idrad = TextBox7.Text

            If RadioButton3.Checked = True Then
                ' Assigning TextBox8.Text to an Integer field relies on implicit conversion;
                ' non-numeric text throws and the save is abandoned by the Catch.
                idpro8 = TextBox8.Text
            ElseIf RadioButton2.Checked = True Then
                idpro6 = TextBox8.Text
            ElseIf RadioButton1.Checked = True Then
                idpro4 = TextBox8.Text
            End If
            ' CIL6 and CIL8 record the variant; variant 4 is implied when both are False.
            CIL6 = RadioButton2.Checked
            incid = CheckBox1.Checked
            CIL8 = RadioButton3.Checked

            ' roff is the first row after the repeated block: 15, 17 or 19 for block ends 14, 16
            ' or 18. The injection and RPM pairs are read from roff, roff+1 and roff+2.
            Dim roff As Integer = 15
            If RadioButton2.Checked Then roff = 17
            If RadioButton3.Checked Then roff = 19

            PInjMn = (DataGridView1.Rows(roff).Cells(2).Value)
            PInjMx = (DataGridView1.Rows(roff).Cells(3).Value)
            GInjMn = (DataGridView1.Rows(roff + 1).Cells(2).Value)
            GInjMx = (DataGridView1.Rows(roff + 1).Cells(3).Value)
            RPMMn = (DataGridView1.Rows(roff + 2).Cells(2).Value)
            RPMMx = (DataGridView1.Rows(roff + 2).Cells(3).Value)

            Dim scheda As String
            scheda = My.Application.Info.DirectoryPath & "\" & VarApp.nome_applicazione & ".tst"
            Dim todo As String
            todo = ""
            Dim objWriter As New System.IO.StreamWriter(scheda)
            ' The four header lines are written only for reference; aprisetuptest skips them.
            objWriter.WriteLine(VarApp.nome_applicazione & " - Test file")
            objWriter.WriteLine(scheda)
            objWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
            objWriter.WriteLine(Format(Now, "HH:mm:ss"))
            ' From here on the order must match the reads in aprisetuptest line for line.
            objWriter.WriteLine((VbattMn))
            objWriter.WriteLine((VbattMx))
            objWriter.WriteLine((VperMn))
            objWriter.WriteLine((VperMx))
            objWriter.WriteLine((VlevMn))
            objWriter.WriteLine((VlevMx))
            objWriter.WriteLine((MapMn))
            objWriter.WriteLine((MapMx))
            objWriter.WriteLine((PgasMn))
            objWriter.WriteLine((PgasMx))
            objWriter.WriteLine((TridMn))
            objWriter.WriteLine((TridMx))
            objWriter.WriteLine((TgasMn))
            objWriter.WriteLine((TgasMx))
            objWriter.WriteLine((TskMn))
            objWriter.WriteLine((TskMx))
            objWriter.WriteLine((L1Mn))
            objWriter.WriteLine((L1Mx))
            objWriter.WriteLine((L2Mn))
            objWriter.WriteLine((L2Mx))
            objWriter.WriteLine((IRMn))
            objWriter.WriteLine((IRMx))
            objWriter.WriteLine((PInjMn))
            objWriter.WriteLine((PInjMx))
            objWriter.WriteLine((GInjMn))
            objWriter.WriteLine((GInjMx))
            objWriter.WriteLine((RPMMn))
            objWriter.WriteLine((RPMMx))
            objWriter.WriteLine(collaudatore)
            objWriter.WriteLine(idrad)
            objWriter.WriteLine(idpro6)
            objWriter.WriteLine(idpro4)
            objWriter.WriteLine(CIL6)
            objWriter.WriteLine(incid)
            objWriter.WriteLine(idpro8)
            objWriter.WriteLine(CIL8)
            objWriter.Close()
            objWriter = Nothing
        Catch
        End Try
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        configura = True
        ideconf()

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        get_ecuparam()
    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        correct_ecuparam()
    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        reset_ecuparam()
    End Sub
    ''' <summary>
    ''' Writes one report per call into Test\ECU\&lt;year&gt; &lt;month&gt;\ under the application
    ''' folder; the month is not zero-padded, e.g. "2024 3". The file name starts with "Fail" or
    ''' "Collaudo" and includes a second-resolution timestamp plus IntX.ECU.identita.valore, so two
    ''' reports in the same second for the same unit share a name.
    ''' </summary>
    Public Sub TestLog(ByVal fail As Boolean)
        Dim todo As String
        todo = ""
        Dim nomefile As String
        If fail = True Then
            nomefile = "Fail"
        Else
            nomefile = "Collaudo"
        End If
        If System.IO.Directory.Exists(My.Application.Info.DirectoryPath & "\Test\ECU\" & Now.Year & " " & Now.Month & "\") = False Then
            MkDir(My.Application.Info.DirectoryPath & "\Test\ECU\" & Now.Year & " " & Now.Month & "\")
        End If
        ' StreamWriter with only a path overwrites an existing file of the same name.
        Dim objWriter As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\Test\ECU\" & Now.Year & " " & Now.Month & "\" & nomefile & " " & Format(Now, "ddMMyy_HHmmss") & " su unità " & IntX.ECU.identita.valore & ".txt")
        objWriter.WriteLine(VarApp.nome_applicazione & " - Test Logs Generator")
        objWriter.WriteLine(Format(Now, "dd/MM/yyyy"))
        objWriter.WriteLine(Format(Now, "HH:mm:ss"))
        objWriter.WriteLine(IntX.ECU.identita.valore)
        objWriter.WriteLine(IntX.ECU.versione.valore)
        objWriter.WriteLine(IntX.ECU.datacollaudo.valore)
        objWriter.WriteLine(IntX.ECU.collaudatore.valore)
        objWriter.WriteLine("")
        objWriter.WriteLine("*************** Report ***************")
        ' Each grid row becomes one tab-separated line: the values of cells 0–3 followed by the
        ' Tag, not the Value, of cell 4.
        For ent = 0 To DataGridView1.Rows.Count - 1
            objWriter.WriteLine(DataGridView1.Rows(ent).Cells(0).Value & vbTab & DataGridView1.Rows(ent).Cells(1).Value & vbTab & DataGridView1.Rows(ent).Cells(2).Value & vbTab & DataGridView1.Rows(ent).Cells(3).Value & vbTab & DataGridView1.Rows(ent).Cells(4).Tag)
        Next
        objWriter.WriteLine("**************************************")
        objWriter.Close()
        objWriter = Nothing
    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        RentaDex_Browser.GoURL(My.Application.Info.DirectoryPath & "\Test\")
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        configura = False
        collauda()
    End Sub
    ''' <summary>
    ''' Locks Button1, 2, 3 and 7 so no other action can start during the run, then sends command
    ''' 101 with 500 ms pauses before and after. Enabling the timers is the last step, after the
    ''' command has been sent.
    ''' </summary>
    Sub collauda()
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button7.Enabled = False
        STEPCOUNT = 0
        IntX.SwitchPet()
        IntX.attendi(500)
        IntX.comando_out = 101
        IntX.attendi(500)
        Timer1.Enabled = True

        Timer2.Enabled = True

    End Sub
    ''' <summary>
    ''' Reports the run outcome from the public esito field. On success it runs ideconf, repaints so
    ''' the green LEDs and text show before IntX.CangellaCodiciErrore runs, then calls
    ''' Button15_Click. On failure it writes a Fail report through TestLog. Both paths stop Timer2
    ''' but do not re-enable the buttons that collauda disabled.
    ''' </summary>
    Public Sub TESTESITO()
        If esito = True Then

            Label7.Text = "Pass!"
            Label7.ForeColor = System.Drawing.Color.GreenYellow
            ideconf()
            PictureBox4.Image = My.Resources.led_medio_verde
            PictureBox3.Image = My.Resources.led_medio_verde
            Me.Refresh()
            IntX.CangellaCodiciErrore()
            Label8.Text = "Esito positivo," & vbNewLine & "Processo terminato"
            PictureBox5.Image = My.Resources.led_medio_verde
            Button15_Click(Nothing, Nothing)
            Timer2.Enabled = False
        Else
            Label7.Text = "Fail!"
            Label7.ForeColor = System.Drawing.Color.Red
            Label8.Text = "Esito negativo," & vbNewLine & "Impossibilie identificare"
            PictureBox3.Image = My.Resources.led_medio_rosso
            Timer2.Enabled = False
            TestLog(True)
            Me.Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Waits by polling DateAndTime.Timer (seconds since midnight) until MS/1000 seconds have
    ''' passed, e.g. MS = 250 loops until 0.25 s have elapsed. The loop never yields, so no window
    ''' messages or timer ticks are processed while it runs.
    ''' </summary>
    Public Sub TWAIT(ByVal MS As Integer)

        Dim tprimo, t2, durata


        durata = (MS / 1000)
        tprimo = DateAndTime.Timer
        t2 = 0
        Do While t2 < durata
            t2 = (DateAndTime.Timer - tprimo)
        Loop


    End Sub

End Class

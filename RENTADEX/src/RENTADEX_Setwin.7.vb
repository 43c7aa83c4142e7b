' Lets the user edit sensor and correction tables in a grid and move them between the grid, the
' ECU (through IntX) and disk files. Button handlers choose a save filter or read or write one of
' four sensor tables, and the Init routines label the grid rows for each kind of table. The FileOk
' handlers dispatch on the form-level filetype, which Button14_Click or other callers must set
' before the dialog opens. Table values pass through IntX.array_tabella or array_SPG, and
' CORREZMANU edits the selected grid cells in place. Files have four header lines followed by one
' character per value.
Imports Dictionary
Imports System
Imports System.IO
Imports System.IO.Ports

Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Reset clears any filter or name left by an earlier use of the shared dialog; filetype
        ' set below later steers SaveFile_FileOk.
        SaveFile.Reset()
        Dim files() As String

        Select Case settarget
            Case "CPG"
                filetype = "CPG"
                SaveFile.Filter = "DEC GPC Table File (*.gpc)|*.gpc"
            ' Any target other than "CPG" lands here, so this acts as the else branch; the filter
            ' then depends on the sensor picked in ComboBox21.
            Case Is <> "CPG"
                filetype = "Table"
                Select Case ComboBox21.SelectedItem.ToString
                    Case "MAP"
                        SaveFile.Filter = "DEC MAP Sensor File (*.sen_map)|*.sen_map"
                    Case "PGAS"
                        SaveFile.Filter = "DEC PGAS Sensor File (*.sen_pgs)|*.sen_pgs"
                    Case "TEMP"
                        SaveFile.Filter = "DEC TEMP Sensor File (*.sen_tem)|*.sen_tem"
                    Case "BOARDTEMP"
                        SaveFile.Filter = "DEC Board TEMP Sensor File (*.sen_btem)|*.sen_btem"
                    Case Else
                        SaveFile.Filter = "ECU Table Files (*.dtf;*.dcm;*.dim)|*.dtf;*.dcm;*.dim"
                End Select
        End Select
        Try
            ' GetFiles tests whether Table_path can be read; if it throws, the folder is created,
            ' and Finally sets the starting folder either way.
            files = Directory.GetFiles(Table_path, "*.dtf")
        Catch
            MkDir(Table_path)
        Finally
            SaveFile.InitialDirectory = Table_path
        End Try
        SaveFile.ShowDialog()

    End Sub

    Private Sub Button15_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' TopMost is dropped while IntX reads from the ECU and restored afterwards; an index
        ' outside 0 to 3 reads nothing but still reloads the grid from the current array.
        Refresh()
        Me.TopMost = False
        Select Case ComboBox21.SelectedIndex
            Case 0
                IntX.ReadTab(IntX.pressione.sensoremap)
            Case 1
                IntX.ReadTab(IntX.pressione.sensoregas)
            Case 2
                IntX.ReadTab(IntX.temperatura.sensore)
            Case 3
                IntX.ReadTab(IntX.temperatura.sensorepcb)
        End Select
        ' Runs after the read, so the grid is loaded only once the selected table is in memory.
        AggiornaTabellaDaArray(255, "A", 0, 255, "D")
        Me.TopMost = True
    End Sub

    Public Sub TabgridInit(ByVal nrows As Integer)
        ' The loop runs 0 to nrows inclusive, so the grid needs nrows + 1 rows; for example, 255
        ' gives 256 rows.
        TabGrid.RowCount = nrows + 1
        For i = 0 To nrows
            ' Each row is labelled with a voltage in 0.0195 V steps; row 100 shows 100 * 0.0195 =
            ' "1.95 V".
            TabGrid.Rows(i).HeaderCell.Value = Format(i * (0.0195), "0.00") & " V"
        Next
    End Sub

    Public Sub TabgridInitCPG()
        TabGrid.RowCount = 24
        For i = 0 To 23
            Select Case IntX.ECU.ECU_type.valore
                Case 0
                    ' Rows are filled from the bottom up (row 23 - i), so the lowest pressure is
                    ' the last row; for type 0, row 23 shows "-0.50 Bar" and row 0 shows -0.5 + 23
                    ' * 0.05 = "0.65 Bar".
                    TabGrid.Rows(23 - i).HeaderCell.Value = Format(-0.5 + (0.05 * i), "0.00") & " Bar"
                Case Else
                    ' Other ECU types use 0.1 bar steps centred on i = 12: row 23 shows "-1.2
                    ' Bar", row 11 shows "0.0 Bar" and row 0 shows "1.1 Bar".
                    TabGrid.Rows(23 - i).HeaderCell.Value = Format((i - 12) / 10, "0.0") & " Bar"
            End Select

        Next

    End Sub

    Public Sub mapdgInit()
        TabGrid.RowCount = 24
        ' Only column 0 is made unsortable; other columns keep their existing sort mode.
        TabGrid.Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
        For i = 0 To 23
            ' Row 23 (i = 0) shows 4 / 20 = "0.20 Bar" and row 0 (i = 23) shows 27 / 20 = "1.35
            ' Bar".
            TabGrid.Rows(23 - i).HeaderCell.Value = Format((i + 4) / 20, "0.00") & " Bar"
        Next
    End Sub

    Public Sub tempdgInit()
        TabGrid.RowCount = 24
        For i = 0 To 23
            Select Case IntX.ECU.ECU_type.valore
                Case 0
                    ' Type 0 labels run from 0 °C at the bottom row to 23 * 5 = 115 °C at the top.
                    TabGrid.Rows(23 - i).HeaderCell.Value = i * (5) & " °C"
                Case Else
                    ' + binds tighter than &, so the number is added before it is joined with the
                    ' text: the labels run from 38 °C at row 23 to 61 °C at row 0.
                    TabGrid.Rows(23 - i).HeaderCell.Value = i + 38 & " °C"
            End Select
        Next
    End Sub

    Public Sub rpmdgInit()
        TabGrid.RowCount = 24
        For i = 0 To 23
            ' Each row covers a 250 RPM band: row 23 shows "0-250 RPM" and row 0 shows "5750-6000
            ' RPM".
            TabGrid.Rows(23 - i).HeaderCell.Value = i * 250 & "-" & (i + 1) * 250 & " RPM"
        Next
    End Sub

    Private Sub Button16_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Refresh()
        ' The grid is copied into the array before the write, so the ECU gets the values as
        ' edited; swapping the two steps would send the older array.
        AggiornaArrayDaTabella(0, 255, "A", 0, 255, "D")
        Me.TopMost = False
        Select Case ComboBox21.SelectedIndex
            Case 0
                IntX.WriteTab(IntX.pressione.sensoremap)
            Case 1
                IntX.WriteTab(IntX.pressione.sensoregas)
            Case 2
                IntX.WriteTab(IntX.temperatura.sensore)
            Case 3
                IntX.WriteTab(IntX.temperatura.sensorepcb)
        End Select

        Me.TopMost = True
    End Sub

    Private Sub Button18_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' ARG1 is the text the user typed. A trailing "%" scales each selected cell, a leading "+" or
    ''' "-" adds to it, and anything else overwrites it within vmn..vmx. Values are written back
    ''' through the formato pattern.
    ''' </summary>
    Public Sub CORREZMANU(ByVal ARG1 As Object, ByVal grid As DataGridView, ByVal vmn As Object, ByVal vmx As Object, ByVal formato As String)

        Dim i As Integer
        Dim j As Integer
        Dim percSel As Boolean = True
        Dim lastchar As Boolean
        ' lastchar records whether the input ends in "%"; it is matched against percSel (always
        ' True) below, so Case Not percSel is the non-percent path.
        If Mid(ARG1, Len(ARG1), 1) = "%" Then
            lastchar = True
        Else
            lastchar = False
        End If

        Try
            Select Case lastchar
                Case Not percSel
                    If Mid(ARG1, 1, 1) <> "+" And Mid(ARG1, 1, 1) <> "-" Then
                        ' Zero bypasses the lower clamp; any other value below vmn is raised to
                        ' vmn with a warning, and a value above vmx is cut to vmx, so "300" with
                        ' vmx 255 writes 255 to every selected cell.
                        If ARG1 <> 0 And ARG1 < vmn Then ARG1 = vmn : MsgBox("Underflow Value Error", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Underflow Value Error")
                        If ARG1 > vmx Then ARG1 = vmx : MsgBox("Overflow Value Error", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Overflow Value Error")

                        For i = 0 To grid.SelectedCells.Count - 1
                            grid.SelectedCells(i).Value = Format(ARG1 * 1, formato)
                        Next

                    Else
                        For j = 0 To grid.SelectedCells.Count - 1
                            ' A signed input is added to each cell without clamping; "+5" turns a
                            ' cell holding 100 into 105.
                            grid.SelectedCells(j).Value = Format(grid.SelectedCells(j).Value + ARG1 * 1, formato)
                        Next

                    End If

                Case percSel
                    ' The "%" is stripped before the arithmetic; "10%" turns a cell holding 200
                    ' into 200 + 200 * 10 / 100 = 220.
                    ARG1 = Mid(ARG1, 1, Len(ARG1) - 1)
                    For i = 0 To grid.SelectedCells.Count - 1
                        grid.SelectedCells(i).Value = Format(grid.SelectedCells(i).Value + (grid.SelectedCells(i).Value * ARG1) / 100, formato)
                    Next

            End Select
        Catch
            ' A value that cannot take part in the arithmetic lands here; cells already changed
            ' keep their new values, and the grid is refreshed anyway.
            MsgBox("Errore compatibilità dati", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Errore")
        Finally
        End Try
        grid.Update()
        grid.Refresh()
    End Sub


    ''' <summary>
    ''' Runs only after the user confirms a name; filetype decides which array is built and which
    ''' writer is used.
    ''' </summary>
    Private Sub SaveFile_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFile.FileOk
        Select Case filetype
            Case "Map"
                SalvaFile(SaveFile.FileName, IntX.array_mappa_base_gas, 255, 1)
            Case "Con"

            Case "Lev"
                salvasl()
            Case "Inj"
                salvainiett()
                check_injectors()
            Case "Table"
                Select Case ComboBox21.SelectedItem.ToString
                    Case "PGAS"
                        ' The PGAS table is 16-bit, so it goes through array_SPG and
                        ' SalvaFileTab16 instead of the shared 8-bit array; the first 256 entries
                        ' are cleared before the grid is copied in.
                        Array.Clear(array_SPG, 0, 256)
                        AggiornaArrayDaTabellaARG(0, 256, "A", 0, 65536, "D", array_SPG)
                        SalvaFileTab16(SaveFile.FileName, array_SPG)
                    Case Else
                        AggiornaArrayDaTabella(0, 255, "A", 0, 255, "D")
                        SalvaFileTab(SaveFile.FileName, IntX.array_tabella)
                End Select

            Case "CPG"
                ' The four correction tables share the same 25-row range of -50 to 50 and the same
                ' 8-bit writer.
                AggiornaArrayDaTabella(0, 24, "R", -50, 50, "D")
                SalvaFileTab(SaveFile.FileName, IntX.array_tabella)
            Case "CTG"
                AggiornaArrayDaTabella(0, 24, "R", -50, 50, "D")
                SalvaFileTab(SaveFile.FileName, IntX.array_tabella)
            Case "CPM"
                AggiornaArrayDaTabella(0, 24, "R", -50, 50, "D")
                SalvaFileTab(SaveFile.FileName, IntX.array_tabella)
            Case "CRPM"
                AggiornaArrayDaTabella(0, 24, "R", -50, 50, "D")
                ' Slot 25 holds the psirpm value when irpmen is checked and 0 otherwise;
                ' OpenFile_FileOk reads a 0 there as unchecked.
                IntX.array_tabella(25) = If(irpmen.Checked, Val(psirpm.Text), 0)
                SalvaFileTab(SaveFile.FileName, IntX.array_tabella)
        End Select
        Label101.Text = System.IO.Path.GetFileNameWithoutExtension(SaveFile.FileName)
    End Sub

    Private Sub OpenFile_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk
        Dim temps As String, temp1 As Long, pic As Object
        Select Case filetype
            Case "Map"
                ApriFile(OpenFile.FileName, IntX.array_mappa_base_gas, 255, 1)
            Case "Con"
                Label28.Text = OpenFile.FileName
            Case "Lev"
                ComboSliv.Text = System.IO.Path.GetFileNameWithoutExtension(OpenFile.FileName)
                aprisl()
            Case "Inj"
                apriiniett()
            Case "Table"
                Select Case ComboBox21.SelectedItem.ToString
                    Case "PGAS"
                        ApriFileTab16(OpenFile.FileName, array_SPG)
                        ' A 16-bit PGAS file goes into array_SPG and is shown with a 0 to 65536
                        ' range; other sensor files use the 8-bit array and a 0 to 255 range.
                        AggiornaTabellaDaArrayARG(255, "A", 0, 65536, "D", array_SPG)
                    Case Else
                        ApriFileTab(OpenFile.FileName, IntX.array_tabella)
                        AggiornaTabellaDaArray(255, "A", 0, 255, "D")
                End Select
            Case "CPG"
                ApriFileTab(OpenFile.FileName, IntX.array_tabella)
                AggiornaTabellaDaArray(24, "R", -50, 50, "D")
            Case "CTG"
                ApriFileTab(OpenFile.FileName, IntX.array_tabella)
                AggiornaTabellaDaArray(24, "R", -50, 50, "D")
            Case "CPM"
                ApriFileTab(OpenFile.FileName, IntX.array_tabella)
                AggiornaTabellaDaArray(24, "R", -50, 50, "D")
            Case "CRPM"
                ApriFileTab(OpenFile.FileName, IntX.array_tabella)
                AggiornaTabellaDaArray(24, "R", -50, 50, "D")
                ' Loading reverses the save rule: 0 clears irpmen, and any other value checks it
                ' and goes into psirpm.
                Dim irpmb As Integer = IntX.array_tabella(25)
                If irpmb = 0 Then
                    irpmen.Checked = False
                Else
                    irpmen.Checked = True
                    psirpm.Text = irpmb
                End If
            Case "Firm"
                PICbootloader.PicBootS.InFileName = OpenFile.FileName
                label149.Text = IntX.ECU.versioneEE.valore & " > " & OpenFile.FileName
                '----read file hex ------------
                If PICbootloader.PicBootS.DeviceType = 1 Then
                    ' DeviceType 1 selects the P18 HEX importer and any other value selects P16;
                    ' the result lands in pic.
                    pic = ImportP18HEXFile(PICbootloader.PicBootS.InFileName)
                Else
                    pic = ImportP16HEXFile(PICbootloader.PicBootS.InFileName)
                End If

                temps = PICbootloader.PicBootS.ProgMemAddrH
                ' ProgMemAddrH is converted to a number and shown in hexadecimal as the reported
                ' size.
                temp1 = CLng(temps)
                Dim filesize As String = Hex(temp1)
                label149.Text = "-Filename: " & PICbootloader.PicBootS.InFileName & " , size " & filesize
                Button23.Enabled = True

                If pic = -2 Then '---bad file
                ElseIf pic > 0 Then '---good file
                Else
                End If

        End Select
        Label101.Text = System.IO.Path.GetFileNameWithoutExtension(OpenFile.FileName)
    End Sub

    Public Sub SalvaFile(ByVal NomeFile As String, ByVal obj As Object, ByVal index As Integer, ByVal index2 As String)
        ' Writes four header lines (application name, full path, date, time), then the data lines;
        ' ApriFile skips exactly four lines, so the two must change together.
        Dim objWriter As New System.IO.StreamWriter(NomeFile)

        objWriter.WriteLine(VarApp.nome_applicazione & " - Map File Generator")
        objWriter.WriteLine(NomeFile)
        objWriter.WriteLine(Format(Now(), "dd/MM/yyyy"))
        objWriter.WriteLine(Format(Now(), "HH:mm:ss"))

        Dim i As Integer
        Dim stringa As String = ""
        Dim y As Integer
        ' stringa is not cleared between rows, so with index2 = 1 the second line holds 512
        ' characters, the 256 values twice; ApriFile keeps the last line read and uses only its
        ' first index + 1 characters.
        For y = 0 To index2
            For i = 0 To index
                ' Each value becomes one character through Chr, so values must fit 0 to 255; the
                ' default StreamWriter stores them as UTF-8 and a default StreamReader decodes
                ' them back.
                stringa = stringa & Chr(Val(obj(i)))
            Next i
            objWriter.WriteLine(stringa)
        Next y
        objWriter.Close()
        objWriter = Nothing
    End Sub

    Public Sub SalvaFileTab(ByVal NomeFile As String, ByVal obj As Object)
        Dim objWriter As New System.IO.StreamWriter(NomeFile)
        Try

        objWriter.WriteLine(VarApp.nome_applicazione & " - Table File Generator")
        objWriter.WriteLine(NomeFile)
        objWriter.WriteLine(Format(Now(), "dd/MM/yyyy"))
        objWriter.WriteLine(Format(Now(), "HH:mm:ss"))

        Dim i As Integer
        Dim stringa As String = ""
        ' Always writes 256 values (indexes 0 to 255) on a single line after the same four header
        ' lines, whatever the size of obj.
        For i = 0 To 255
            stringa = stringa & Chr(Val(obj(i)))
        Next i
        objWriter.WriteLine(stringa)

        objWriter.Close()
        objWriter = Nothing
        Finally
            If objWriter IsNot Nothing Then objWriter.Close()
        End Try
    End Sub

    Public Sub SalvaFileTab16(ByVal NomeFile As String, ByVal obj As Array)
        Dim objWriter As New System.IO.StreamWriter(NomeFile)

        objWriter.WriteLine(VarApp.nome_applicazione & " - Table File Generator")
        objWriter.WriteLine(NomeFile)
        objWriter.WriteLine(Format(Now(), "dd/MM/yyyy"))
        objWriter.WriteLine(Format(Now(), "HH:mm:ss"))

        Dim i As Integer
        Dim stringa As String = ""
        For i = 0 To 255
            ' The first 256 characters hold the low bytes: the value 1000 gives 1000 - 3 * 256 =
            ' 232.
            stringa = stringa & Chr(obj(i) - Val(Int(obj(i) / 256) * 256))
        Next i
        For i = 256 To 511
            ' The next 256 characters hold the high bytes in the same order, so 1000 gives 3; the
            ' line is 512 characters long.
            stringa = stringa & Chr(Val(Int(obj(i - 256) / 256)))
        Next i
        objWriter.WriteLine(stringa)
        objWriter.Close()
        objWriter = Nothing
    End Sub

    Public Sub ApriFile(ByVal NomeFile As String, ByVal obj As Object, ByVal index As Integer, ByVal index2 As Integer)

        Dim objReader As System.IO.StreamReader = Nothing
        Try
            objReader = New System.IO.StreamReader(NomeFile)
            Dim i As Integer
            Dim stringa As String
            ' Values are read into buf and copied to obj only after every line is read, so a
            ' failure part way leaves obj unchanged.
            Dim buf(index) As Object

            stringa = objReader.ReadLine() 'name of programm
            stringa = objReader.ReadLine() 's path
            stringa = objReader.ReadLine() 'date
            stringa = objReader.ReadLine() 'hour
            Dim y As Integer
            ' Each pass overwrites buf, so only the last of the index2 + 1 lines reaches obj.
            For y = 0 To index2
                stringa = objReader.ReadLine
                For i = 0 To index
                    buf(i) = IntX.myasc(Mid(stringa, 1 + i, 1))
                Next
            Next
            For i = 0 To index
                obj(i) = buf(i)
            Next
            objReader.Close()
            objReader = Nothing
        Catch
            MsgBox("Errore lettura file", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Errore")
        Finally
            If objReader IsNot Nothing Then objReader.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reads index2 + 1 low lines into obj, skips one line, then reads index2 + 1 lines into objH;
    ''' unlike ApriFile it writes straight into the targets and shows no message on failure.
    ''' </summary>
    Public Sub ApriFile16(ByVal NomeFile As String, ByVal obj As Object, ByVal objH As Object, ByVal index As Integer, ByVal index2 As Integer)

        Try
            Dim objReader As New System.IO.StreamReader(NomeFile)
            Dim i As Integer
            Dim stringa As String

            stringa = objReader.ReadLine() 'name of programm
            stringa = objReader.ReadLine() 's path
            stringa = objReader.ReadLine() 'date
            stringa = objReader.ReadLine() 'hour
            Dim y As Integer
            For y = 0 To index2
                stringa = objReader.ReadLine
                For i = 0 To index
                    obj(i) = IntX.myasc(Mid(stringa, 1 + i, 1))
                Next
            Next
            stringa = objReader.ReadLine
            For y = 0 To index2
                stringa = objReader.ReadLine
                For i = 0 To index
                    objH(i) = IntX.myasc(Mid(stringa, 1 + i, 1))
                Next
            Next
            objReader.Close()
            objReader = Nothing
        Catch
        End Try

    End Sub

End Class

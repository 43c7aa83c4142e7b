' Edits a 24×24 table of signed trim values held in IntMatrix, shows it both in the Mappa grid and
' in Chart1, and moves it between the grid, .dmi files and IntX. Edits flow one way: a grid change
' is parsed and clamped into IntMatrix by MatrixRefByGrid, and then ChartRefByMatrix and
' GridRefByMatrix redraw from IntMatrix, so that order must be kept after any grid write. The
' value 255 marks a "P" cell throughout. Timer1 polls the live cursor positions and highlights the
' matching cell, and handlers that need a stable selection switch it off and back on.
Imports System.IO

Public Class MatrixTrim
    ''' <summary>
    ''' Bounds of 23 give 24×24 entries. The first index is the grid column and the second is the
    ''' grid row, matching Mappa.Item(column, row). Each entry holds -50..50, or 255 for a "P" cell.
    ''' </summary>
    Public IntMatrix(23, 23) As Integer
    ''' <summary>
    ''' Stays False until GridInit finishes, and the Enter-key handler does nothing before then.
    ''' </summary>
    Public InitDone As Boolean = False
    ''' <summary>
    ''' The vertical marker on the X axis. Timer1 moves it to follow the live column cursor.
    ''' </summary>
    Public constantLine As SysaVo.ChartFX.ConstantLine
    ''' <summary>
    ''' The horizontal marker on the secondary Y axis. Timer1 moves it to follow the live row
    ''' cursor.
    ''' </summary>
    Public constantLineH As SysaVo.ChartFX.ConstantLine

    Sub GridInit()
        Dim gridFont As New Font("Microsoft Sans Serif", 6.5, FontStyle.Regular)

        Mappa.RowCount = 24

        Mappa.ColumnHeadersDefaultCellStyle.Font = gridFont
        Mappa.RowHeadersDefaultCellStyle.Font = gridFont

        ' Row headers are filled bottom-up, so row 23 reads "0-250" and row 0 reads "5750-6000".
        ' Timer1 uses the same flip (23 - cursor) when it selects a cell.
        For idx As Integer = 0 To 23
            Mappa.Rows(23 - idx).HeaderCell.Value = (idx * 250) & "-" & (idx + 1) * 250
            ' Sorting is switched off so that grid row indices always match the second IntMatrix
            ' index.
            Mappa.Columns(idx).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        Mappa.DefaultCellStyle.SelectionBackColor = Color.DeepSkyBlue
        Mappa.DefaultCellStyle.SelectionForeColor = Color.White

        Chart1.Series(0).Color = Color.Blue
        Chart1.Series(0).AlternateColor = Color.DeepSkyBlue
        Chart1.Series(0).BorderEffect = SysaVo.ChartFX.BorderEffect.Raised
        Chart1.Series(0).BorderColor = Color.Green
        ' The chart must already have at least two constant lines, because indices 0 and 1 are
        ' taken as they are.
        constantLine = Chart1.ConstantLines(0)
        constantLine.Color = Color.Red
        constantLine.Axis = SysaVo.ChartFX.AxisItem.AxisX
        constantLine.Width = 2
        constantLine.Style = Drawing2D.DashStyle.Solid
        constantLineH = Chart1.ConstantLines(1)
        constantLineH.Color = Color.Blue
        constantLineH.Axis = SysaVo.ChartFX.AxisItem.AxisY2
        constantLineH.Width = 2
        constantLineH.Style = Drawing2D.DashStyle.Solid

        ChartRefByMatrix()
        ChartRefByMatrix()
        InitDone = True
    End Sub

    Sub MatrixRefByGrid()
        Dim I As Integer
        Dim J As Integer
        Dim sValue As String
        Dim lValue As Integer

        For I = 0 To 23
            For J = 0 To 23
                Try
                    ' An empty cell has a Nothing value, so ToString throws. The Catch then skips
                    ' the cell and leaves its IntMatrix entry as it was.
                    sValue = Mappa.Item(I, J).Value.ToString
                    ' A lower-case "p" is also accepted. It is stored as 255 and rewritten as "P".
                    If sValue = "P" Or sValue = "p" Then
                        lValue = 255
                        Mappa.Item(I, J).Value = "P"
                    Else
                        ' Late-bound conversion of the cell value to Integer. Non-numeric text
                        ' throws and the cell is skipped. A value such as "73" is clamped to 50
                        ' and written back, so the grid shows the clamped number.
                        lValue = Mappa.Item(I, J).Value
                        If lValue > 50 Then lValue = 50
                        If lValue < -50 Then lValue = -50
                        Mappa.Item(I, J).Value = lValue
                    End If
                    IntMatrix(I, J) = lValue
                Catch
                End Try
            Next
        Next
    End Sub

    Sub GridRefByMatrix()
        ' The whole loop sits in one Try, so the first exception stops the refresh of every cell
        ' after it.
        Try
            Dim I As Integer
            Dim J As Integer
            Dim Mycolor As Color
            For I = 0 To 23
                For J = 0 To 23
                    If IntMatrix(I, J) <> 255 Then
                        Mappa.Item(I, J).Value = IntMatrix(I, J)
                        ' A zero value stays white.
                        Mycolor = Color.White
                        ' For a positive v, green and blue both become 255 - (3v + 40). For
                        ' example, v = 1 gives 212 (pale red) and v = 50 gives 65 (strong red).
                        If Mappa.Item(I, J).Value > 0 Then Mycolor = Color.FromArgb(255, 255, 255 - (Mappa.Item(I, J).Value * 3 + 40), 255 - (Mappa.Item(I, J).Value * 3 + 40))
                        ' For a negative v, only blue drops, to 175 + v, which shades the cell
                        ' yellow. For example, v = -1 gives 174 and v = -50 gives 125.
                        If Mappa.Item(I, J).Value < 0 Then Mycolor = Color.FromArgb(255, 255, 255, 255 + (Mappa.Item(I, J).Value - 80))
                        Mappa.Item(I, J).Style.BackColor = Mycolor
                        ' Color.Empty lets the cell use the grid's default text colour again,
                        ' which undoes the red set for a former "P" cell.
                        Mappa.Item(I, J).Style.ForeColor = Color.Empty

                    Else
                        Mappa.Item(I, J).Value = "P"
                        ' A "P" cell keeps whatever back colour it had and only its text turns
                        ' red.
                        Mappa.Item(I, J).Style.ForeColor = Color.Red
                    End If

                Next
            Next
        Catch
        End Try

    End Sub

    Sub ChartRefByMatrix()
        Dim I As Integer
        Dim J As Integer

        For J = 0 To 23
            For I = 0 To 23
                Chart1.Value(23 - J, I) = IntMatrix(I, J)
            Next
        Next

        Chart1.Update()
        Chart1.Refresh()

    End Sub

    ''' <summary>
    ''' Smooths outward from (cellX, cellY), but only along that row and that column, d cells away
    ''' for d = 1..NLOOP-1. Each target is set to the midpoint of its two neighbours on the line,
    ''' because a + (b - a)/2 = (a + b)/2. Cells are processed outward, so each step uses the value
    ''' just written closer to the centre. Example: centre 20 with zeros beside it gives 10 at d =
    ''' 1, then (0 + 10)/2 = 5 at d = 2. Indices off the grid, and "P" cells, throw and are skipped
    ''' one by one. NLOOP of 1 or less does nothing.
    ''' </summary>
    Sub GridInterpolation(ByVal ByValcellX As Integer, ByVal ByValcellY As Integer, ByVal NLOOP As Integer)

        For d = 1 To NLOOP - 1
            Try
                Mappa.Item(ByValcellX - d, ByValcellY).Value = Mappa.Item(ByValcellX - (d + 1), ByValcellY).Value + ((Mappa.Item(ByValcellX - d + 1, ByValcellY).Value - Mappa.Item(ByValcellX - d - 1, ByValcellY).Value) / 2)
            Catch
            End Try
            Try
                Mappa.Item(ByValcellX + d, ByValcellY).Value = Mappa.Item(ByValcellX + d + 1, ByValcellY).Value + ((Mappa.Item(ByValcellX + d - 1, ByValcellY).Value - Mappa.Item(ByValcellX + d + 1, ByValcellY).Value) / 2)
            Catch
            End Try
            Try
                Mappa.Item(ByValcellX, ByValcellY - d).Value = Mappa.Item(ByValcellX, ByValcellY - (d + 1)).Value + ((Mappa.Item(ByValcellX, ByValcellY - d + 1).Value - Mappa.Item(ByValcellX, ByValcellY - d - 1).Value) / 2)
            Catch
            End Try
            Try
                Mappa.Item(ByValcellX, ByValcellY + d).Value = Mappa.Item(ByValcellX, ByValcellY + (d + 1)).Value + ((Mappa.Item(ByValcellX, ByValcellY + d - 1).Value - Mappa.Item(ByValcellX, ByValcellY + d + 1).Value) / 2)
            Catch
            End Try
        Next
    End Sub

    Private Sub Mappa_CellValidated(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles Mappa.CellValidated
        ' The count comes from TextBox1 through Val, so empty or non-numeric text gives 0 and no
        ' smoothing. The centre is the first selected cell, not necessarily the edited one.
        If CheckBox1.Checked Then GridInterpolation(Mappa.SelectedCells.Item(0).ColumnIndex, Mappa.SelectedCells.Item(0).RowIndex, Val(TextBox1.Text))
        ' This call must come before the two refreshes, because they read IntMatrix.
        ' GridRefByMatrix then rewrites the grid with the clamped integers and recolours it.
        MatrixRefByGrid()
        ChartRefByMatrix()
        GridRefByMatrix()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        For I = 0 To 23
            For J = 0 To 23
                ' This also clears "P" cells to 0.
                IntMatrix(I, J) = 0
            Next
        Next
        GridRefByMatrix()
        ChartRefByMatrix()
    End Sub

    Private Sub Mappa_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mappa.MouseWheel
        Try
            ' A standard wheel notch reports a Delta of 120, so each notch moves the value by ±1.
            ' A "P" cell or a missing current cell throws here, and the whole handler is
            ' abandoned.
            Mappa.CurrentCell.Value = Mappa.CurrentCell.Value + (e.Delta / 120)

            Dim Mycolor As Color
            Mycolor = Color.White
            If Mappa.CurrentCell.Value > 0 Then
                Mycolor = Color.FromArgb(255, 255, 255 - (Mappa.CurrentCell.Value * 3 + 40), 255 - (Mappa.CurrentCell.Value * 3 + 40))
            Else
                Mycolor = Color.FromArgb(255, 255, 255, 255 + (Mappa.CurrentCell.Value - 80))
            End If
            Mappa.CurrentCell.Style.BackColor = Mycolor

            If CheckBox1.Checked Then GridInterpolation(Mappa.SelectedCells.Item(0).ColumnIndex, Mappa.SelectedCells.Item(0).RowIndex, Val(TextBox1.Text))
            MatrixRefByGrid()
            ChartRefByMatrix()
            GridRefByMatrix()
        Catch ex As Exception

        End Try
    End Sub

    Private Sub Mappa_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Mappa.KeyPress
        Dim key As Short = KeyAscii(e)
        ' Only Enter (code 13) acts. Unlike the cell-validation and wheel handlers, it smooths
        ' without checking CheckBox1.
        If key = 13 Then
            Try
                If InitDone Then
                    GridInterpolation(Mappa.SelectedCells.Item(0).ColumnIndex, Mappa.SelectedCells.Item(0).RowIndex, Val(TextBox1.Text))
                    MatrixRefByGrid()
                    ChartRefByMatrix()
                    GridRefByMatrix()
                End If

            Catch

            End Try
        End If

    End Sub

    Public Function KeyAscii(ByVal UserKeyArgument As System.Windows.Forms.KeyPressEventArgs) As Short
        KeyAscii = Asc(UserKeyArgument.KeyChar)
    End Function

    Private Sub Mappa_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mappa.MouseClick
        Try
            Dim value As Object
            Dim xin As Integer
            Dim xfin As Integer
            Dim yin As Integer
            Dim yfin As Integer
            Dim pos As String

            ' The first and last entries of SelectedCells give the two opposite corners used
            ' below. Both branches need more than one selected cell.
            xin = Mappa.SelectedCells.Item(0).ColumnIndex
            xfin = Mappa.SelectedCells.Item(Mappa.SelectedCells.Count - 1).ColumnIndex
            yin = Mappa.SelectedCells.Item(0).RowIndex
            yfin = Mappa.SelectedCells.Item(Mappa.SelectedCells.Count - 1).RowIndex

            ' When either index of the first entry is lower than that of the last, a single value
            ' is asked for and copied into every selected cell.
            If xin < xfin Or yin < yfin Then

                If Mappa.SelectedCells.Count > 1 Then
                    With ParInputFrm
                        .Text = "Insert Value"
                        .TextBox1.Visible = True
                        .TextBox2.Visible = False
                        .TextBox3.Visible = False
                        .TextBox4.Visible = False
                        .TextBox5.Visible = False
                        pos = String.Format("0")
                        .TextBox1.TabIndex = 0
                        .ShowDialog()
                        If .DialogResult = DialogResult.OK Then
                            ' The value goes into the cells unparsed. MatrixRefByGrid then
                            ' converts and clamps each cell, or skips it if it is not numeric.
                            value = ParInputFrm.RetVal
                            For ii = 0 To Mappa.SelectedCells.Count - 1
                                Try
                                    Mappa.SelectedCells.Item(ii).Value = value
                                Catch
                                End Try
                            Next
                            MatrixRefByGrid()
                            ChartRefByMatrix()
                            GridRefByMatrix()
                        End If
                        ' Live cursor tracking resumes whether the dialog was accepted or not.
                        Timer1.Enabled = True
                    End With
                End If
            ElseIf xin >= xfin And Mappa.SelectedCells.Count > 1 Then
                With ParInputFrm
                    .Text = "Insert Value"
                    If Mappa.SelectedCells.Item(0).ColumnIndex = Mappa.SelectedCells.Item(Mappa.SelectedCells.Count - 1).ColumnIndex Then
                        .TextBox1.Visible = False
                        .TextBox2.Visible = True
                        .TextBox3.Visible = False
                        .TextBox4.Visible = True
                        .TextBox5.Visible = False
                    ElseIf Mappa.SelectedCells.Item(0).RowIndex = Mappa.SelectedCells.Item(Mappa.SelectedCells.Count - 1).RowIndex Then
                        .TextBox1.Visible = False
                        .TextBox2.Visible = True
                        .TextBox3.Visible = True
                        .TextBox4.Visible = False
                        .TextBox5.Visible = False
                    Else
                        .TextBox1.Visible = False
                        .TextBox2.Visible = True
                        .TextBox3.Visible = True
                        .TextBox4.Visible = True
                        .TextBox5.Visible = True
                    End If
                    .TextBox2.TabIndex = 0
                    .TextBox3.TabIndex = 1
                    .TextBox4.TabIndex = 2
                    .TextBox5.TabIndex = 3
                    pos = String.Format("0")
                    ' For a single row or column, the fields are pre-filled from the grid. Later
                    ' assignments overwrite earlier ones, so TextBox4 holds cell (xin, yfin) and
                    ' TextBox3 holds cell (xfin, yin).
                    If Not .TextBox5.Visible Then
                        .TextBox3.Text = Mappa.SelectedCells.Item(0).Value
                        .TextBox2.Text = Mappa.SelectedCells.Item(Mappa.SelectedCells.Count - 1).Value
                        .TextBox4.Text = Mappa.SelectedCells.Item(0).Value
                        .TextBox4.Text = Mappa.Item(Mappa.SelectedCells.Item(Mappa.SelectedCells.Count - 1).ColumnIndex, Mappa.SelectedCells.Item(0).RowIndex).Value
                        .TextBox3.Text = Mappa.Item(Mappa.SelectedCells.Item(0).ColumnIndex, Mappa.SelectedCells.Item(Mappa.SelectedCells.Count - 1).RowIndex).Value
                        .TextBox5.Text = Mappa.Item(Mappa.SelectedCells.Item(0).ColumnIndex, Mappa.SelectedCells.Item(0).RowIndex).Value
                    Else
                        .TextBox2.Text = Mappa.SelectedCells.Item(Mappa.SelectedCells.Count - 1).Value
                        .TextBox5.Text = Mappa.Item(Mappa.SelectedCells.Item(0).ColumnIndex, Mappa.SelectedCells.Item(0).RowIndex).Value

                    End If


                    .ShowDialog()
                    If .DialogResult = DialogResult.OK Then
                        xin = Mappa.SelectedCells.Item(0).ColumnIndex
                        xfin = Mappa.SelectedCells.Item(Mappa.SelectedCells.Count - 1).ColumnIndex
                        yin = Mappa.SelectedCells.Item(0).RowIndex
                        yfin = Mappa.SelectedCells.Item(Mappa.SelectedCells.Count - 1).RowIndex

                        ' The corners come from the dialog: x0 at (xfin, yfin), x1 at (xin, yfin),
                        ' y0 at (xfin, yin) and y1 at (xin, yin). Each edge is filled by linear
                        ' steps between its two corners. This edge is column xin, running from x1
                        ' at row yfin to y1 at row yin.
                        If yin - yfin > 0 Then
                            For jj = yfin To yin
                                Mappa.Item(xin, jj).Value = (ParInputFrm.x1 + ((ParInputFrm.y1 - ParInputFrm.x1) / (yin - yfin)) * (jj - yfin))
                            Next
                        End If
                        ' Row yin, from y0 at column xfin to y1 at column xin.
                        If xin - xfin > 0 Then
                            For j = xfin To xin
                                Mappa.Item(j, yin).Value = (ParInputFrm.y0 + ((ParInputFrm.y1 - ParInputFrm.y0) / (xin - xfin)) * (j - xfin))
                            Next
                        End If
                        ' Row yfin, from x0 to x1. For example, x0 = 0 and x1 = 10 over 5 columns
                        ' gives 0, 2, 4, 6, 8, 10.
                        If xin - xfin > 0 Then
                            For j = xfin To xin
                                Mappa.Item(j, yfin).Value = (ParInputFrm.x0 + ((ParInputFrm.x1 - ParInputFrm.x0) / (xin - xfin)) * (j - xfin))
                            Next
                        End If
                        ' Column xfin, from x0 at row yfin to y0 at row yin. An edge is skipped
                        ' when its span is zero, which avoids a division by zero.
                        If yin - yfin > 0 Then
                            For jj = yfin To yin
                                Mappa.Item(xfin, jj).Value = (ParInputFrm.x0 + ((ParInputFrm.y0 - ParInputFrm.x0) / (yin - yfin)) * (jj - yfin))
                            Next
                        End If
                        ' Because yin ≥ yfin here, this holds only when the selection spans more
                        ' than one row and more than one column. Each interior row is then filled
                        ' linearly between the two edge columns just written, which gives a
                        ' bilinear surface.
                        If xin - xfin > 0 And yin - yfin Then
                            For jj = yfin + 1 To yin - 1
                                For j = xfin + 1 To xin - 1
                                    Mappa.Item(j, jj).Value = (Mappa.Item(xfin, jj).Value + ((Mappa.Item(xin, jj).Value - Mappa.Item(xfin, jj).Value) / (xin - xfin)) * (j - xfin))
                                Next
                            Next
                        End If


                        MatrixRefByGrid()
                        ChartRefByMatrix()
                        GridRefByMatrix()
                    End If
                    ' The timer restarts even if the dialog was cancelled.
                    Timer1.Enabled = True
                End With
            End If
        Catch ex As Exception

        End Try

    End Sub
    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
                    Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 1 Then
            ChartRefByMatrix()
            ChartRefByMatrix()
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        Try
            ' Only whether this call throws matters, and the file list is not used. A missing
            ' folder raises an exception, and the Catch creates the folder before the dialog
            ' opens.
            Dim files1 As String() = Directory.GetFiles(Variabili_applicazione.Table_path, "*.dmi")
        Catch
            MkDir(Variabili_applicazione.Table_path)
        Finally
            OpenFile.Filter = "Matrix Integrator Files (*.dmi)|*.dmi"
            OpenFile.InitialDirectory = Variabili_applicazione.Table_path
            OpenFile.ShowDialog()
        End Try

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        Try
            Dim files1 As String() = Directory.GetFiles(Variabili_applicazione.Table_path, "*.dpm")
        Catch
            MkDir(Variabili_applicazione.Table_path)
        Finally
            ' Saving uses the same .dmi filter as opening, even though the existence check above
            ' looked for another pattern.
            SaveFile.Filter = "Matrix Integrator Files (*.dmi)|*.dmi"
            SaveFile.InitialDirectory = Variabili_applicazione.Table_path
            SaveFile.ShowDialog()
        End Try

    End Sub

    Private Sub SaveFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFile.FileOk
        ' Writes 24 lines of 24 characters. The inner loop (index) runs over rows and the outer
        ' loop (index2) over columns.
        SalvaFile(SaveFile.FileName, IntMatrix, 23, 23, 0)
    End Sub

    Private Sub OpenFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk
        ApriFile(OpenFile.FileName, IntMatrix, 23, 23, 0)
        GridRefByMatrix()
        ChartRefByMatrix()
    End Sub

    ''' <summary>
    ''' File layout: four header lines (program name, file path, date, time), then one line per grid
    ''' column, then one line holding the psirpm code. ApriFile skips exactly those four header
    ''' lines, so the two methods must keep the same layout. SHIFTER is not used when writing.
    ''' </summary>
    Private Sub SalvaFile(ByVal NomeFile As String, ByVal obj As Object, ByVal index As Integer, ByVal index2 As Integer, ByVal SHIFTER As Integer)

        Dim rigadati As String
        Dim t_file = New StreamWriter(NomeFile)
        t_file.WriteLine(Variabili_applicazione.VarApp.nome_applicazione & " - File Generator")
        t_file.WriteLine(NomeFile)
        t_file.WriteLine(Format(Now, "dd/MM/yyyy"))
        t_file.WriteLine(Format(Now, "HH:mm:ss"))

        Try
            For i = 0 To index2
                rigadati = ""
                For j = 0 To index
                    Try
                        ' Each trim is written as Chr(v + 128). With values clamped to -50..50 the
                        ' codes run 78..178; a "P" cell (255) is written as 255, as the unit stores
                        ' it. A cell whose conversion throws is left out, which shifts the rest of
                        ' that line left by one character.
                        rigadati += Chr(Val(obj(i, j) + IIf(obj(i, j) = 255, 0, 128)))
                    Catch
                    End Try

                Next
                t_file.WriteLine(rigadati)
            Next
            ' The psirpm setting is stored as 11 - Value. For example, 3 is written as code 8, and
            ' 0 (disabled) is written as 11, which ApriFile reads back as disabled.
            t_file.WriteLine(Chr(Val(11 - psirpm.Value)))
        Catch

        End Try
        ' Per-cell and per-line exceptions are caught inside, so the writer is closed even when
        ' some cells fail.
        t_file.Close()
        t_file = Nothing
    End Sub

    Private Sub ApriFile(ByVal NomeFile As String, ByVal obj As Object, ByVal index As Integer, ByVal index2 As Integer, _
        ByVal SHIFTER As Integer)

        Dim i%, j%
        Dim xValueInt As Integer

        Dim t_file = New StreamReader(NomeFile)
        ' The first four lines are the header written by SalvaFile and are discarded.
        Dim rigadati As String = t_file.ReadLine
        rigadati = t_file.ReadLine
        rigadati = t_file.ReadLine
        rigadati = t_file.ReadLine
        Try
            For i = 0 To index2
                rigadati = t_file.ReadLine
                For j = 0 To index
                    Try
                        ' The stored codes carry a +128 offset, so subtracting 128 restores the
                        ' signed trim; code 255 is a "P" cell and stays 255. Each file line is one
                        ' grid column (the first IntMatrix index), and character j is row j. obj
                        ' holds the IntMatrix array reference, so these writes land in IntMatrix
                        ' itself.
                        xValueInt = IntX.myasc(Mid(rigadati, j + 1 + SHIFTER, 1))
                        obj(i, j) = xValueInt - IIf(xValueInt = 255, 0, 128)
                    Catch
                    End Try
                Next
            Next
        Catch
        End Try
        rigadati = t_file.ReadLine
        Try
            xValueInt = IntX.myasc(Mid(rigadati, 1, 1))
            ' A code below 11 means enabled, with value 11 - code. Setting Checked first fires
            ' irpmen_CheckedChanged, which raises Minimum to 1 and loads a value from IntX; the
            ' next line then overwrites that value with the one from the file.
            If xValueInt < 11 Then
                irpmen.Checked = True
                psirpm.Text = 11 - xValueInt
            Else
                ' Minimum is lowered before 0 is written, because a Minimum of 1 left by an
                ' earlier check would reject 0.
                psirpm.Minimum = 0
                psirpm.Text = 0
                irpmen.Checked = False
            End If

        Catch
        End Try


        t_file.Close()
        t_file = Nothing
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' The timer is stopped while the refresh runs and restarted at the end, so the next
        ' interval counts from the end of this tick rather than its start.
        Timer1.Stop()

        IntX.modalita = "RealTimeX"
        IntX.refreshdata2(True)
        RPM.Text = IntX.iniettore_benzina.rpm.valore

        MAP.Text = Format(IntX.pressione.map.valore / 100, "0.00")
        TJLAB.Text = Format(IntX.iniettore_benzina.apertura.valore / 10, "0.0")

        ' Shows the live trim with the same +128 offset removed that the file codes carry.
        Label3.Text = (IntX.iniettore_gas.IntegratoreRPMAP.valore - 128)

        Try
            ' Clearing the selection first leaves only the live cell highlighted. Column is the
            ' MAP cursor and row is 23 minus the RPM cursor, matching the bottom-up row headers.
            ' An out-of-range cursor throws and only skips the highlight.
            Mappa.ClearSelection()
            Dim tmap = IntX.iniettore_gas.CursoreIntegratoreMAP.valore
            Dim trpm = IntX.iniettore_gas.CursoreIntegratoreRPM.valore
            Mappa.Item(IntX.iniettore_gas.CursoreIntegratoreMAP.valore, 23 - IntX.iniettore_gas.CursoreIntegratoreRPM.valore).Selected = True
        Catch

        End Try
        Try
            ' The X marker sits at the MAP cursor shifted by 4.
            constantLine.Value = IntX.iniettore_gas.CursoreIntegratoreMAP.valore + 4
            constantLineH.Value = IntX.iniettore_gas.CursoreIntegratoreRPM.valore
        Catch

        End Try
        Timer1.Start()
    End Sub

    Private Sub Mappa_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mappa.MouseDown
        ' A left press stops live tracking, so Timer1 does not replace the user's selection while
        ' they select. Any other button resumes tracking.
        If e.Button = System.Windows.Forms.MouseButtons.Left Then
            Timer1.Enabled = False
        Else
            Timer1.Enabled = True
        End If
    End Sub

    Private Sub Mappa_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Mappa.MouseDoubleClick
        Timer1.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Enabled = False
        If IntX.SOURCE = "ECU" Then
            Timer1.Enabled = False
            MatrixRefByGrid()
            IntX.StartIntQuery("Writing Matrix Integrator..", 24)
            ' The grid is parsed into IntMatrix just before this call, so unvalidated edits are
            ' also sent.
            IntX.SetMatrixInt(IntMatrix)
            ' Uses the same 11 - Value encoding as the file format, so 0 becomes 11, which means
            ' disabled.
            IntX.iniettore_gas.PSIRPM.valore = 11 - (psirpm.Value)
            IntX.ScriviPSIRPM(IntX.iniettore_gas.PSIRPM.valore)
            IntX.attendinoev(50)
            IntX.send_comm(55)
            IntX.StopIntQuery()
            Timer1.Enabled = True
        Else
            IntX.iniettore_gas.PSIRPM.valore = 11 - (psirpm.Value)
            MatrixRefByGrid()
            ' Array assignment copies the reference. MatrixIntBK and IntMatrix share one array
            ' until Button3 replaces IntMatrix with a new one.
            Variabili_applicazione.MatrixIntBK = IntMatrix
            XLC.SalvaConfig(XLCViewer.TARGETFILE)
            XLCViewer.LoadXLC(XLCViewer.TARGETFILE)
        End If
        Me.Enabled = True
    End Sub

    Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        Me.Enabled = False
        Timer1.Enabled = False
        IntX.StartIntQuery("Reading Matrix Integrator..", 24)

        ' IntMatrix is replaced by the returned array rather than filled in place, so any other
        ' reference to the old array, such as MatrixIntBK, no longer follows the grid.
        IntMatrix = IntX.GetMatrixInt()
        GridRefByMatrix()
        ChartRefByMatrix()

        IntX.LeggiPSIRPM()
        Try
            Dim xValueInt As Integer = IntX.iniettore_gas.PSIRPM.valore
            ' Decoded as in ApriFile. Here Checked is set after the value, so
            ' irpmen_CheckedChanged recomputes the same 11 - code from IntX.
            If xValueInt < 11 Then
                psirpm.Text = 11 - xValueInt
                irpmen.Checked = True
            Else
                psirpm.Minimum = 0
                psirpm.Text = 0
                irpmen.Checked = False
            End If

        Catch
        End Try
        IntX.StopIntQuery()
        IntX.Visible = False
        Me.Enabled = True
        Timer1.Enabled = True
    End Sub

    Private Sub irpmen_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles irpmen.CheckedChanged
        ' The spinner is editable only while the option is checked. Unchecked forces Minimum and
        ' Value to 0, which encodes as 11 (disabled).
        psirpm.Enabled = irpmen.Checked
        If irpmen.Checked = False Then
            psirpm.Minimum = 0
            psirpm.Value = 0
        Else
            psirpm.Minimum = 1
            Try
                ' A stored code of 11 or more gives a value below the Minimum of 1, and assigning
                ' it throws. The Catch then falls back to 10, which encodes as 1.
                psirpm.Value = (11 - IntX.iniettore_gas.PSIRPM.valore)
            Catch
                psirpm.Value = 10
            End Try

        End If
    End Sub


End Class

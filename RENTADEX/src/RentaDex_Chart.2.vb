' Shows a gas base map as an editable grid of 25 rows by 10 columns and as a chart, or sets up a
' petrol map layout, chosen by tipo_grafico. Load reads the ECU setup, builds the layout, then
' builds the grid. Chart edits go to array_mappa_base_gas through aggiorna_mappabase_da_grafico,
' and aggiorna_griglia_da_mappabase then copies that array into the grid. The shared flag cvc is
' cleared while code fills controls and is set True afterwards, and grid refreshes run only when
' LOAD is False. Saving syncs the array from the chart, writes three text box values into bytes
' 251 to 253, and passes the array to SalvaFile.
Imports System.IO
Imports SysaVo.ChartFX

Partial Public Class RentaDex_Chart
    Inherits System.Windows.Forms.Form

    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TrackBar2 As System.Windows.Forms.TrackBar
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Column10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column7 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column9 As System.Windows.Forms.DataGridViewTextBoxColumn

    Private Sub RentaDex_Chart_Activated(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Activated

    End Sub

    ''' <summary>
    ''' Clicking empty form area clears the red selection in the grid.
    ''' </summary>
    Private Sub I6PCS_Chart_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles Me.Click
        Me.Mappa.ClearSelection()
    End Sub

    ''' <summary>
    ''' Sizes the grid to 25 rows by 10 columns, which is 250 cells for array indices 0 to 249
    ''' (index = row * 10 + column). Row headers give whole milliseconds and column headers give
    ''' tenths, so row 3, column 5 stands for 3.5 ms. Load calls it, and so does every
    ''' test_modalita.
    ''' </summary>
    Sub buildgrid()
        Dim x, y As Integer

        Mappa.RowCount = 25
        Mappa.ColumnCount = 10

        Mappa.DefaultCellStyle.SelectionBackColor = Color.Red
        Mappa.DefaultCellStyle.SelectionForeColor = Color.White
        Mappa.ColumnHeadersDefaultCellStyle.ForeColor = Color.Black
        Mappa.ColumnHeadersDefaultCellStyle.BackColor = Color.LightGray
        Mappa.RowHeadersDefaultCellStyle.ForeColor = Color.Black
        Mappa.RowHeadersDefaultCellStyle.BackColor = Color.LightGray

        ' 65 pixels leaves room for the widest header, "24 ms".
        Mappa.RowHeadersWidth = 65
        x = 0
        y = 0

        For x = 0 To 24
            Mappa.Rows(x).HeaderCell.Value = CStr(x) + " ms"
        Next

        For y = 0 To 9
            Mappa.Columns(y).Width = 29
            Mappa.Columns(y).HeaderText = CStr(y)
            ' Sorting is off so rows cannot be reordered, which would break the
            ' row-to-milliseconds mapping that the fill loops rely on.
            Mappa.Columns(y).SortMode = DataGridViewColumnSortMode.NotSortable
        Next

    End Sub

    Private Sub I6PCS_Chart_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
    Handles Me.FormClosing

        ' Closing turns the monitor's Timer1 back on if its checkbox is ticked. For the XLC source
        ' it also reopens the map file in the viewer.
        If RentaDex_RTMonitor.CheckBox10.Checked Then
            RentaDex_RTMonitor.Timer1.Enabled = True
        End If

        If IntX.SOURCE = "XLC" Then
            Call XLC.Apri_Sola_Mappa(XLCViewer.TARGETFILE)
        End If

    End Sub

    Private Sub I6PCS_Chart_Load(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles MyBase.Load

        Dim tmp As Integer
        Dim tipo_layout As String

        Me.load_frame.BringToFront()
        cvc = False

        ' For the XLC source, Button1 shows the OK image and Button2 is hidden.
        If IntX.SOURCE = "XLC" Then
            Me.Button1.Image = My.Resources.grafica_bottoni.OK
            Me.Button2.Visible = False
        End If

        Me.Icon = VarApp.Icon

        If VarApp.versione = "NITRO OXID" Then
            Me.load_frame.BackColor = Color.MidnightBlue
        End If

        Me.Text = VarApp.nome_applicazione + "- Custom table"

        If VarApp.versione = "Daldania" Then
            Me.TextBox5.Enabled = True
            Me.TextBox11.Enabled = True
        End If

        If IntX.SOURCE = "ECU" Then
            ' Reads the map edit point from the ECU only when the ECU is the source.
            Call IntX.LeggiMapEditPoint()
        End If

        tipo_layout = tipo_grafico

        ' Values other than the two known layouts leave the form in its designer state.
        Select Case tipo_layout
            Case "mappa_base"
                dg.Visible = False
                Call layout_mappabase()
                Me.Text = VarApp.nome_applicazione + versioneapplicazione + " - Gas BaseMap from " + IntX.ECU.identita.valore
            Case "mappa_benzina"
                dg.Visible = True
                Call layout_mappabenzina()
        End Select

        ' Runs for both layouts. The base layout already built the grid in test_modalita. This
        ' call makes sure the grid also exists for the petrol layout.
        Call buildgrid()

        ' The chart starts with no values and hidden.
        Chart1.NValues = 0


        Me.Chart1.Visible = False

        Me.Timer1.Start()

        Me.LogoBox.Image = VarApp.LogoProd.Image
        IntX.modalita = "Idle"

        If IntX.SOURCE = "ECU" Then
            Call IntX.LeggiSetupIniettoreGas()
        End If
        Call IntX.LeggiSetupCanali()
        Call IntX.LeggiSetupCalibratura()

        If PASSMAP = False Then

            ' A Tinj_Minimo of 255 makes TextBox7 show 0. Otherwise Tinj_Reg is in tenths, so 35
            ' shows 3.5.
            If IntX.iniettore_benzina.Tinj_Minimo.valore = 255 Then
                TextBox7.Text = "0"
            Else
                TextBox7.Text = CStr(IntX.iniettore_benzina.Tinj_Reg.valore / 10)
            End If

            ' Also stored in tenths, so 12 shows 1.2. SaveFile_FileOk multiplies TextBox5 and
            ' TextBox7 by 10 again for bytes 251 and 252.
            TextBox5.Text = CStr(IntX.iniettore_gas.RispApertura.valore / 10)
            tmp = IntX.iniettore_benzina.XPtres.valore

        End If

        Call Languages.RefreshForm(Me, Me.ToolTip1)

        Mappa.EditMode = DataGridViewEditMode.EditOnEnter

        ' Clearing LOAD lets aggiorna_griglia_da_mappabase fill the grid on later calls. Setting
        ' cvc turns refreshes on radio-button change back on.
        LOAD = False
        cvc = True

    End Sub

    ''' <summary>
    ''' Adds 32 string columns named 250, 500 and so on up to 8000, plus 8 blank rows, to the shared
    ''' Dt. Adding a column name that is already present makes DataTable throw, so it may run only
    ''' once per Dt.
    ''' </summary>
    Function LoadAddress() As DataTable

        Dim x As Integer
        Dim nr As DataRow

        Dt.DefaultView.AllowNew = False
        Dt.DefaultView.AllowEdit = True
        Dt.DefaultView.AllowDelete = False

        For x = 0 To 31
            Call addcol(CStr(250 * (x + 1)))
        Next

        For x = 0 To 7
            nr = Dt.NewRow()
            Dt.Rows.Add(nr)
        Next

        Return Dt

    End Function

    ''' <summary>
    ''' Binds dg to the table, narrows each column to 29 pixels and then sets all 8 x 32 cells to 0.
    ''' The columns are strings, so each cell holds the text "0".
    ''' </summary>
    Friend Sub makedg()

        Dim x1, y1 As Int16

        dg.DataSource = LoadAddress()

        For x1 = 0 To 31
            dg.Columns(x1).Width = 29
        Next

        dg.Columns(0).DefaultCellStyle.ForeColor = Color.DarkBlue

        dg.DefaultCellStyle.SelectionBackColor = Color.Red
        dg.DefaultCellStyle.SelectionForeColor = Color.WhiteSmoke

        x1 = 0
        y1 = 0

        For y1 = 0 To 7
            For x1 = 0 To 31
                Dt.Rows(y1)(x1) = 0
            Next
        Next
    End Sub
    ''' <summary>
    ''' Keeps the new column in the shared Dc field as well as appending it to Dt.
    ''' </summary>
    Friend Sub addcol(ByVal nome As String)
        Dc = New DataColumn(nome)
        Dc.DataType = GetType(String)
        Dt.Columns.Add(Dc)
    End Sub

    ''' <summary>
    ''' Sets up the gas base map chart with three series, all hidden, and an X range of 0 to 25. It
    ''' ends with test_modalita, which sets the Y range for the chosen mode and fills the chart and
    ''' the grid.
    ''' </summary>
    Private Sub layout_mappabase()

        RadioButton1.Text = Languages.GetWord("Absolute")
        RadioButton2.Text = Languages.GetWord("Relative")

        ' Selects absolute mode before test_modalita reads RadioButton1.
        RadioButton1.Checked = True

        Chart1.Chart3D = False

        Chart1.NSeries = 3
        Chart1.LineWidth = 3

        Chart1.AxisY.Title.Text = Languages.GetWord("Gas")
        Chart1.AxisY.LabelValue = 1
        Chart1.AxisY.LabelsFormat.Decimals = 1
        Chart1.AxisY.Max = 35
        Chart1.AxisY.Step = 1
        Chart1.AxisY.ScaleUnit = 1

        Chart1.AxisX.Title.Text = Languages.GetWord("Petrol")
        Chart1.AxisX.LabelValue = 10
        Chart1.AxisX.FirstLabel = 0
        Chart1.AxisX.LabelsFormat.Decimals = 0
        Chart1.InsideColor = Color.WhiteSmoke
        Chart1.AxisX.Step = 10
        Chart1.AxisX.ScaleUnit = 100


        Chart1.Series(0).Legend = Languages.GetWord("Gas")
        Chart1.Series(0).Color = Color.Blue
        Chart1.Series(1).Legend = Languages.GetWord("Petrol")
        Chart1.Series(1).Color = Color.Red
        Chart1.Series(2).Color = Color.LightSkyBlue
        Chart1.Series(2).MarkerShape = MarkerShape.None

        Chart1.Series(0).Visible = False
        Chart1.Series(1).Visible = False
        Chart1.Series(2).Visible = False

        Chart1.HorizontalScroll.Enabled = True
        Chart1.AxisX.Min = 0
        Chart1.AxisX.Max = 25
        Chart1.NValues = 1
        Chart1.AxisX.Visible = False
        Chart1.AxisY.Visible = False
        Chart1.DataEditorObj.XValuesAsHeaders = True
        Chart1.DataEditorObj.HideXValues = True

        Chart1.Update()
        Chart1.Refresh()

        Call test_modalita()

    End Sub

    ''' <summary>
    ''' Hides GroupBox1, shows GroupBox7 and labels 16 rows from the bottom up. u = 0 gives row 15
    ''' the label "0.20 " and u = 15 gives row 0 the label "0.95 ".
    ''' </summary>
    Sub layout_mappabenzina()

        GroupBox1.Visible = False
        GroupBox7.Visible = True
        DataGridView1.RowCount = 16

        Dim u As Integer = 0

        For u = 0 To 15
            DataGridView1.Rows(15 - u).HeaderCell.Value = Format(0.2 + u * 0.05, "0.00") + " "
        Next
    End Sub

    ''' <summary>
    ''' Absolute mode shows Y from 0 to 35. Relative mode shows Y from -15 to 15, which holds the
    ''' whole stored offset range: byte 0 gives -12.7 and byte 255 gives 12.8. Any exception from
    ''' the chart or grid updates is swallowed. cvc comes back True only when
    ''' aggiorna_griglia_da_mappabase runs with LOAD False.
    ''' </summary>
    Sub test_modalita()

        cvc = False

        Try

            If RadioButton1.Checked = True Then

                Chart1.Gallery = Gallery.Curve
                Chart1.AxisY.Min = 0
                Chart1.AxisY.Max = 35
                Chart1.Series(0).Visible = False
                Chart1.Series(1).Visible = False
                Chart1.Series(2).Visible = False
                Chart1.Refresh()
                Call Me.buildgrid()
            Else

                Chart1.Gallery = Gallery.Curve
                Chart1.AxisY.Min = -15
                Chart1.AxisY.Max = 15
                Chart1.Series(0).Visible = False
                Chart1.Series(1).Visible = False
                Chart1.Series(2).Visible = False
                Chart1.Refresh()
                Call Me.buildgrid()
            End If

            Call aggiorna_grafico_da_mappabase()
            Call aggiorna_griglia_da_mappabase()

        Catch ex As Exception

        End Try


    End Sub

    ''' <summary>
    ''' A user edit on the chart goes into the array first, then into the grid, so both views stay
    ''' the same.
    ''' </summary>
    Private Sub Chart1_DataChangedByUser(ByVal sender As Object, ByVal e As SysaVo.ChartFX.PointLabelEventArgs) _
    Handles Chart1.DataChangedByUser
        Call aggiorna_mappabase_da_grafico()
        Call aggiorna_griglia_da_mappabase()
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles RadioButton1.CheckedChanged

        ' Only this radio button is handled. Its event fires both when it is checked and when it
        ' is unchecked, so every mode switch comes through here.
        If cvc = True Then
            Call basemapdata_refresh()
        End If

        Call test_modalita()

    End Sub

    ''' <summary>
    ''' The layout picks the folder. M3IMP in TextBox6 switches the base map filter to assembly
    ''' files. The GetFiles listing works as an existence probe: if it throws, MkDir creates the
    ''' folder. The Finally block shows the dialog either way.
    ''' </summary>
    Private Sub OpenFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles OpenFileButton.Click

        Dim ftarget As String()
        Dim tipo_layout As String
        Dim files As String()

        tipo_layout = tipo_grafico

        Select Case tipo_layout
            Case "mappa_base"

                Try

                    If TextBox6.Text = "M3IMP" Then
                        ftarget = Directory.GetFiles(basemap_path, "*.asm")
                    Else
                        ftarget = Directory.GetFiles(basemap_path, "*.dbm")
                    End If
                Catch
                    MkDir(basemap_path)
                Finally

                    If TextBox6.Text = "M3IMP" Then
                        OpenFile.Filter = "Assembly Files (*.asm)|*.asm"
                    Else
                        OpenFile.Filter = "Gas Base Map Files (*.dbm)|*.dbm"
                    End If
                    OpenFile.CheckPathExists = True
                    OpenFile.InitialDirectory = basemap_path
                    OpenFile.ShowDialog()

                End Try

            Case "mappa_benzina"
                Try
                    files = Directory.GetFiles(petmap_path, "*.dpm")
                Catch
                    MkDir(petmap_path)
                Finally
                    OpenFile.Filter = "Petrol Map Files (*.dpm)|*.dpm"
                    OpenFile.InitialDirectory = petmap_path
                    OpenFile.ShowDialog()
                End Try

        End Select

    End Sub

    ''' <summary>
    ''' Copies the chart into the map array before the dialog, so what is saved matches the chart.
    ''' It uses the same folder probe as opening. For an unknown layout the dialog opens with its
    ''' previous filter.
    ''' </summary>
    Private Sub SaveFileButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles SaveFileButton.Click

        Dim ftarget As String()
        Dim tipo_layout As String

        tipo_layout = tipo_grafico

        Select Case tipo_layout
            Case "mappa_base"
                Call aggiorna_mappabase_da_grafico()
                Try
                    ftarget = Directory.GetFiles(basemap_path, "*.dbm")
                Catch
                    MkDir(basemap_path)
                Finally
                    SaveFile.Filter = "Gas Base Map Files (*.dbm)|*.dbm"
                    SaveFile.InitialDirectory = basemap_path
                End Try

            Case "mappa_benzina"
                Call aggiorna_mappabenzina_da_grafico()
                Try
                    ftarget = Directory.GetFiles(petmap_path, "*.dpm")
                Catch
                    MkDir(petmap_path)
                Finally
                    SaveFile.Filter = "Petrol Map Files (*.dpm)|*.dpm"
                    SaveFile.InitialDirectory = petmap_path
                End Try
        End Select

        SaveFile.ShowDialog()

    End Sub

    ''' <summary>
    ''' Stores the three text boxes in tenths, so "3.5" in TextBox7 becomes 35 in byte 252, then
    ''' saves. A failed conversion or save shows the message. The title is updated with the file
    ''' name in every case, and the petrol case writes nothing here.
    ''' </summary>
    Private Sub SaveFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) _
    Handles SaveFile.FileOk

        Select Case tipo_grafico

            Case "mappa_base"


                Try
                    IntX.array_mappa_base_gas(251) = Val(TextBox5.Text * 10)
                    IntX.array_mappa_base_gas(252) = Val(TextBox7.Text * 10)
                    IntX.array_mappa_base_gas(253) = Val(TextBox11.Text * 10)
                    Call SalvaFile(SaveFile.FileName, IntX.array_mappa_base_gas, 253, 0, 0)

                Catch
                    MsgBox("Error during save file process. Please check parameters.", MsgBoxStyle.Critical)
                End Try
            Case "mappa_benzina"

        End Select

        Me.Text = VarApp.nome_applicazione + "-" + SaveFile.FileName

    End Sub

    ''' <summary>
    ''' Fills the 250 grid cells from array_mappa_base_gas. Relative mode shows each byte as an
    ''' offset, and absolute mode adds that cell's petrol time. It does nothing while LOAD is True.
    ''' </summary>
    Friend Sub aggiorna_griglia_da_mappabase()

        Dim x As Integer
        Dim y As Integer
        Dim y1 As Integer
        Dim tmp As Object
        Dim tmp1 As Object
        Dim aggiorna_griglia As Boolean = True

        If LOAD = False Then

            ' Cleared so that handlers reacting to programmatic changes can tell them apart from
            ' user edits.
            cvc = False

            If RadioButton1.Checked = False Then

                For x = 0 To 24
                    For y = 0 To 9
                        ' In relative mode each cell has its own Try, so one bad value is skipped
                        ' and the rest are still filled.
                        Try
                            y1 = x * 10 + y
                            ' Stored bytes carry a 127 offset in tenths: 147 gives +2.0 and 107
                            ' gives -2.0.
                            tmp = (IntX.array_mappa_base_gas(y1) - 127) / 10
                            tmp1 = tmp

                            If tmp1 < 0 Then
                                tmp1 = 0
                            End If

                            Mappa.Rows(x).Cells(y).Value = Format(Val(tmp), "0.0")

                        Catch ex As Exception

                        End Try
                    Next
                Next
                Mappa.Refresh()
            ElseIf RadioButton1.Checked = aggiorna_griglia Then


                ' The absolute loop has no Try, so an error goes up to the caller. test_modalita
                ' catches it there.
                For x = 0 To 24
                    For y = 0 To 9
                        y1 = x * 10 + y
                        tmp = (IntX.array_mappa_base_gas(y1) - 127) / 10
                        ' Absolute value = petrol ms of the cell + relative offset. Row 3, column
                        ' 5 (index 35) with byte 147 gives 3.5 + 2.0 = 5.5.
                        tmp1 = y1 / 10 + tmp

                        ' Negative totals are shown as 0.0. Index 2 (0.2 ms) with byte 100 gives
                        ' 0.2 - 2.7 = -2.5, so it shows 0.0.
                        If tmp1 < 0 Then tmp1 = 0
                        Mappa.Rows(x).Cells(y).Value = Format(Val(tmp1), "0.0")
                    Next
                Next

                Mappa.Refresh()

            End If

            ' cvc is restored only here, inside the LOAD check.
            cvc = True

        End If

    End Sub

End Class

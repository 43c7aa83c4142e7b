Imports System.ComponentModel
Imports System.IO

''' <summary>
''' The gas base map editor (RentaDex_Chart) and the trim matrix (MatrixIntFrm / MatrixTrim): the
''' unit, the grid, the chart and the files show one map.
''' </summary>
Public Class MapTests
    Implements IDisposable

    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly sorgente As String
    ' The unit's memory: the writes change the maps (banks 5 and 85, 96-98) and the switch state.
    Private ReadOnly memoria As Byte()()
    Private ReadOnly file As String = Path.Combine(Ambiente.Cartella, "prova" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Simulatore.Connetti()
        sorgente = Unita.SOURCE
        memoria = Simulatore.Memoria()
        Variabili_applicazione.tipo_grafico = "mappa_base"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ripristina(memoria)
        Unita.SOURCE = sorgente
        Unita.modalita = "Idle"
        Threading.Thread.CurrentThread.CurrentCulture = cultura
    End Sub

    Private Shared Function Editor() As RentaDex_Chart
        Dim f As New RentaDex_Chart
        f.Show()
        Assert.True(Attendi(Function() Not f.load_frame.Visible AndAlso f.Button1.Enabled, 60))
        Return f
    End Function

    ''' <summary>Grid cell and chart point n show the byte as petrol time plus (byte - 127) tenths.</summary>
    Private Shared Sub MostraValore(ByVal f As RentaDex_Chart, ByVal n As Integer, ByVal b As Byte)
        Dim atteso As Double = Math.Max(0, n / 10 + (b - 127) / 10)
        Assert.Equal(Format(atteso, "0.0"), f.Mappa.Rows(n \ 10).Cells(n Mod 10).Value)
        Assert.Equal(n / 10 + (b - 127) / 10, f.Chart1.Value(0, n), 6)
    End Sub

    <Fact>
    Public Sub BaseMapReadFromTheUnitEditedInTheGridAndWrittenBack()
        Scrivi(5, 0, Enumerable.Range(0, 251).Select(Function(i) CByte(120 + i Mod 15)).ToArray())
        Dim f As RentaDex_Chart = Editor()
        Try
            MostraValore(f, 37, 120 + 37 Mod 15)
            f.Mappa.Rows(3).Cells(4).Value = "9,9"
            MostraValore(f, 34, 127 + 99 - 34)
            f.Button1.PerformClick()
            Assert.Equal(127 + 99 - 34, CInt(Leggi(5, 34)(0)))
            Assert.Equal(CByte(120 + 35 Mod 15), Leggi(5, 35)(0))
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>Saved and opened back on an .xlc source: map bytes and the three setup values (251-253).</summary>
    <Fact>
    Public Sub DbmFileKeepsTheMapAndTheSetupValues()
        Unita.SOURCE = "XLC"
        Dim dati As Byte() = Enumerable.Range(0, 251).Select(Function(i) CByte((i * 37 + 13) Mod 256)).ToArray()
        Array.Copy(dati, Unita.array_mappa_base_gas, 251)
        Dim f As RentaDex_Chart = Editor()
        Try
            f.TextBox5.Text = "2,5" : f.TextBox7.Text = "1,5" : f.TextBox11.Text = "1,2"
            f.SaveFile.FileName = file & ".dbm"
            Gestore(f, "SaveFile_FileOk", New CancelEventArgs())
            Array.Clear(Unita.array_mappa_base_gas, 0, 271)
            f.OpenFile.FileName = file & ".dbm"
            Gestore(f, "OpenFile_FileOk", New CancelEventArgs())
            Assert.Equal(dati, Unita.array_mappa_base_gas.Take(251).ToArray())
            Assert.Equal({"2,5", "1,5", "1,2"}, {f.TextBox5.Text, f.TextBox7.Text, f.TextBox11.Text})
            For Each n As Integer In {0, 4, 129, 249}
                MostraValore(f, n, dati(n))
            Next
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The function box (Button9), absolute mode: with no selection a value is capped at 12,7 above
    ''' each cell (byte 254) and one under the minimum (0,1) is raised to it with one message; a
    ''' relative value or percentage on the selected petrol range stays within 255; with the box
    ''' empty, a line from petrol 2 (gas 2) to petrol 3 (gas 4) starts and ends on those points.
    ''' </summary>
    <Fact>
    Public Sub FunctionBoxKeepsTheMapInItsRange()
        Dim f As RentaDex_Chart = Editor()
        Dim mappa As Byte() = Unita.array_mappa_base_gas
        Try
            f.Mappa.ClearSelection()
            f.pet_start.Text = "" : f.pet_stop.Text = ""
            f.TextBox6.Text = "30"
            Assert.Equal(0, Messaggi(Sub() f.Button9.PerformClick()))
            Assert.Equal({254, 177}, {CInt(mappa(0)), CInt(mappa(250))})
            f.TextBox6.Text = "0,04"
            Assert.Equal(1, Messaggi(Sub() f.Button9.PerformClick()))
            Assert.Equal({128, 127, 123}, {CInt(mappa(0)), CInt(mappa(1)), CInt(mappa(5))})

            For n As Integer = 20 To 30
                mappa(n) = 250
            Next
            f.Mappa.Rows(2).Cells(0).Selected = True
            f.Mappa.Rows(3).Cells(0).Selected = True
            f.pet_start.Text = "2" : f.pet_stop.Text = "3"
            f.TextBox6.Text = "+1"
            Assert.Equal(0, Messaggi(Sub() f.Button9.PerformClick()))
            Assert.Equal({255, 255, 127}, {CInt(mappa(20)), CInt(mappa(30)), CInt(mappa(1))})
            mappa(30) = 100
            f.TextBox6.Text = "+50%"
            Assert.Equal(0, Messaggi(Sub() f.Button9.PerformClick()))
            Assert.Equal({255, 115}, {CInt(mappa(20)), CInt(mappa(30))})

            f.TextBox6.Text = "" : f.gas_start.Text = "2" : f.gas_stop.Text = "4"
            f.Button9.PerformClick()
            Assert.Equal({127, 132, 137}, {CInt(mappa(20)), CInt(mappa(25)), CInt(mappa(30))})
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The step fields compare as numbers (10 is not under 9); a slider box left with text that is
    ''' no step keeps its slider following later values; an offset-mode cell that is no number
    ''' shows 0,0 with a message and stores 129.
    ''' </summary>
    <Fact>
    Public Sub StepFieldsSlidersAndBadCellsKeepTheEditorWorking()
        Dim f As RentaDex_Chart = Editor()
        Try
            f.TextBox7.Text = "10" : f.TextBox11.Text = "9" : f.TextBox5.Text = "12"
            Gestore(f, "TextBox7_LostFocus", EventArgs.Empty)
            Assert.Equal({"10", "9", "12"}, {f.TextBox7.Text, f.TextBox11.Text, f.TextBox5.Text})

            f.TextBox12.Text = "x" : f.TextBox12.Text = "-13"
            f.TextBox13.Text = "x" : f.TextBox13.Text = "7"
            Assert.Equal({-13, 7}, {f.TrackBar1.Value, f.TrackBar2.Value})

            f.RadioButton2.Checked = True
            f.Mappa.Rows(0).Cells(0).Value = "0,0"
            Assert.Equal(1, Messaggi(Sub() f.Mappa.Rows(0).Cells(1).Value = "x"))
            Assert.Equal({127, 129}, {CInt(Unita.array_mappa_base_gas(0)), CInt(Unita.array_mappa_base_gas(1))})
            Assert.Equal("0,0", f.Mappa.Rows(0).Cells(1).Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    Private Shared Function Matrice() As MatrixIntFrm
        Dim f As New MatrixIntFrm
        f.Show()
        Gestore(f.MatrixTrim1, "Mappa_MouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Return f
    End Function

    ''' <summary>Trims -50..50 and "P" cells (255) survive a .dmi save and open, after a zeroing.</summary>
    <Fact>
    Public Sub DmiFileKeepsTrimsAndPCells()
        Dim f As MatrixIntFrm = Matrice()
        Dim m As MatrixTrim = f.MatrixTrim1
        Try
            Dim dati(23, 23) As Integer
            For i As Integer = 0 To 575
                dati(i \ 24, i Mod 24) = If(i Mod 97 = 5, 255, (i * 7) Mod 101 - 50)
            Next
            Array.Copy(dati, m.IntMatrix, 576)
            m.SaveFile.FileName = file & ".dmi"
            Gestore(m, "SaveFile_FileOk", New CancelEventArgs())
            m.Button2.PerformClick()
            Assert.All(m.IntMatrix.Cast(Of Integer)(), Sub(v) Assert.Equal(0, v))
            m.OpenFile.FileName = file & ".dmi"
            Gestore(m, "OpenFile_FileOk", New CancelEventArgs())
            Assert.Equal(dati, m.IntMatrix)
            Assert.Equal("P", m.Mappa.Item(0, 5).Value)
        Finally
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' A value entered for a selection fills every selected cell, clamped to 50; the write puts the
    ''' matrix in the unit (MAP column c from bank 96 + c * 24 on, RPM rows mirrored, + 128).
    ''' </summary>
    <Fact>
    Public Sub FillSetsTheSelectedCellsClampedTo50()
        Dim f As MatrixIntFrm = Matrice()
        Dim m As MatrixTrim = f.MatrixTrim1
        Dim dialogo As ParInputFrm = Global.RENTADEX.My.MyProject.Forms.ParInputFrm
        Dim t As New Timer With {.Interval = 100}
        AddHandler t.Tick, Sub()
                               If Not dialogo.Visible Then Return
                               t.Stop()
                               dialogo.TextBox1.Text = "80"
                               Gestore(dialogo, "TextBox1_KeyPress", New KeyPressEventArgs(ChrW(13)), dialogo.TextBox1)
                           End Sub
        Try
            m.Button2.PerformClick()
            m.Mappa.ClearSelection()
            For i As Integer = 0 To 3
                m.Mappa.Item(3 + i Mod 2, 5 + i \ 2).Selected = True
            Next
            t.Start()
            Gestore(m, "Mappa_MouseClick", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
            Assert.Equal({50, 50, 50, 50, 0}, {m.IntMatrix(3, 5), m.IntMatrix(4, 5), m.IntMatrix(3, 6), m.IntMatrix(4, 6), m.IntMatrix(5, 5)})
            Assert.Equal(50, m.Mappa.Item(4, 6).Value)
            m.Button1.PerformClick()
            Assert.Equal({128, 178, 178, 128}, Leggi(96, 3 * 24 + 16, 4).Select(Function(v) CInt(v)))
        Finally
            t.Dispose()
            f.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The injection curve editor: Sample adds a row of live values and Clear empties the list; the
    ''' point-0, trim-0 and Complemento bars each rebuild the map it writes to bank 5; its button
    ''' closes it.
    ''' </summary>
    <Fact>
    Public Sub CurveEditorSamplesAndItsBarsRewriteTheMap()
        Dim f As New RentaDex_InjCurveEditor
        Try
            f.Show()
            Solleva(f.Button8, "Click", EventArgs.Empty)
            Solleva(f.Button8, "Click", EventArgs.Empty)
            Assert.Equal(2, f.POINTGRID.RowCount)
            Solleva(f.Button9, "Click", EventArgs.Empty)
            Assert.Equal(0, f.POINTGRID.RowCount)
            For Each barra As HScrollBar In {f.S0, f.ST0, f.SCOMP}
                Dim prima As Byte() = Leggi(5, 0, 251)
                barra.Value += 10
                Solleva(barra, "Scroll", New ScrollEventArgs(ScrollEventType.SmallIncrement, barra.Value))
                Assert.True(Attendi(Function() Not Leggi(5, 0, 251).SequenceEqual(prima), 30), barra.Name)
            Next
            Solleva(f.Button4, "Click", EventArgs.Empty)
            Assert.False(f.Visible)
        Finally
            f.Dispose()
        End Try
    End Sub

End Class

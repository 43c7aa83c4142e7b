Imports System.IO

''' <summary>
''' Auto-calibration (I6PCS_Acquisizione), injector emulator (InjEmultorPanel) and production test
''' panel (TestPanel) against the ECU simulator. Each test puts back the unit's memory it changes.
''' </summary>
Public Class CalibrationTests
    Implements IDisposable

    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly memoria As Byte()()
    Private ReadOnly modalita As String

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Simulatore.Connetti()
        memoria = Simulatore.Memoria()
        modalita = Unita.modalita
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Ripristina(memoria)
        Unita.modalita = modalita
        Threading.Thread.CurrentThread.CurrentCulture = cultura
    End Sub

    ''' <summary>
    ''' Start runs every step on the live values set in the unit (idle, then cruise, then idle on gas);
    ''' Accept stores: the unit gets the calibration times, the new map and its integrators back on.
    ''' </summary>
    <Fact>
    Public Sub CalibrationRunsTheStepsAndStoresTheResultInTheUnit()
        Dim conteggi As Integer() = {AcquisizBenzMinNScan, RegStab, CalGasRegNScanCorr, CalGasMinNScanCorr, tunewaittime}
        AcquisizBenzMinNScan = 5 : RegStab = 1 : CalGasRegNScanCorr = 5 : CalGasMinNScanCorr = 5 : tunewaittime = 0
        Dim f As I6PCS_Acquisizione = Global.RENTADEX.My.MyProject.Forms.I6PCS_Acquisizione
        Try
            Scrivi(0, 128, &H52, 3) : Scrivi(0, 246, 32) : Scrivi(1, 8, 45) : Scrivi(0, 225, 45)
            f.Show()
            f.Button1.PerformClick()
            Assert.True(Attendi(Function() f.L13.Text <> "", 60))
            Scrivi(0, 128, &HC4, 9) : Scrivi(0, 246, 25)
            Assert.True(Attendi(Function() f.L33.Text <> "", 90))
            Scrivi(0, 128, &H52, 3) : Scrivi(0, 246, 32)
            Assert.True(Attendi(Function() f.Button3.Visible, 60))
            Assert.Contains("4,2 ms", f.L42.Text)
            f.Button3.PerformClick()
            Assert.True(Attendi(Function() f.Button4.Visible, 60))

            Assert.Equal(New Byte() {32, 25}, Leggi(48, 76, 2))
            Assert.Equal(CByte(127), Leggi(5, 250)(0))
            Assert.Equal(CByte(0), Leggi(3, 57)(0))
        Finally
            f.Close()
            AcquisizBenzMinNScan = conteggi(0) : RegStab = conteggi(1) : CalGasRegNScanCorr = conteggi(2)
            CalGasMinNScanCorr = conteggi(3) : tunewaittime = conteggi(4)
        End Try
    End Sub

    ''' <summary>
    ''' A CSV the real-time monitor exports, opened and played, drives TON, TOFF and MAP; stopped, the
    ''' sliders do.
    ''' </summary>
    <Fact>
    Public Sub ReplayedCsvRowReachesTheUnit()
        Dim csv As String = Path.Combine(Ambiente.Cartella, "replay.csv")
        Dim riga As Object() = {"10:00.00", "gas", "3000", "0,6", "4,5"}
        DataloggerOutput.Export_as_csv(csv, New ArrayList From {riga, riga, riga}, 8,
            New ArrayList From {Languages.GetWord("rpm"), Languages.GetWord("MAP"), Languages.GetWord("PetTime")}, 3)
        Dim p As InjEmultorPanel = Global.RENTADEX.My.MyProject.Forms.InjEmultorPanel
        Try
            p.Show()
            p.OpenFile.FileName = csv
            Gestore(p, "OpenFile_FileOk", New ComponentModel.CancelEventArgs(), p.OpenFile)
            p.Button3.PerformClick()
            ' TON 4,5 ms; TOFF 1200000 / 3000 rpm / 4 channels = 100 (high byte sent one up); MAP 0,6 bar.
            Assert.True(Attendi(Function() Leggi(3, 89, 4).SequenceEqual(New Byte() {45, 100, 1, 205}), 30))
            ' Stopped, the rpm slider writes its own rpm: 2000 gives TOFF 150 (high byte 0 sent as 1).
            p.Button3.PerformClick()
            p.TrackBar1.Value = 10
            p.TrackBar1.Value = 20
            Assert.True(Attendi(Function() Leggi(3, 90, 2).SequenceEqual(New Byte() {150, 1}), 30))
        Finally
            p.Timer1.Enabled = False
            p.Timer2.Enabled = False
            p.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' The test sequence fails on a value out of its limits and writes a Fail log; with the value
    ''' back it passes, identifies the unit and writes a Collaudo log (Test\ECU\year month).
    ''' </summary>
    <Fact>
    Public Sub TestSequenceFailsAndPassesAgainstTheLimits()
        Dim cartella As String = Global.RENTADEX.My.Application.Info.DirectoryPath
        Dim scheda As String = Path.Combine(cartella, VarApp.nome_applicazione & ".tst")
        Dim registro As String = Path.Combine(cartella, "Test", "ECU", Now.Year & " " & Now.Month)
        If Directory.Exists(Path.Combine(cartella, "Test")) Then Directory.Delete(Path.Combine(cartella, "Test"), True)
        Dim principale As String = maindir
        maindir = Ambiente.Cartella & "\"
        Directory.CreateDirectory(Path.Combine(Ambiente.Cartella, "Defaults"))
        ' Limits min/max of the 14 saved rows (battery 12-15 V), tester, code with this month's letter.
        Dim limiti As New List(Of String) From {"12", "15"}
        limiti.AddRange(Enumerable.Range(0, 26).Select(Function(i) If(i Mod 2 = 0, "0", "100000")))
        File.WriteAllLines(scheda, {"", "", "", ""}.Concat(limiti).Concat({"BANCO", "IMP8XXXX" & "ABCDEFGHILMN"(Now.Month - 1) & "26-", "0", "0", "False", "False", "0", "False"}))
        Dim t As TestPanel = Global.RENTADEX.My.MyProject.Forms.TestPanel
        Try
            t.Show()
            t.Timer2.Interval = 40
            Scrivi(0, 208, &H28, &H23)
            Assert.True(Attendi(Function() CStr(t.DataGridView1.Rows(0).Cells(1).Value).StartsWith("9"), 30))
            t.Button2.PerformClick()
            Assert.True(Attendi(Function() t.Label7.Text = "Fail!", 30))
            Assert.Single(Directory.GetFiles(registro, "Fail *.txt"))

            Scrivi(0, 208, &HE8, &H35)
            Assert.True(Attendi(Function() CStr(t.DataGridView1.Rows(0).Cells(1).Value).StartsWith("13"), 30))
            t.Button2.PerformClick()
            Assert.True(Attendi(Function() t.Label7.Text = "Pass!", 30))
            Assert.Single(Directory.GetFiles(registro, "Collaudo *.txt"))
            Assert.Equal(t.TextBox7.Text & t.TextBox8.Text, Text.Encoding.ASCII.GetString(Leggi(51, 32, 16)).TrimEnd())
        Finally
            t.Close()
            maindir = principale
            File.Delete(scheda)
            If Directory.Exists(Path.Combine(cartella, "Test")) Then Directory.Delete(Path.Combine(cartella, "Test"), True)
        End Try
    End Sub

End Class

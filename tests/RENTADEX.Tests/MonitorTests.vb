Imports System.ComponentModel
Imports System.IO

''' <summary>
''' The real-time monitor (RentaDex_RTMonitor) against the ECU simulator: it starts monitoring on
''' opening when the link is up (CheckBox10), shows what the unit holds and logs it (CheckBox9).
''' </summary>
Public Class MonitorTests
    Implements IDisposable

    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly cartellaLog As String = Variabili_applicazione.xlslog_path
    ' The unit's memory: the tests change rpm, integrators, pressure, MAP and the switch state.
    Private ReadOnly memoria As Byte()()
    Private ReadOnly monitor As RentaDex_RTMonitor

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        Simulatore.Connetti()
        memoria = Simulatore.Memoria()
        monitor = Global.RENTADEX.My.MyProject.Forms.RentaDex_RTMonitor
        monitor.Show()
        Assert.True(monitor.CheckBox10.Checked)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        monitor.Close()
        Ripristina(memoria)
        Variabili_applicazione.xlslog_path = cartellaLog
        Threading.Thread.CurrentThread.CurrentCulture = cultura
    End Sub

    ''' <summary>Shows the series of the listed items (as a click in the list does) and starts play (CheckBox4).</summary>
    Private Sub Traccia(ByVal ParamArray voci() As Integer)
        For Each v As Integer In voci
            monitor.CheckedListBox1.SetItemChecked(v, True)
        Next
        monitor.CKLISTBOX_REFRESH()
        monitor.CheckBox4.Checked = True
    End Sub

    ''' <summary>Dial, LCD label and integrator label follow values set in the unit while it runs.</summary>
    <Fact>
    Public Sub MonitorShowsWhatTheUnitHolds()
        Scrivi(3, 6, 8) ' on gas: else the integrator labels show "-"
        Scrivi(0, 128, &HB8, &HB)
        Scrivi(4, 76, 158)
        Assert.True(Attendi(Function() monitor.e_rpm.Text = "3000" AndAlso monitor.Label8.Text = "3,0", 30))
        Assert.Equal(30.0, monitor.contagiri.Needle.Value)
        Assert.Equal(30.0, monitor.Chart2.Value(0, 0))
    End Sub

    ''' <summary>In bar mode (RadioButton1) every shown series takes its value, not only the first.</summary>
    <Fact>
    Public Sub BarModeUpdatesEveryShownSeries()
        Traccia(0, 1)
        monitor.RadioButton1.Checked = True
        Scrivi(0, 225, 200)
        Assert.True(Attendi(Function() monitor.monitor_segnali.Value(1, 0) = 80, 30))
    End Sub

    ''' <summary>
    ''' Records rows and stops (the save dialog is cancelled, then its OK is raised for CSV and for
    ''' HTML): the files hold every recorded row at the tick's rate (8 Hz), with the reducer's
    ''' pressure offset (gasdebit) as (raw - 128) x 0,01.
    ''' </summary>
    <Fact>
    Public Sub RecordedRowsAreExportedAsCsvAndHtml()
        Variabili_applicazione.xlslog_path = Path.Combine(Ambiente.Cartella, "Excel Logs") & "\"
        Scrivi(0, 128, &HB8, &HB)
        Scrivi(1, 10, 150)
        Assert.True(Attendi(Function() Unita.iniettore_gas.ScompensoPressioneRiduttore.valore = 150 AndAlso Unita.iniettore_benzina.rpm.valore = 3000, 30))
        Dim portata As Integer = monitor.CheckedListBox1.Items.IndexOf(Languages.GetWord("gasdebit"))
        Traccia(0, portata)
        monitor.CheckBox9.Checked = True
        Assert.True(Attendi(Function() monitor.RECPOINT >= 3, 30))
        Using annulla As New Timer With {.Interval = 300, .Enabled = True}
            AddHandler annulla.Tick, Sub() Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
            monitor.CheckBox9.Checked = False
        End Using
        Dim righe As Integer = monitor.RECPOINT

        For Each tipo As Integer In {1, 2}
            monitor.SaveFile.FilterIndex = tipo
            monitor.SaveFile.FileName = Variabili_applicazione.xlslog_path & "prova"
            Solleva(monitor.SaveFile, "FileOk", New CancelEventArgs())
        Next

        Dim csv As String() = File.ReadAllLines(Path.Combine(Ambiente.Cartella, "Excel Logs", "prova.csv"))
        Assert.Contains(Languages.GetWord("frq") & " (Hz) : ;8", csv)
        Assert.Contains("TIME;LocalTime;Status;" & UCase(Languages.GetWord("rpm")) & ";" & UCase(Languages.GetWord("gasdebit")) & ";", csv)
        Assert.Equal(righe, csv.Count(Function(r) r.Contains(";3000;0,22;")))
        Dim htm As String = File.ReadAllText(Path.Combine(Ambiente.Cartella, "Excel Logs", "prova.htm"))
        Assert.Equal(righe + 1, htm.Split({"<tr>"}, StringSplitOptions.None).Length - 1)
        Assert.Equal(righe, htm.Split({"<td>3000</td>" & Environment.NewLine & "<td>0,22</td>"}, StringSplitOptions.None).Length - 1)

        ' A folder that is not there: each export tells its error.
        For Each tipo As Integer In {1, 2}
            monitor.SaveFile.FilterIndex = tipo
            monitor.SaveFile.FileName = Path.Combine(Ambiente.Cartella, "manca", "prova")
            Assert.Equal(1, Messaggi(Sub() Solleva(monitor.SaveFile, "FileOk", New CancelEventArgs())))
        Next
    End Sub

End Class

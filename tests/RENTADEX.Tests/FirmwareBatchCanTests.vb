Imports System.ComponentModel
Imports System.IO

''' <summary>
''' Firmware update (Setwin page "firmware"), batch commands and .bsf scripts (RentaDex_BatchComm)
''' and the CAN interface (RentaDex_CANInt, opened by the batch command CANEXP), against the ECU
''' simulator and its bootloader mode.
''' </summary>
Public Class FirmwareBatchCanTests
    Implements IDisposable

    Private ReadOnly cultura As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
    Private ReadOnly modo As String = Variabili_applicazione.ModType
    Private ReadOnly modalita As String
    Private ReadOnly memoria As Byte()()
    Private ReadOnly principale As RentaDex_Browser = Global.RENTADEX.My.MyProject.Forms.RentaDex_Browser

    Public Sub New()
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("it-IT")
        ' The main window's archive tree is rebuilt from here while the tests run.
        Variabili_applicazione.AexpPath = Path.Combine(Ambiente.Cartella, "Archives")
        Directory.CreateDirectory(Variabili_applicazione.AexpPath)
        Simulatore.Connetti()
        memoria = Simulatore.Memoria()
        Unita.SOURCE = "ECU"
        modalita = Unita.modalita
        Variabili_applicazione.ModType = "PRO"
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Simulatore.Connetti()
        Ripristina(memoria)
        Unita.modalita = modalita
        Variabili_applicazione.ModType = modo
        Threading.Thread.CurrentThread.CurrentCulture = cultura
    End Sub

    ''' <summary>One Intel HEX record.</summary>
    Private Shared Function Record(ByVal indirizzo As Integer, ByVal tipo As Byte, ByVal ParamArray dati() As Byte) As String
        Dim b As New List(Of Byte) From {CByte(dati.Length), CByte(indirizzo >> 8), CByte(indirizzo And 255), tipo}
        b.AddRange(dati)
        b.Add(CByte((256 - b.Sum(Function(x) CInt(x)) Mod 256) Mod 256))
        Return ":" & String.Concat(b.Select(Function(x) x.ToString("X2")))
    End Function

    ''' <summary>
    ''' Write (Button23) of an IMP8 file: bootloader, device id, erase, write and verify of program
    ''' memory, EEPROM and configuration, run mode, firmware log.
    ''' </summary>
    <Fact>
    Public Sub FirmwareIsWrittenAndVerifiedInTheUnit()
        Dim hex As String = Path.Combine(Ambiente.Cartella, "nuovo.dfw")
        File.WriteAllLines(hex, {Record(0, 4, 0, 0), Record(0, 0, Enumerable.Range(1, 16).Select(Function(i) CByte(i)).ToArray()),
                                 Record(&H3E0, 0, 73, 77, 80, 56, 0, 1, 2, 3, 4, 5, 6, 7, 8, 9, 10, 11),
                                 Record(0, 4, 0, &HF0), Record(0, 0, 9, 8, 7, 6), Record(0, 4, 0, &H30), Record(0, 0, &H22, &H33), Record(0, 1)})
        Dim registro As String = Path.Combine(Path.GetDirectoryName(GetType(IntX).Assembly.Location), "Logs", "Firmware Upgrade")
        Dim prima As Integer = If(Directory.Exists(registro), Directory.GetFiles(registro).Length, 0)
        Variabili_applicazione.settarget = "firmware"
        principale.setwinopen()
        Dim w As RentaDex_Setwin = principale.settaggio
        Try
            Variabili_applicazione.filetype = "Firm"
            w.OpenFile.FileName = hex
            Gestore(w, "OpenFile_FileOk", New CancelEventArgs(), w.OpenFile)
            w.label74.Text = ""
            w.Button23.PerformClick()

            Assert.Contains("Target device :80", w.label74.Text)
            For Each passo As String In {"PMERcom", "EMERcom", "PMWRcom", "EMWRcom", "CMWRcom"}
                Assert.Contains(Languages.GetWord(passo), w.label74.Text)
            Next
            Assert.EndsWith(Languages.GetWord("Completed"), w.label74.Text)
            Assert.Equal(0, Leggi(51, 255)(0))
            Dim nuovi = Directory.GetFiles(registro).OrderBy(Function(f) File.GetLastWriteTime(f)).Skip(prima).ToArray()
            Assert.Contains(w.label74.Text, File.ReadAllText(nuovi.Single()))
            File.Delete(nuovi.Single())
        Finally
            w.Hide()
        End Try
    End Sub

    ''' <summary>A script saved as typed reads back through Crypto and, opened, runs on the unit.</summary>
    <Fact>
    Public Sub ScriptIsSavedReadBackAndRun()
        Dim script As String = Path.Combine(Ambiente.Cartella, "scrittura.bsf")
        Dim b As New RentaDex_BatchComm
        b.Show()
        b.process.Text = "rwr"
        b.parameters.Text = "7,41,77"
        b.SaveFile.FileName = script
        Gestore(b, "SaveFile_FileOk", New CancelEventArgs(), b.SaveFile)
        Assert.Equal({"rwr", "7,41,77"}, Crypto.ApriScriptFile(script).Take(2))
        Assert.DoesNotContain("7,41,77", File.ReadAllText(script))

        Scrivi(7, 41, 0)
        b.OpenFile.FileName = script
        Messaggi(Sub() Gestore(b, "OpenFile_FileOk", New CancelEventArgs(), b.OpenFile))
        Assert.Equal(77, Leggi(7, 41)(0))
        Assert.True(b.IsDisposed)

        ' Closed without running a command, the window gives the main window back.
        Dim chiusa As New RentaDex_BatchComm
        chiusa.Show()
        chiusa.Close()
        Assert.True(Global.RENTADEX.My.MyProject.Forms.RentaDex_Browser.Enabled)
    End Sub

    ''' <summary>A typed INIT OFF (Button1) is kept in the registry the login key lives in.</summary>
    <Fact>
    Public Sub TypedInitCommandIsKeptInTheRegistry()
        Dim b As New RentaDex_BatchComm
        b.Show()
        b.process.Text = "init"
        b.parameters.Text = "off"
        Try
            Messaggi(Sub() b.Button1.PerformClick())
            Assert.False(Variabili_applicazione.InitMode)
            Assert.Equal("False", ChiaveUtente().GetValue("InitMode2").ToString())
        Finally
            Variabili_applicazione.InitMode = True
            ChiaveUtente().SetValue("InitMode2", True)
        End Try
    End Sub

    ''' <summary>
    ''' CANEXP opens the interface: a frame is sent (id, DLC, bytes), the timed send keeps its DLC,
    ''' a received frame and its decoded values (5-digit rpm) show, the analyzer shows the received id.
    ''' </summary>
    <Fact>
    Public Sub CanFrameIsSentAndReadBack()
        Dim b As New RentaDex_BatchComm
        b.Runprocess("CANEXP", "")
        Dim c As RentaDex_CANInt = Global.RENTADEX.My.MyProject.Forms.RentaDex_CANInt
        Try
            c.TextBox1.Text = "A0" : c.TextBox2.Text = "1" : c.TextBox3.Text = "FF"
            c.Cmb_len.SelectedItem = "3"
            c.Btn_send.PerformClick()
            Assert.Equal(New Byte() {&HE0, &HFB, 3, &HA0, 1, &HFF}, Leggi(7, 12, 6))

            c.Chb_timer.Checked = True
            Scrivi(7, 14, 0)
            Assert.True(Attendi(Function() Leggi(7, 14)(0) = 3, 30))
            c.Chb_timer.Checked = False
            Assert.Equal(New Byte() {&HFF, 0, &HFD}, Leggi(7, 0, 3))

            Scrivi(7, 3, 2, &H12, &H34)
            Scrivi(7, 196, &H39, &H30)
            Assert.True(Attendi(Function() c.Label2.Text = "52 / 0x34" AndAlso c.Lbl_len.Text = "2" AndAlso c.Lbl_RPM.Text.Contains("12345"), 30))

            c.CheckBox1.Checked = False
            Assert.Equal(New Byte() {0, 0}, Leggi(7, 1, 2))
            Scrivi(7, 23, 0, &HFD)
            Assert.True(Attendi(Function() c.Rx_mask.Text = "2024 / 0x7E8", 30), c.Rx_mask.Text)

            ' A frequency box being cleared keeps the last interval; a fractional hex mask is refused.
            c.Cmb_freq.Text = "250" : c.Cmb_freq.Text = "" : c.Cmb_freq.Text = "0"
            Assert.Equal(250, c.ContSend.Interval)
            c.Mask_dec_tx.Text = "16" : c.Mask_hex_tx.Text = "1.5"
            Messaggi(Sub() Gestore(c, "Mask_hex_tx_LostFocus", EventArgs.Empty))
            Assert.Equal("16", c.Mask_dec_tx.Text)
        Finally
            c.Close()
        End Try
    End Sub

End Class

' Settings are pushed to the device through IntX, and the form's buttons and timer react to
' saving, reading and viewing configuration files. writesettings runs a fixed sequence of IntX
' write calls. It then stages lookup tables from Variabili_applicazione in the shared
' IntX.array_tabella buffer and sends each one with WriteTab, with short attendinoev pauses
' between steps. The save handler and Button11 both write a file through SalvaConfig and then show
' XLCViewer on it through TARGETFILE. The shared flags jumpreopen and XLCMODIF control whether the
' viewer reopens and whether the contents count as modified. Timer3 acts as a one-shot that
' rebuilds through AEXPBuildXLC after a save.
Imports VB = Microsoft.VisualBasic
Imports System.Threading
Imports System.IO
Imports System.Security
Imports ChartFX.WinForms
Partial Public Class RentaDex_Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' LocalFile is cleared at both the start and the end. rs232_connection is False only around
    ''' ScriviMapEditPoints, so every other write in the sequence runs with it True.
    ''' </summary>
    Public Sub writesettings()
        IntX.rs232_connection = True
        IntX.LocalFile = False
        IntX.ScriviSetupIniettoreGas(IntX.iniettore_gas.pwm_freq.valore, IntX.iniettore_gas.tempo_speed_up.valore, IntX.iniettore_gas.duty_cycle.valore, IntX.iniettore_gas.Res_min.valore, IntX.iniettore_gas.Res_max.valore, IntX.iniettore_gas.Offset.valore, IntX.iniettore_gas.RispApertura.valore)
        ' WriteMap is called twice, first with False and then with True; what the flag selects is
        ' decided inside IntX.
        IntX.WriteMap(False)
        IntX.WriteMap(True)
        IntX.rs232_connection = False
        IntX.ScriviMapEditPoints()
        IntX.rs232_connection = True
        IntX.ScriviSetupAvvisiAcustici()
        IntX.ScriviSoglieLivello(IntX.commutatore.l1.valore, IntX.commutatore.l2.valore, IntX.commutatore.l3.valore, IntX.commutatore.l4.valore, IntX.commutatore.levelspeed.valore)
        IntX.ScriviSetupRiduttore()
        IntX.ScriviSetupCanali(IntX.ECU.canali_impostati.valore)
        IntX.ScriviSetupCalibratura()
        IntX.attendinoev(50)
        IntX.ScriviSetupCommutatore(IntX.commutatore.tcomm.valore, IntX.commutatore.tacomm.valore, IntX.commutatore.pcommup.valore, IntX.commutatore.lowpcomm.valore, IntX.commutatore.F1.valore, IntX.commutatore.F2.valore, IntX.commutatore.F3.valore, IntX.commutatore.F4.valore)

        IntX.attendinoev(50)

        ' Each of the four loops copies 24 values into array_tabella, starting at that table's
        ' indirizzo. For example, an indirizzo of 24 puts array_IMAP(0) at index 24. CByte raises
        ' OverflowException for any value outside 0 to 255, such as 256.
        Dim iii As Integer
        Dim appo As Integer
        For iii = 0 To 23
            appo = Variabili_applicazione.array_IRPM(iii)
            IntX.array_tabella(iii + IntX.iniettore_gas.TabellaIntegratoreRPM.indirizzo) = CByte(appo)
        Next

        For iii = 0 To 23
            appo = Variabili_applicazione.array_IMAP(iii)
            IntX.array_tabella(iii + IntX.iniettore_gas.TabellaIntegratoreMAP.indirizzo) = CByte(appo)
        Next

        For iii = 0 To 23
            appo = Variabili_applicazione.array_IPG(iii)
            IntX.array_tabella(iii + IntX.iniettore_gas.TabellaCompensatorePressioneGas.indirizzo) = CByte(appo)
        Next
        For iii = 0 To 23
            appo = Variabili_applicazione.array_ITG(iii)
            IntX.array_tabella(iii + IntX.iniettore_gas.TabellaIntegratoreTGAS.indirizzo) = CByte(appo)
        Next
        IntX.attendinoev(50)
        IntX.WriteTab(IntX.iniettore_gas.TabellaCompensatorePressioneGas)

        ' Each Array.Copy overwrites the first 256 bytes of the shared buffer. Each table must
        ' therefore be sent with WriteTab before the next copy, and each source array needs at
        ' least 256 elements.
        Array.Copy(Variabili_applicazione.array_STEMP, IntX.array_tabella, 256)
        IntX.WriteTab(IntX.temperatura.sensore)
        IntX.attendinoev(50)
        Array.Copy(Variabili_applicazione.array_SPG, IntX.array_tabella, 256)
        IntX.WriteTab(IntX.pressione.sensoregas)
        IntX.attendinoev(50)
        Array.Copy(Variabili_applicazione.array_SBTEMP, IntX.array_tabella, 256)
        IntX.WriteTab(IntX.temperatura.sensorepcb)
        IntX.attendinoev(50)
        Array.Copy(Variabili_applicazione.array_SMAP, IntX.array_tabella, 256)
        IntX.WriteTab(IntX.pressione.sensoremap)
        IntX.attendinoev(50)
        ' The 2000 ms wait after send_comm(55) comes before Button3 and Button4 are enabled again.
        IntX.send_comm(55)
        IntX.attendi(2000)
        IntX.LocalFile = False
        Button3.Enabled = True
        Button4.Enabled = True

    End Sub

    ''' <summary>
    ''' The result of ShowDialog is discarded, so this handler itself does nothing with the chosen
    ''' file.
    ''' </summary>
    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        OpenFile.InitialDirectory = Variabili_applicazione.AexpPath
        OpenFile.Filter = "DEC Configuration File (*.xlc)|*.xlc"
        OpenFile.CheckPathExists = True
        OpenFile.ShowDialog()

    End Sub


    ''' <summary>
    ''' The form stays disabled while saving. Timer3 is started so that AEXPBuildXLC runs once after
    ''' the save completes.
    ''' </summary>
    Public Sub SaveFile_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFile.FileOk
        Enabled = False
        ' FileName is read before Dispose because the dialog object is released on the next line.
        Dim basepath As String = SaveFile.FileName
        SaveFile.Dispose()
        IntX.attendinoev(50)
        SalvaConfig(basepath)
        XLCMODIF = False
        IntX.attendinoev(100)
        Timer3.Enabled = True

        ' When jumpreopen is True, the viewer is not reopened on the saved file.
        If jumpreopen Then
            GoTo skippotoji
        End If

        ' The viewer is closed and shown again so that it loads basepath through TARGETFILE.
        XLCViewer.Close()

        XLCViewer.TARGETFILE = basepath
        XLCViewer.Show()
        Enabled = True
        SendToBack()
        XLCViewer.BringToFront()
skippotoji:

    End Sub

    Private Sub PortBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PortBox.Click

        RicercaPorte()

    End Sub


    Private Sub Titolo_MouseDoubleClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Titolo.MouseDoubleClick

        ' Any exception from Show is swallowed, so a failure to open the window goes unreported.
        Dim commultima As New RentaDex_BatchComm
        Try
            commultima.Show()
        Catch
        End Try

    End Sub

    Private Sub linktv_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles linktv.LinkClicked

        Dim aa As String = Nothing
        ' versione is matched against four fixed values. For any other value, aa stays Nothing,
        ' File.Exists(Nothing) returns False, and nothing is launched.
        If Variabili_applicazione.VarApp.versione = "DEC2001" Then
            aa = My.Application.Info.DirectoryPath + "\DEC2001_Viewer.exe"
        Else
            If Variabili_applicazione.VarApp.versione = "Daldania" Then
                aa = My.Application.Info.DirectoryPath + "\Daldania-ViewerQS.exe"
            Else
                If Variabili_applicazione.VarApp.versione = "MG Fenbero" Then
                    aa = My.Application.Info.DirectoryPath + "\MG_Viewer.exe"
                Else
                    If Variabili_applicazione.VarApp.versione = "Quatero" Then aa = My.Application.Info.DirectoryPath + "\Quatero_Viewer.exe"
                End If
            End If
        End If
        'avvio immediatamente l'apppropriato applicativo viewer se esiste
        If File.Exists(aa) = True Then GoURL(aa)

    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect

    End Sub

    Private Sub Button11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click

        ' The controls are disabled and DoEvents is called so the disabled state and wait cursor
        ' appear before the blocking read from the device.
        Button11.Enabled = False
        Button1.Enabled = False
        Button2.Enabled = False
        Button3.Enabled = False
        Button7.Enabled = False
        TreeView1.Enabled = False
        TabControl1.Enabled = False
        PulsanteSetupComEx.Enabled = False
        Application.DoEvents()
        Cursor = Cursors.WaitCursor
        Languages.ReadConfigFromECU()
        'salvo il file
        If Not Directory.Exists(Variabili_applicazione.FexpPath & "\Defaults\") Then MkDir(Variabili_applicazione.FexpPath & "\Defaults\")
        ' jumpreopen is cleared before SalvaConfig so that a later save through the dialog reopens
        ' the viewer.
        jumpreopen = False
        SalvaConfig(Variabili_applicazione.FexpPath & "Defaults\ECU Settings.xlc")
        XLCViewer.TARGETFILE = Variabili_applicazione.FexpPath & "Defaults\ECU Settings.xlc"
        XLCViewer.Show()
        'apro il file e seleziono costruisco l'albero

        XLCMODIF = True
        XLCViewer.BringToFront()


        ' The temporary file under Defaults is deleted once the viewer has been shown.
        File.Delete(Variabili_applicazione.FexpPath & "Defaults\ECU Settings.xlc")
        Button11.Enabled = True


        Button1.Enabled = True
        Button2.Enabled = True
        Button3.Enabled = True
        Button7.Enabled = True
        TreeView1.Enabled = True
        TabControl1.Enabled = True
        PulsanteSetupComEx.Enabled = True
        Cursor = Cursors.Default

    End Sub
    Sub RadioButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.Click

        AEXPBuildXLC()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer3.Tick

        ' The timer disables itself first, so each start produces only one rebuild.
        Timer3.Enabled = False
        AEXPBuildXLC()

    End Sub

    Private Sub Button12_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button12.Click
        AEXPBuildXLC()

    End Sub

    Private Sub Button13_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button13.Click

        MatrixIntFrm.Show()

    End Sub

    Private Sub Button14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The same command 55 is sent as at the end of writesettings, with a 100 ms pause before
        ' it and 500 ms after it instead of 2000 ms.
        IntX.attendi(100)
        IntX.send_comm(55)
        IntX.attendi(500)
    End Sub

End Class

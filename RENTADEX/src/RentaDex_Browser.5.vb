' Fills the port list from the Windows serial-port registry, then opens or closes the ECU link
' over the chosen port, probing the PIC bootloader first when the port is "AUTO" and last-port
' reuse is off, reading identity, fitting and channel data once connected. Changing the language
' reloads its flag image, re-texts the open forms and rebuilds the navigation tree through
' menubrowserbuild. The archive explorer opens a selected configuration in XLCViewer via loadcme,
' which first clears the shared owner and vehicle fields, or deletes entries through DelConfFile.
' Timer2 fires ConnettiDisconnetti once.
Imports System.Drawing.Printing
Imports System.IO
Imports Microsoft.Win32
Imports System.Threading
Imports VB = Microsoft.VisualBasic
Imports Scripting

Partial Public Class RentaDex_Browser
  Inherits System.Windows.Forms.Form

  ''' <summary>
  ''' Each value under SERIALCOMM pairs a device path with a port name. The name from its 9th
  ''' character on keys the label ("\Device\Serial0" gives "Serial0"), and the number after "COM"
  ''' fills IntX.listaporte in order. Any error, including a missing key (r stays Nothing), is
  ''' swallowed and leaves at least the "AUTO" entry.
  ''' </summary>
  Public Sub RicercaPorte()
    Dim r As RegistryKey = Nothing
    Dim i As Integer
    Dim li As Integer
    Dim np As Integer = 0
    Dim s1, s2, s3, s4 As String
    Try
      r = Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM", False)
      PortBox.Items.Clear()
      PortBox.Items.Add("AUTO")
      For i = 0 To r.ValueCount - 1
        s1 = Mid(r.GetValueNames(i), 9)
        s2 = r.GetValue(r.GetValueNames(i))
        ' Two characters after "COM": "COM3" gives 3 and "COM12" gives 12; text that is not a
        ' number gives 0, which adds a list entry but is not stored in listaporte.
        li = Val(Mid(s2, 4, 2))
        If s1 <> "0" And s1 <> "BtModem0" And s1 <> "BtModem1" And s1 <> "BtPort0" Then
          If li > 9 Then
            s3 = "COM" & li
          Else
            s3 = "COM" & li
          End If
          ' The first six characters choose the suffix. A "BtPort" name other than "BtPort1" gets
          ' no suffix, so its entry is the bare "COMn".
          s4 = Mid(s1, 1, 6)
          Select Case s4
            Case "Serial"
              s3 = s3 & " (COM)"
            Case "Oxser0"
              s3 = s3 & " (PCMCIA>COM)"
            Case "BtPort"
              If s1 = "BtPort1" Then s3 = s3 & " (Bluetooth)"
            Case "BthMod"
              s3 = s3 & " (Bluetooth)"
            Case Else
              s3 = s3 & " (Undefined)"
          End Select
          PortBox.Items.Add(s3)
          ' np counts only ports with a nonzero number, so listaporte holds them packed from index
          ' 0.
          If li > 0 Then
            IntX.listaporte(np) = li
            np = np + 1
          End If
        End If
      Next
    Catch
    Finally
      If r IsNot Nothing Then r.Close()
    End Try
  End Sub

  ''' <summary>
  ''' Toggles the link: when not connected it connects, otherwise it closes and clears the ECU
  ''' state. A pending IntX.LocalFile flag skips both and is only reset. The form is disabled
  ''' throughout and re-enabled at the end, and any exception is swallowed, so the tail still runs.
  ''' </summary>
  Public Sub ConnettiDisconnetti()
    Me.Enabled = False
    RicercaPorte()

    Try
      If Not IntX.LocalFile Then
        Dim pname As String = PortBox.Text
        Dim s1, s2 As String
        Dim indx As Integer

        ' An open bootloader handle is released first so the serial port is free for the normal
        ' link.
        If Bootloading = True Then
          ClosePIC(PicBootS.PortHandle)
          PicBootS.PortHandle = -1
          Bootloading = False
        End If

        If Not IntX.rs232_connection Then

          IntX.SOURCE = "ECU"
          If (pname = "AUTO" Or pname = "") Then
            ' With reuse on, the last port is tried directly and the automatic search runs only if
            ' that fails.
            If UseLastCom Then
              IntX.StabiliscoComunicazioneMANU(LastPort)
              If Not IntX.rs232_connection Then IntX.StabiliscoComunicazioneAUTO()
            Else
              IntX.mors232.Port = LastPort
              PicBootS.CommPort = "COM" & IntX.mors232.Port
              ' mors232 is closed so ConnectToPIC can open the same COM port for the bootloader
              ' probe.
              IntX.mors232.Close()
              If RentaDex_Setwin.ConnectToPIC() Then
                Bootloading = True
                If MsgBox(Languages.GetWord("BootloaderModMsg"), MsgBoxStyle.YesNo, VarApp.nome_applicazione) = MsgBoxResult.Yes Then
                  settarget = "firmware"
                  setwinopen()
                End If
              Else
                PicBootS.PortHandle = -1
                IntX.StabiliscoComunicazioneAUTO()
              End If
            End If
          Else
            ' Gets the port number from the list text. "COM12 (COM)" has "2" as 5th character, so
            ' two digits are read (12). "COM3 (COM)" reads "3 ", which Val turns into 3.
            If Mid(pname, 5, 1) <> "(" Then
              s1 = Val(Mid(pname, 4, 2))
            Else
              s1 = Val(Mid(pname, 4, 1))
            End If

            IntX.StabiliscoComunicazioneMANU(s1)
          End If

          If IntX.rs232_connection Then

            IntX.SOURCE = "ECU"
            ' The main window's mode, which its Activated handler also sets; a window manager
            ' activates this window again once IntX hides, Mono with none does not. The bootloader
            ' probe builds RentaDex_Setwin, whose checked real-time box leaves "RealTimeX".
            IntX.modalita = "Idle"
            Me.Enabled = False
            ' The working port is remembered and written to the INI so the next AUTO connect can
            ' try it first.
            LastPort = IntX.mors232.Port
            INI.INISave()
            ' Reads are separated by IntX.attendinoev pauses. Identity is read and shown again
            ' after the fitting data.
            IntX.attendinoev(30)
            IntX.get_ecu_identity()
            browser_ecu_id_refresh()
            IntX.attendinoev(30)
            IntX.get_ecu_fittdata()
            IntX.attendinoev(30)
            IntX.get_ecu_identity()
            browser_ecu_id_refresh()

            s2 = IntX.ECU.datainstallazione.valore
            ' A "000000" installation date in init mode hands over to the wizard and leaves at
            ' once. The remaining reads, the oncomm update and the final re-enable are skipped, so
            ' this form stays disabled.
            If s2 = "000000" And InitMode Then
              RentaDex_Wizard.Show()
              RentaDex_Wizard.TopMost = True
              RentaDex_Wizard.ControlBox = False
              Exit Sub
            End If
            IntX.attendinoev(30)
            IntX.LeggiSetupCanali()
            IntX.attendinoev(350)
            indx = IntX.ECU.numero_canali.valore

            ' A channel count outside 1 to 8 is treated as invalid, and the user may have
            ' channelrestorer write it back with the value 6.
            If IntX.ECU.numero_canali.valore = 0 Or IntX.ECU.numero_canali.valore > 8 Then
              If MsgBox("A wrong number of available channels has been read.Do you want to restore this parameter?", MsgBoxStyle.YesNo, "Warning!") = MsgBoxResult.Yes Then IntX.channelrestorer(Val(6))
            End If

            Me.Enabled = False
            IntX.RawWrite(&H30, &H17, 1)
            ConnectionLog()
          End If
        Else

          IntX.Rs232_close()
          IntX.rs232_connection = False
          IntX.RefreshTimer.Enabled = False
          Label16.Text = ""
          IntX.platform = "-"
          IntX.prototype = ""
          IntX.ECU.identita.valore = Languages.GetWord("NoneEcu")
          browser_ecu_id_refresh()
        End If

        ' Reached on both connect and disconnect, so IntX is always hidden afterwards.
        IntX.Visible = False
      Else
        IntX.LocalFile = False
      End If
    Catch
    End Try
    ' oncomm mirrors the link state after every path that reaches here.
    oncomm = IntX.rs232_connection
    ' This exact platform text switches to the emulator panel and hides the browser.
    If IntX.platform = "Platform : InjEmulator 6" Then
      InjEmultorPanel.Show()
      Me.Hide()
    End If
    Me.Enabled = True
  End Sub

  Public Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged

    Try
      ' The old image is disposed only after the new one is assigned, so the PictureBox never
      ' holds a disposed image. Image.FromFile keeps the bitmap file open until disposal.
      Dim oldImage As System.Drawing.Image = PictureBox9.Image

      If System.IO.File.Exists(My.Application.Info.DirectoryPath & "\" & LangDir & "\" & ComboBox1.Text & ".bmp") Then
        PictureBox9.Image = System.Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "\" & LangDir & "\" & ComboBox1.Text & ".bmp")
      Else
        PictureBox9.Image = Nothing
      End If
      If oldImage IsNot Nothing Then oldImage.Dispose()
    Catch : End Try
    ' While load is set only the image and the strings below are refreshed. Otherwise the chosen
    ' language is stored and every listed form is re-texted.
    If Not load Then
      LangFile = ComboBox1.Text
      RefreshBrowserForm()
        RefreshForm(RentaDex_Chart,ToolTip1)
        RefreshForm(RentaDex_RTMonitor,ToolTip1)
        RefreshForm(RentaDex_Setwin,ToolTip1)
        RefreshForm(settaggio,ToolTip1)
        RefreshForm(RentaDex_Wizard,ToolTip1)
        RefreshForm(RentaDex_InjCurveEditor,ToolTip1)
        menubrowserbuild()
        ' As on connecting: re-texting RentaDex_Setwin leaves "RealTimeX" from its real-time box.
        IntX.modalita = "Idle"
      End If
      TreeView1.ExpandAll()
      ' IntX's error and status texts are re-read from Languages after every change, even during
      ' load.
      IntX.lostcommmsg = Languages.GetWord("LostCommMsg")
      IntX.ErrGasInj = Languages.GetWord("ErrGasInj")
      IntX.ErrTredSens = Languages.GetWord("ErrTredSens")
      IntX.ErrTgasSens = Languages.GetWord("ErrTgasSens")
      IntX.ErrPgasSens = Languages.GetWord("ErrPgasSens")
      IntX.ErrMapSens = Languages.GetWord("ErrMapSens")
      IntX.ErrPInjPos = Languages.GetWord("ErrPInjPos")
      IntX.ErrSkTempSens = Languages.GetWord("ErrSkTempSens")
      IntX.ErrPerPower = Languages.GetWord("ErrPerPower")
      IntX.ErrPAComm = Languages.GetWord("ErrPAComm")
      IntX.ErrTAComm = Languages.GetWord("ErrTAComm")
      GetStatusStrings()
  End Sub

  ''' <summary>
  ''' Rebuilds the whole tree. Each node's key is its English name and only its text is translated,
  ''' so the later Nodes("...") lookups and key-based selection work in any language. It returns no
  ''' value, and an exception leaves a partly built tree.
  ''' </summary>
  Public Function menubrowserbuild()

    Try
      Dim carfont As New Font("Arial", 12, FontStyle.Strikeout, GraphicsUnit.Pixel)
      TreeView1.Nodes.Clear()

      TreeView1.Update()
      TreeView1.Refresh()




      TreeView1.Nodes.Add("Management System", Languages.GetWord("Management System"), 5)
        TreeView1.Nodes("Management System").Nodes.add("Switching", Languages.GetWord("Switching"), 14)
        TreeView1.Nodes("Management System").Nodes.add("Level indication", Languages.GetWord("Level indication"), 15)
        TreeView1.Nodes("Management System").Nodes.add("Acoustic support", Languages.GetWord("Acoustic support"), 16)
        TreeView1.Nodes("Management System").Nodes.add("Sensors settings", Languages.GetWord("Sensors settings"), 19)

      TreeView1.Nodes.Add("Feed System", Languages.GetWord("Feed System"), 11)
        TreeView1.Nodes("Feed System").Nodes.Add("Gas", Languages.GetWord("Gas"), 21)
          TreeView1.Nodes("Feed System").Nodes("Gas").Nodes.Add("Basemap", Languages.GetWord("Basemap"), 18)
          ' BasemapPlus is left out when versione is "Quatero".
          If VarApp.versione<>"Quatero" Then
            TreeView1.Nodes("Feed System").Nodes("Gas").Nodes.Add("BasemapPlus", Languages.GetWord("BasemapPlus"), 18)
          End If
        TreeView1.Nodes("Feed System").Nodes("Gas").Nodes.Add("Injector type", Languages.GetWord("Injector type"), 21)
          TreeView1.Nodes("Feed System").Nodes("Gas").Nodes.Add("Pressure reducer", Languages.GetWord("Pressure reducer"), 0)
        ' On the "oCtANe" platform with MatrixIntFlag, "MatrInt" replaces "RPMInt" and "MapInt" is
        ' left out. Every other case has both "RPMInt" and "MapInt".
        If IntX.platform = "Platform : oCtANe" And MatrixIntFlag Then
          TreeView1.Nodes("Feed System").Nodes("Gas").Nodes.Add("MatrInt", Languages.GetWord("MatrInt"), 31)
        Else
          TreeView1.Nodes("Feed System").Nodes("Gas").Nodes.Add("RPMInt", Languages.GetWord("RPMInt"), 31)
        End If
          TreeView1.Nodes("Feed System").Nodes("Gas").Nodes.Add("Pressure compensatory", Languages.GetWord("Pressure compensatory"), 31)
          TreeView1.Nodes("Feed System").Nodes("Gas").Nodes.Add("TempInt", Languages.GetWord("TempInt"), 29)

        If IntX.platform = "Platform : oCtANe" And MatrixIntFlag Then
        Else
          TreeView1.Nodes("Feed System").Nodes("Gas").Nodes.Add("MapInt", Languages.GetWord("MapInt"), 35)
        End If
      TreeView1.Nodes("Feed System").Nodes.Add("Calibration", Languages.GetWord("Calibration"), 32)
      TreeView1.Nodes("Feed System").Nodes.Add("Channels", Languages.GetWord("Channels"), 25)


      TreeView1.Nodes.Add("ECU Parameters", Languages.GetWord("ECU Parameters"), 9)
        TreeView1.Nodes("ECU Parameters").Nodes.add("Identity", Languages.GetWord("Identity"), 27)
        TreeView1.Nodes("ECU Parameters").Nodes.add("Diagnosis", Languages.GetWord("Diagnosis"), 30)
        TreeView1.Nodes("ECU Parameters").Nodes.add("Fitting data", Languages.GetWord("Fitting data"), 28)
        TreeView1.Nodes("ECU Parameters").Nodes.add("Firmware", Languages.GetWord("Firmware"), 26)

      TreeView1.Nodes.Add("Real Time Monitor", Languages.GetWord("Real Time Monitor"), 6)
      TreeView1.Nodes.Add("Application Setup", Languages.GetWord("Application Setup"), 10)
      TreeView1.Nodes.Add("Diagrams", Languages.GetWord("Diagrams"), 7)
      TreeView1.Nodes.Add("About", Languages.GetWord("About"), 12)
      TreeView1.Nodes.Add("Exit", Languages.GetWord("Exit"), 13)

      TreeView1.ExpandAll()

      TreeView1.Update()
      TreeView1.Refresh()

    Catch
    End Try

  End Function

  Private Sub ArchivesExplorer_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles ArchivesExplorer.AfterSelect
    ' Keeps the node's icon unchanged when it is selected.
    e.Node.SelectedImageIndex = e.Node.ImageIndex
  End Sub

  Private Sub ArchivesExplorer_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ArchivesExplorer.DoubleClick
    OpenConfFile(sender)
  End Sub

  ''' <summary>
  ''' Every listed mode goes to loadcme. Any other AexpMod value does nothing.
  ''' </summary>
  Public Sub OpenConfFile(ByVal sender As Object)
    Try
      Select Case AexpMod
        Case "ByBrand"
          loadcme(sender)
        Case "ByPlaque"
          loadcme(sender)
        Case "ByOwner"
          loadcme(sender)
      End Select
    Catch : End Try
  End Sub

  ''' <summary>
  ''' Clears the shared owner, vehicle and ECU fields so the viewer starts from empty values. cfile
  ''' starts as the translated "newfitt" word, which stays when the selection cannot be read, and
  ''' then nothing opens.
  ''' </summary>
  Public Sub loadcme(ByVal sender As Object)
    nomepropriet = ""
    cognomepropriet = ""
    marca = ""
    modello = ""
    versione = ""
    Testo = ""
    indirizzopropriet = ""
    cfpiva = ""
    ntel = ""
    email = ""
    IDECU = ""
    Datacoll = ""
    Collaudat = ""
    ECUVers = ""
    datinstall = ""
    installat = ""
    noteecu = ""
    targa = ""
    auto = ""

    tcomm = 0
    tacomm = 0
    pcomm = 0
    pacomm = 0
    newf = False
    interventi = ""
    Dim cfile As String = Languages.GetWord("newfitt")

    Select Case AexpMod
      Case "ByBrand"
        Try
          ' ByBrand nodes are folder and file names, so AexpPath plus the node's full path, plus
          ' ".xlc", gives the file.
          cfile = AexpPath & "\" & sender.selectednode.fullpath
        Catch : End Try
        If cfile <> Languages.GetWord("newfitt") And System.IO.File.Exists(cfile & ".xlc") Then
          ' The viewer is closed before TARGETFILE is set and it is shown again, so it reopens on
          ' the new file.
          XLCViewer.Close()

          XLCViewer.TARGETFILE = cfile & ".xlc"

          XLCViewer.Show()
          XLCViewer.Button1.Enabled = True
          XLCViewer.Button10.Enabled = True
        End If


      Case "ByPlaque", "ByOwner"
        Try
          ' In these modes the node's Tag holds the full file path.
          cfile = sender.selectednode.tag
        Catch : End Try
        If cfile <> Languages.GetWord("newfitt") And System.IO.File.Exists(cfile) Then
          XLCViewer.Close()

          XLCViewer.TARGETFILE = cfile

          XLCViewer.Show()
          XLCViewer.Button10.Visible = True
          XLCViewer.BringToFront()
        End If
    End Select
  End Sub

  Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
    jumpreopen = False
    SaveFile.InitialDirectory = AexpPath
    SaveFile.CheckPathExists = True
    SaveFile.Filter = "DEC Configuration File (*.xlc)|*.xlc"
    SaveFile.ShowDialog()

  End Sub

  Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
    DelConfFile()
  End Sub



  Public Sub DelConfFile()
    Select Case AexpMod
      Case "ByBrand"
        Try
          Dim delf As String = ""
          ' Levels 0 to 3 use the node's own path. At level 4 the previous visible node's path is
          ' used.
          Select Case ArchivesExplorer.selectednode.level
            Case 0 : delf = ArchivesExplorer.selectednode.FullPath
            Case 1 : delf = ArchivesExplorer.selectednode.FullPath
            Case 2 : delf = ArchivesExplorer.selectednode.FullPath
            Case 3 : delf = ArchivesExplorer.selectednode.FullPath
            Case 4 : delf = ArchivesExplorer.selectednode.PrevVisibleNode.FullPath
          End Select

          If MsgBox(Languages.GetWord("filedelask") & delf & Languages.GetWord("filedelasksure"), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            Dim fso As New Scripting.FileSystemObject
            ' A file node (image 5, its text "folder\file") deletes its .xlc. DeleteFolder removes the
            ' folder and everything in it, so a level-0 node deletes a whole branch of the archive.
            ' The tree is then rebuilt.
            If ArchivesExplorer.SelectedNode.ImageIndex = 5 And InStr(ArchivesExplorer.SelectedNode.Text, "\") > 0 Then
              System.IO.File.Delete(AexpPath & "\" & delf & ".xlc")
            Else
              fso.DeleteFolder(AexpPath & "\" & delf)
            End If
            ArchivesExplorer.Nodes.Clear()
            AEXPBuildXLC()
          End If
        Catch : End Try

      Case "ByPlaque", "ByOwner"
        Try
          ' The Tag holds a file path; the loop below cuts it to the folder that contains the
          ' file, and that whole folder is deleted.
          If MsgBox(Languages.GetWord("filedelask") & ArchivesExplorer.selectednode.tag & Languages.GetWord("filedelasksure"), MsgBoxStyle.YesNo, Nothing) = MsgBoxResult.Yes Then
            Dim fso As New Scripting.FileSystemObject
            Dim delf As String = ""
            Dim indx As Integer = 0
            Dim cch As String = Mid(ArchivesExplorer.selectednode.tag, Len(ArchivesExplorer.selectednode.tag), 1)
            ' Walks back from the end to the last "\". For "C:\a\b.xlc" it stops at the 5th
            ' character and delf is "C:\a". A Tag without "\" makes Mid get a start of 0 and
            ' throw, which the Catch ends quietly.
            While cch <> "\"
              indx = indx + 1
              cch = Mid(ArchivesExplorer.selectednode.tag, Len(ArchivesExplorer.selectednode.tag) - indx, 1)
              delf = Mid(ArchivesExplorer.selectednode.tag, 1, Len(ArchivesExplorer.selectednode.tag) - indx - 1)
            End While
            fso.DeleteFolder(delf)
            ArchivesExplorer.Nodes.Clear()
            AEXPBuildXLC()
          End If
        Catch : End Try

    End Select
  End Sub
  Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
    ' A new wizard instance with its control box, unlike the one shown when connecting, which has
    ' no control box.
    Dim wizard_view As New RentaDex_Wizard
    wizard_view.Show()
    wizard_view.ControlBox = True
  End Sub


  Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
    ' Disabled first so the connect runs once per Timer2 start.
    Timer2.Enabled = False
    ConnettiDisconnetti()
  End Sub

End Class

' Loads 256-entry tables from text files and runs the ECU firmware update through a serial PIC
' bootloader. The table readers skip a four-line header and turn each following character into one
' entry, optionally pairing a second 256-character block as high bytes. FirmwareUpload locks the
' form's controls and resolves the COM port from ComboBox2. Unless Bootloading is already set, it
' switches the ECU into its bootloader and calls WriteFirmware only when the device ID matches the
' code Target_file reads from the selected file. WriteFirmware erases and writes the PicBootS
' memory ranges and, outside CMRESMODE, sends configuration bytes, logging each step to label74.
Imports System.IO

Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills obj(0..255) from the first 256 characters after the header, one character per entry
    ''' via IntX.myasc, so obj must accept indexes up to 255. Any error, including a missing file,
    ''' is swallowed, leaving obj untouched or partly filled.
    ''' </summary>
    Public Sub ApriFileTab(ByVal NomeFile As String, ByVal obj As Object)   'TABELLE SET VEICOLO
        Try
            Dim filestream As New StreamReader(NomeFile)
            Dim x As Integer
            Dim ss As String

            ' The first four lines are read and discarded; only the text after them holds table
            ' data.
            ss = filestream.ReadLine
            ss = filestream.ReadLine
            ss = filestream.ReadLine
            ss = filestream.ReadLine
            ss = filestream.ReadToEnd


            ' When the data is shorter than 256 characters, Mid returns an empty string for the
            ' missing positions, and that is what myasc receives.
            For x = 0 To 255
                obj(x) = IntX.myasc(Mid(ss, x + 1, 1))
            Next


            filestream.Close()
            filestream = Nothing


        Catch
        End Try
    End Sub


    ''' <summary>
    ''' Uses the same header skip and low-byte fill as ApriFileTab. Then, when enough data follows,
    ''' characters 257 to 512 are added as high bytes, giving 16-bit entries.
    ''' </summary>
    Public Sub ApriFileTab16(ByVal NomeFile As String, ByVal obj As Object)
        Try
            Dim filestream As New StreamReader(NomeFile)
            Dim x As Integer
            Dim ss As String

            ss = filestream.ReadLine
            ss = filestream.ReadLine
            ss = filestream.ReadLine
            ss = filestream.ReadLine

            ss = filestream.ReadToEnd

            For x = 0 To 255
                obj(x) = IntX.myasc(Mid(ss, x + 1, 1))
            Next

            ' Example: if myasc yields 52 for character 1 and 18 for character 257, entry 0
            ' becomes 52 + 18 * 256 = 4660. With 258 characters or fewer, the entries stay 8-bit.
            If Len(ss) > 256 + 2 Then
                For x = 256 To 511
                    obj(x - 256) = obj(x - 256) + IntX.myasc(Mid(ss, x + 1, 1)) * 256
                Next
            End If

            filestream.Close()
            filestream = Nothing


        Catch

        End Try
    End Sub


    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        FirmwareUpload()
    End Sub

    ''' <summary>
    ''' Returns "80" or "88" depending on which of two fixed strings appears in the file, or an
    ''' empty string when neither does; FirmwareUpload compares this with the bootloader's device
    ''' ID. The StreamReader is created outside the Try, so a missing file raises to the caller,
    ''' while errors during reading return the empty string.
    ''' </summary>
    Public Function Target_file(ByVal NomeFile As String) As String
        Dim filestream As New StreamReader(NomeFile)
        Target_file = ""
        Try
            Dim ss As String

            ss = filestream.ReadToEnd

            ' The first string is tested first, so a file containing both yields "80".
            If ss.Contains(":1003E000494D5038") = True Then
                Target_file = "80"
            ElseIf ss.Contains(":1003E000494D5036") = True Then
                Target_file = "88"
            End If

            filestream.Close()
            filestream = Nothing


        Catch
        End Try
    End Function


    ''' <summary>
    ''' Controls are disabled first so the port and buttons cannot change during flashing; they are
    ''' re-enabled at the end.
    ''' </summary>
    Public Sub FirmwareUpload()

        Button23.Enabled = False
        Button24.Enabled = False
        Cancel.Enabled = False
        Button7.Enabled = False
        ComboBox2.Enabled = False
        ' FWfile only serves as the first argument of FirmUpLog and is replaced by a fixed label
        ' when the bootloader has to be entered.
        Dim FWfile As String = IntX.ECU.versioneEE.valore

        Dim nomefile As String = OpenFile.FileName
        Dim auto_programming As Boolean = False

        Dim PORTNUMBER As String

        Dim ECUPORT As String
        PORTNUMBER = ComboBox2.Text
        ' The number follows the "COM" prefix: "COM12" has "2" at position 5, so two digits give
        ' 12; "COM3(" has "(" there, so one digit gives 3. AUTO keeps the port already set.
        If PORTNUMBER <> "AUTO" Then
            If Mid(PORTNUMBER, 5, 1) <> "(" Then ECUPORT = Val(Mid(PORTNUMBER, 4, 2)) Else ECUPORT = Val(Mid(PORTNUMBER, 4, 1))
            Variabili_applicazione.LastPort = ECUPORT

            IntX.mors232.Port = ECUPORT
        End If

        ' The port is parsed again so that ECUPORT is also set in AUTO mode, where it comes from
        ' the open serial link.
        If PORTNUMBER <> "AUTO" Then
            If Mid(PORTNUMBER, 5, 1) <> "(" Then ECUPORT = Val(Mid(PORTNUMBER, 4, 2)) Else ECUPORT = Val(Mid(PORTNUMBER, 4, 1))
        Else

            ECUPORT = IntX.mors232.Port

        End If

        ' ECUPORT holds digits as text, and the comparison converts it to a number. Ports 10 and
        ' above are refused with a message and the guide.
        If ECUPORT < 10 Then
            ' The ECU is told to enable its bootloader and reboot, and the application's own
            ' serial link is closed so the PIC bootloader can open the port itself.
            If Bootloading = False Then
                FWfile = "Bootloading Status ECU"


                ' Without an active connection, the last remembered port is used.
                If IntX.rs232_connection = False Then
                    PicBootS.CommPort = "COM" & LastPort
                Else
                    PicBootS.CommPort = "COM" & IntX.mors232.Port
                End If
                label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("BootloaderEnable")


                IntX.AbilitaBootloader()

                label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("ECUReboot")

                ' The refresh timer is stopped so periodic polling does not address the ECU while
                ' it reboots.
                IntX.RefreshTimer.Enabled = False
                IntX.LOSTQPPC = 0


                IntX.attendi(1000)

                IntX.RiavviaEcuNow()

                ' The port must be released before ConnectToPIC can open it; the waits give the
                ' ECU time to restart into the bootloader.
                IntX.Rs232_close()
                IntX.rs232_connection = False
                IntX.attendi(1000)
                IntX.attendinoev(2000)
                label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("BootloaderConnection")


                label74.SelectionStart = label74.Text.Length
                label74.ScrollToCaret()
                If ConnectToPIC() = True Then
                    Target_device = PICbootloader.ReadDeviceID


                    ' On a mismatch, the device goes back to run mode, the dummy config write is
                    ' done and the failure path below restores the normal link.
                    If Target_device = Target_file(OpenFile.FileName) Then
                        WriteFirmware()
                        PICbootloader.GotoRunMode()
                    Else
                        PICbootloader.GotoRunMode()
                        WriteConfigMemDummy()
                        auto_programming = True

                        label74.Text = ""
                        IntX.attendinoev(1000)

                    End If
                Else
                    auto_programming = True
                End If
            Else

                ' When already in bootloader mode, the existing bootloader connection is written
                ' to directly.
                WriteFirmware()
                PICbootloader.GotoRunMode()
            End If
            DisconnectDev()


            Variabili_applicazione.FirmUpLog(FWfile, nomefile, label74.Text)
            ' auto_programming marks a failed connection or mismatched target: after the error
            ' box, the normal serial link is re-initialised on LastPort with the failure counter
            ' reset.
            If auto_programming = True Then
                MessageBox.Show(Languages.GetWord("fwerr"), "Firmware Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
                IntX.ComPort = LastPort
                IntX.rs232_init_check()
                IntX.COMFAILCOUNTER = 0
                IntX.rs232_connection = True

            End If
        Else

            MsgBox("Il numero di porta COM con la quale si è tentati di accedere alla ECU risulta essere superiore al 9. Occorre assegnare a questa un numero inferiore seguendo la procedura indicata nella guida.", MsgBoxStyle.Critical, "Invalid COM port number.")
            RentaDex_Browser.OpenPDFfile(15)
        End If

        ' Set on every branch, including the refused-port branch.
        PICbootloader.BootLoadDisable = True


        Button23.Enabled = True
        Button24.Enabled = True
        Cancel.Enabled = True
        Button7.Enabled = True
        ComboBox2.Enabled = True

    End Sub

    ''' <summary>
    ''' Steps run in a fixed order: erase program memory, erase the UserID range, write program
    ''' memory, write EEPROM, then config bytes. A status of -100, or -101 for writes, ends the
    ''' routine at once; any other status besides 1 only clears OperationResult, so the later steps
    ''' still run.
    ''' </summary>
    Public Sub WriteFirmware()

        Dim configFile As Object
        Dim lineval As String
        Dim configFileTxtStrm As Object
        Dim idx2 As Integer
        Dim _Status As Short

        Dim OperationResult As Boolean

        OperationResult = True

        ' In CMRESMODE the program range starts at &H800, so lower addresses are neither erased
        ' nor written here.
        If CMRESMODE = True Then

            PicBootS.ProgMemAddrL = &H800

        End If

        _Status = EraseRangeDevMem(PicBootS.ProgMemAddrL, PicBootS.ProgMemAddrH, "Program Memory")
        If _Status = -100 Then

            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("PMERint")
            Return
        ElseIf _Status = 1 Then

            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("PMERcom")
        Else
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("PMERfai")
            OperationResult = False
        End If

        label74.SelectionStart = label74.Text.Length
        label74.ScrollToCaret()

        _Status = EraseRangeDevMem(PicBootS.UserIDAddrL, PicBootS.UserIDAddrH, "EEPROM Memory")

        If _Status = -100 Then
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("EMERint")

            Return
        ElseIf _Status = 1 Then
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("EMERcom")
        Else
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("EMERfai")
            OperationResult = False
        End If
        label74.SelectionStart = label74.Text.Length
        label74.ScrollToCaret()


        ' The program image uses the device's write block and bytes per address; the EEPROM write
        ' below goes one byte at a time.
        _Status = WriteRangeDevMem(PicBootS.DeviceWrtBlock, PicBootS.DevBytesPerAddr, CByte(2), PicBootS.ProgMemFile, PicBootS.ProgMemAddrL, PicBootS.ProgMemAddrH, "Program Memory")
        If _Status = -100 Then
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("PMWRint")
            Return
        ElseIf _Status = -101 Then

            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("PMWRint")
            Return

        ElseIf _Status = 1 Then
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("PMWRcom")

        Else
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("PMWRfai")
            OperationResult = False
        End If

        label74.SelectionStart = label74.Text.Length
        label74.ScrollToCaret()

        _Status = WriteRangeDevMem(CByte(1), CByte(1), CByte(5), PicBootS.EEDataFile, PicBootS.EEDataAddrL, PicBootS.EEDataAddrH, "EEPROM Memory")
        If _Status = -100 Then
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("EMWRint")

            Return
        ElseIf _Status = -101 Then
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("EMWRint")

            Return
        ElseIf _Status = 1 Then
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("EMWRcom")

        Else
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("EMWRfai")
            OperationResult = False

        End If
        label74.SelectionStart = label74.Text.Length
        label74.ScrollToCaret()

        ' Returning here in CMRESMODE also skips the config write and the final Completed or
        ' Failed line.
        If CMRESMODE = True Then
            Return
        End If
        '*************************************************
        '     Write device Config memory
        '
        '*************************************************
        Dim iCfgValue As Byte()
        Dim idx3 As Integer
        ReDim iCfgValue(50)

        Try
            configFile = CreateObject("Scripting.FileSystemObject")
            ' The OpenTextFile arguments are 1 for reading, False to not create a missing file,
            ' and 0 for ASCII. A missing config file logs Failed and ends the routine.
            configFileTxtStrm = configFile.OpenTextFile(My.Application.Info.DirectoryPath & "\" & PicBootS.ConfigFile, 1, False, 0)
        Catch
            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("Failed")
            Return
        End Try


        '*************************************************
        '     Open and parse config file
        '

        lineval = configFileTxtStrm.ReadLine

        ' Only the first line is parsed: 16 two-digit hex bytes at columns 8, 11, 14 and on, one
        ' every three characters, so idx2 = 15 reads columns 53 and 54. Each byte goes to
        ' ConfigAddrL plus its index.
        For idx2 = 0 To 15

            iCfgValue(idx2) = Val("&H" & Mid(lineval, idx2 * 3 + 8, 2))

            idx3 = PicBootS.ConfigAddrL + idx2


            WriteConfig(idx3, iCfgValue(idx2))
            ' Each byte is 6.25 percent of 16, so the label shows 0% up to 93.75% and is cleared
            ' after the loop.
            Label150.Text = Languages.GetWord("Writing") & "CFG MEM : " & idx2 & " bytes " & "(" & idx2 * 6.25 & "%)"

        Next
        configFileTxtStrm.Close()


        label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("CMWRcom")

        Label150.Text = ""
        ' OperationResult is False when any erase or write above returned a status other than 1;
        ' the progress bar is then reset.
        If OperationResult = True Then


            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("Completed")

        Else

            label74.Text = label74.Text + vbCrLf + Format(Now, "HH:mm.ss") & " " & Languages.GetWord("Failed")

            ProgressBar1.Value = 0

        End If
        label74.SelectionStart = label74.Text.Length
        label74.ScrollToCaret()

    End Sub

End Class

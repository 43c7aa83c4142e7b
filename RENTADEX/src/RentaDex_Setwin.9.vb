' Drives a serial bootloader on a target device, erasing address ranges one block at a time and
' writing then verifying memory from text files of hex lines. Progress appears in Label150 and
' ProgressBar1, and a timestamped log builds up in label74. PicBootS holds the shared settings and
' port handle. AbortFlag is set to 1 when a long loop starts and cleared by DisconnectDev, and
' each loop checks it after DoEvents. ConnectToPIC must open the port before any erase or write.
' The erase and write routines return 1 on success, -100 on abort, -101 when verify mismatches
' were logged, and other negatives from the transport.
#Region "Imports"

Imports System.Math
Imports System.IO
Imports System.Drawing.Printing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Color


Imports KineticaRT.Controls
Imports KineticaRT.Controls.Dial
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Annotation
Imports ChartFX.WinForms.Borders
Imports ChartFX.WinForms.Base

#End Region


Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

#Region "Interface Elements"

#End Region


    ''' <summary>
    ''' Erases the program range, from a fixed start of 2048, and then the user ID range. It then
    ''' writes program memory and EEPROM data. A stage returning -100 or -101 stops the sequence,
    ''' and any other non-1 result is logged as a failure while later stages still run.
    ''' </summary>
    Public Sub ConfigMemRestore()
        Dim RetCode As Int16
        Dim BCmd As Byte
        Dim BlockSize As Byte
        Dim BytsPerAddr As Byte
        Dim Status As Boolean = True

        '******************************************************************************************************************
        PicBootS.ProgMemAddrL = 2048
        ' The erase has to come before the write, because the write stages only put in the lines
        ' found in each file.
        RetCode = EraseRangeDevMem(PicBootS.ProgMemAddrL, PicBootS.ProgMemAddrH, "Program Memory")
        If RetCode = -100 Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("PMERint")
            Exit Sub
        ElseIf RetCode = 1 Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("PMERcom")
        Else
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("PMERfai")
            Status = False
        End If
        ' Moving the caret to the end and scrolling keeps the newest log line in view.
        label74.SelectionStart = label74.Text.Length
        label74.ScrollToCaret()


        'erase config memory
        RetCode = EraseRangeDevMem(PicBootS.UserIDAddrL, PicBootS.UserIDAddrH, "EEPROM Memory")
        If RetCode = -100 Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("EMERint")
            Exit Sub
        ElseIf RetCode = 1 Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("EMERcom")
        Else
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("EMERfai")
            Status = False
        End If
        label74.SelectionStart = label74.Text.Length
        label74.ScrollToCaret()

        ' Program Memory
        BCmd = 2
        ' Command 2 writes program memory, and WriteRangeDevMem verifies with command 1 (BCom -
        ' 1).
        RetCode = WriteRangeDevMem(PicBootS.DeviceWrtBlock, PICbootloader.PicBootS.DevBytesPerAddr, BCmd, PICbootloader.PicBootS.ProgMemFile, PICbootloader.PicBootS.ProgMemAddrL, PICbootloader.PicBootS.ProgMemAddrH, "Program Memory")
        If RetCode = -100 Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("PMWRint")
            Exit Sub
        ElseIf RetCode = -101 Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("PMWRint")
            Exit Sub
        ElseIf RetCode = 1 Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("PMWRcom")
        Else
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("PMWRfai")
            Status = False
        End If
        label74.SelectionStart = label74.Text.Length
        label74.ScrollToCaret()


        ' EEPROM Data Memory
        BCmd = 5
        ' EEPROM is written one byte per block and one byte per address, so each file address is
        ' used as it is (divided by 1). Verify uses command 4.
        BlockSize = 1
        BytsPerAddr = 1
        RetCode = WriteRangeDevMem(BlockSize, BytsPerAddr, BCmd, PICbootloader.PicBootS.EEDataFile, PICbootloader.PicBootS.EEDataAddrL, PICbootloader.PicBootS.EEDataAddrH, "EEPROM Memory")
        If RetCode = -100 Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("EMWRint")
            Exit Sub
        ElseIf RetCode = -101 Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("EMWRint")
            Exit Sub
        ElseIf RetCode = 1 Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("EMWRcom")
        Else
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("EMWRfai")
            Status = False
        End If
        label74.SelectionStart = label74.Text.Length
        label74.ScrollToCaret()


    End Sub
    ''' <summary>
    ''' Parses a fixed hex record laid out like a data-file line and writes its 16 bytes to
    ''' consecutive config addresses starting at ConfigAddrL. The address field in the string is
    ''' skipped, not used.
    ''' </summary>
    Public Sub WriteConfigMemDummy()

        Dim dummy As String
        Dim BytesIn(50) As Byte
        Dim ii As Integer
        Dim target As Integer

        dummy = "300000 FF DE F2 FE FF FE FB FF FF BF FF BF FF FF FF FF"
        For ii = 0 To 15
            ' Mid is 1-based, and the 6-digit address plus a space fills characters 1 to 7. Byte
            ' ii therefore starts at ii*3+8: character 8 for byte 0, 11 for byte 1, and so on up
            ' to 53 for byte 15.
            BytesIn(ii) = Val("&H" & Mid$(dummy, ii * 3 + 8, 2))
            target = PicBootS.ConfigAddrL + ii
            Call WriteConfig(target, BytesIn(ii))
        Next

    End Sub
    ''' <summary>
    ''' Returns True only after the port opens and ReadVersion answers. Every failure path it
    ''' handles leaves PortHandle at 0 with the port closed.
    ''' </summary>
    Public Function ConnectToPIC() As Boolean
        ConnectToPIC = False
        Dim DevID As String
        Dim sRx(10) As Byte
        PicBootS.BitRate = "38400" 'MODIFICATO2
        label74.Text = label74.Text & vbCrLf & GetWord("Connection on ") & "" & PicBootS.CommPort & GetWord(" at") & " 38400 bps"
        On Error GoTo ErrorHandler
        ' Resetting the handle to 0 first makes sure that if OpenPIC raises, the error handler's >
        ' 0 test does not close a handle left over from an earlier session.
        PicBootS.PortHandle = 0
        PicBootS.PortHandle = OpenPIC(PicBootS.CommPort, PicBootS.BitRate, PicBootS.CommTimeOut)
        If (PicBootS.PortHandle < 0) Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " COM Port Error!"
            Exit Function
        End If

        ' A Nothing result means the device did not answer, so the port just opened is closed
        ' again.
        DevID = ReadVersion()
        If IsNothing(DevID) Then
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("devnotfound")
            'Close channel
            AbortFlag = 0
            If (PicBootS.PortHandle > 0) Then
                ClosePIC(PicBootS.PortHandle)
                PicBootS.PortHandle = 0
            End If

            Exit Function
        End If
        label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & DevID
        label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " Target device :" & ReadDeviceID()
        label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & PicBootS.DeviceName
        label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("Founded")
        ConnectToPIC = True
        Exit Function
' Reached through On Error for any runtime error after the port was opened. The function result
' stays False.
ErrorHandler:
        label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("Error") & Err.Description
        Err.Clear()
        If (PicBootS.PortHandle > 0) Then
            ClosePIC(PicBootS.PortHandle)
            PicBootS.PortHandle = 0
        End If
    End Function
    ''' <summary>
    ''' Clearing AbortFlag and then pumping messages lets a running erase or write loop see the
    ''' abort on its next pass. The handle is set to -1 here, whereas ConnectToPIC uses 0, and both
    ''' fail the &gt; 0 test.
    ''' </summary>
    Public Sub DisconnectDev()
        AbortFlag = 0
        System.Windows.Forms.Application.DoEvents()
        If (PicBootS.PortHandle > 0) Then
            ClosePIC(PicBootS.PortHandle)
            PicBootS.PortHandle = -1
        End If
        Exit Sub
    End Sub
    ''' <summary>
    ''' Reads InFile from the application folder one line at a time, writes each 16-byte record and
    ''' reads it back for comparison. Lines that fail verify with -12 are copied to the error log
    ''' and processing continues. Any other negative from write or verify ends the call with that
    ''' code. An empty file returns 1.
    ''' </summary>
    Public Function WriteRangeDevMem(ByRef BlockSize As Byte, ByRef BytsPerAddr As Byte, ByRef BCom As Byte, ByRef InFile As String, ByVal stadd As Integer, ByVal spadd As Integer, ByVal process As String) As Int16
        Dim readLine As String
        Dim BytesIn(50) As Byte
        Dim OutPut As PIC
        Dim RetCode As Int16
        Dim ErrCode As Int16
        Dim ii As Object
        Dim tot As Object
        Dim obFSO As Object
        Dim FileRead As Object
        Dim FileLog As Object
        Dim perc As Integer

        Try
            obFSO = CreateObject("Scripting.FileSystemObject")
            ' The arguments 1, False, 0 open the file for reading, do not create it, and use
            ' ASCII. The error log is recreated (overwrite True) on every call, so it only holds
            ' mismatches from this run.
            FileRead = obFSO.OpenTextFile(My.Application.Info.DirectoryPath & "\" & InFile, 1, False, 0)
            FileLog = obFSO.CreateTextFile(My.Application.Info.DirectoryPath & "\" & PicBootS.ErrorLogFile, True)
        Catch ex As Exception
            label74.Text = label74.Text & vbCrLf & Format(Now, "HH:mm.ss") & " " & GetWord("Error") & ex.Message
            If FileRead IsNot Nothing Then FileRead.Close()
            ' Leaving without assigning the result returns 0, and callers treat that like any
            ' other failure.
            Exit Function
        End Try

        AbortFlag = 1
        ErrCode = 1
        Do While FileRead.AtEndOfStream <> True
            System.Windows.Forms.Application.DoEvents()
            readLine = FileRead.ReadLine
            ' If verify mismatches were already recorded, an abort keeps -101 so the caller still
            ' learns about the log. Otherwise the result becomes -100.
            If AbortFlag = 0 Then
                If ErrCode = -101 Then Exit Do
                ErrCode = -100
                Exit Do

            End If

            ' A "1" is put before the six address digits and then removed by And &HFFFFFF. Integer
            ' division by BytsPerAddr turns the byte address into a device address. For example,
            ' "004000" gives &H1004000, which masks to &H4000 = 16384 and divides by 2 to give
            ' 8192.
            OutPut.BootAddr = (CInt(Val("&H1" & Mid(readLine, 1, 6))) And &HFFFFFF) \ BytsPerAddr ' MODIFICATO FirmUpd
            OutPut.BootCmd = BCom
            OutPut.BytesPerAddr = BytsPerAddr
            OutPut.BytesPerBlock = BlockSize
            OutPut.MaxRetrys = PicBootS.MaxRetry
            OutPut.BootDatLen = 16
            For ii = 0 To 15
                BytesIn(ii) = Val("&H" & Mid(readLine, ii * 3 + 8, 2))
            Next
            ' BytesIn(0) is passed ByRef, so the callee receives the start of the 16-byte buffer.
            RetCode = WritePIC(PicBootS.PortHandle, OutPut, BytesIn(0))
            If RetCode < 0 Then
                WriteRangeDevMem = RetCode
                FileRead.Close()
                FileLog.Close()
                Exit Function
            End If

            ' The verify command code is always one less than the write command code.
            OutPut.BootCmd = BCom - 1
            RetCode = VerifyPIC(PicBootS.PortHandle, OutPut, BytesIn(0))
            If RetCode < 0 Then
                If RetCode = -12 Then
                    FileLog.WriteLine(readLine)
                    ErrCode = -101
                Else
                    WriteRangeDevMem = RetCode
                    FileRead.Close()
                    FileLog.Close()
                    Exit Function
                End If
            ElseIf ErrCode <> -101 Then
                ErrCode = 1
            End If
            ' The percentage compares the device address with the range bounds and is clamped to
            ' 0–100 for the progress bar. For example, with stadd 0 and spadd 8192, tot is 81.92,
            ' and BootAddr 4096 gives 50%.
            tot = (spadd - stadd) / 100
            perc = (OutPut.BootAddr - stadd) / tot


            Me.Label150.Text = GetWord("Writing") & process & " : " & OutPut.BootAddr & " bytes (" & perc & "%)"
            If perc < 100 Then
                If perc > -1 Then
                    ProgressBar1.Value = perc
                Else
                    ProgressBar1.Value = 0
                End If
            Else
                ProgressBar1.Value = 100
            End If

        Loop
        WriteRangeDevMem = ErrCode

        Try
            FileRead.Close()
            FileLog.Close()
        Catch
        End Try

    End Function
    ''' <summary>
    ''' Erases from AddrL to AddrH inclusive, one DeviceErsBlock at a time, with one packet per
    ''' block. If AddrL is greater than AddrH nothing is sent and 1 is returned. A DeviceErsBlock of
    ''' 0 never moves the address forward, so only an abort would end the loop.
    ''' </summary>
    Public Function EraseRangeDevMem(ByRef AddrL As Integer, ByRef AddrH As Integer, ByVal process As String) As Int16
        Dim AddrCnt As Integer
        Dim ErrMsg As String
        Dim ErrCode As Int16
        Dim persend As Integer
        Dim PercTot As Object
        Dim BytesIn(10) As Byte

        ErrMsg = ""
        AbortFlag = 1
        AddrCnt = AddrL
        Do While AddrCnt < AddrH + 1
            System.Windows.Forms.Application.DoEvents()
            If AbortFlag = 0 Then GoTo AbortError
            ' The packet is command 3 with a count of 1, followed by the 24-bit address in
            ' little-endian order.
            BytesIn(0) = 3
            BytesIn(1) = 1
            ' For AddrCnt 2048 (&H800), the three address bytes are 0, 8, 0.
            BytesIn(2) = AddrCnt And 255
            BytesIn(3) = (AddrCnt And 65280) \ 256
            BytesIn(4) = (AddrCnt And 16711680) \ &H10000
            ErrCode = SendGetPacket(PicBootS.PortHandle, BytesIn(0), 5, 255, 5)
            If ErrCode < 0 Then
                EraseRangeDevMem = ErrCode
                Exit Function
            End If
            ' Progress is worked out after the step, so the last block can go past 100%. That is
            ' why the value is clamped before it is given to ProgressBar1.
            AddrCnt = AddrCnt + PicBootS.DeviceErsBlock
            PercTot = (AddrH - AddrL) / 100
            persend = (AddrCnt - AddrL) / PercTot
            Me.Label150.Text = GetWord("Erasing") & process & " : " & AddrCnt & " bytes (" & persend & "%)"
            If persend < 100 Then
                ProgressBar1.Value = persend
            Else
                ProgressBar1.Value = 100
            End If
        Loop
        ' Reaching here means every block in the range was acknowledged without a negative code.
        EraseRangeDevMem = 1
        Exit Function

AbortError:
        EraseRangeDevMem = -100
        Exit Function
    End Function


#Region "Events"


    ''' <summary>
    ''' Erases program memory and then config (user ID) memory with a busy cursor. An abort restores
    ''' the cursor and stops before the second range.
    ''' </summary>
    Private Sub Button15_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim RetCode As Int16

        Cursor = System.Windows.Forms.Cursors.AppStarting
        RetCode = EraseRangeDevMem(PicBootS.ProgMemAddrL, PicBootS.ProgMemAddrH, "Program Memory")
        If RetCode = -100 Then Cursor = System.Windows.Forms.Cursors.Default : Exit Sub
        If RetCode = 1 Then
        Else
        End If

        'erase config memory
        RetCode = EraseRangeDevMem(PicBootS.UserIDAddrL, PicBootS.UserIDAddrH, "Config Memory")
        If RetCode = -100 Then Cursor = System.Windows.Forms.Cursors.Default : Exit Sub
        If RetCode = 1 Then
        Else
        End If
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub
    ''' <summary>
    ''' Writes program memory, then EEPROM data, then config memory, and stops at the first abort or
    ''' mismatch result. A program-memory mismatch also opens the error log in the configured
    ''' editor.
    ''' </summary>
    Private Sub Button16_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim RetCode As Int16
        Dim shellret As Object
        Dim BCmd As Byte
        Dim BlockSize As Byte
        Dim BytsPerAddr As Byte


        Cursor = System.Windows.Forms.Cursors.AppStarting
        RetCode = WriteRangeDevMem(PicBootS.DeviceWrtBlock, PicBootS.DevBytesPerAddr, 2, PicBootS.ProgMemFile, PicBootS.ProgMemAddrL, PicBootS.ProgMemAddrH, "Program Memory")
        If RetCode = -100 Then Cursor = System.Windows.Forms.Cursors.Default : Exit Sub
        ' Shell is called with Wait False, so the editor opens and the handler returns at once.
        If RetCode = -101 Then Cursor = System.Windows.Forms.Cursors.Default : shellret = Shell(PicBootS.EditorFile & " """ & My.Application.Info.DirectoryPath & "\" & PicBootS.ErrorLogFile & """", AppWinStyle.NormalFocus, False, -1) : Exit Sub
        If RetCode = 1 Then
        Else
        End If

        ' EEPROM Data Memory
        BCmd = 5
        BlockSize = 1
        BytsPerAddr = 1
        RetCode = WriteRangeDevMem(BlockSize, BytsPerAddr, BCmd, PicBootS.EEDataFile, PicBootS.EEDataAddrL, PicBootS.EEDataAddrH, "EEPROM Memory")
        If RetCode = -100 Then Cursor = System.Windows.Forms.Cursors.Default : Exit Sub
        If RetCode = -101 Then Cursor = System.Windows.Forms.Cursors.Default : Exit Sub
        If RetCode = 1 Then
        Else
        End If

        ' Config Memory
        BlockSize = 1
        BytsPerAddr = 2
        RetCode = WriteRangeDevMem(PicBootS.DeviceWrtBlock, BlockSize, BytsPerAddr, PicBootS.UserIDFile, PicBootS.UserIDAddrL, PicBootS.UserIDAddrH, "Config Memory")
        If RetCode = -100 Then Cursor = System.Windows.Forms.Cursors.Default : Exit Sub
        If RetCode = -101 Then Cursor = System.Windows.Forms.Cursors.Default : Exit Sub
        If RetCode = 1 Then
        Else
        End If
        Cursor = System.Windows.Forms.Cursors.Default

    End Sub

    ''' <summary>
    ''' Lets the user pick a firmware file with the .dfw filter, starting from path_firmware.
    ''' </summary>
    Private Sub Button8_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ApriFile("Firm", "ECU Firmware File (*.dfw)|*.dfw", path_firmware, Comboinj.Text)
    End Sub


    Private Sub Button13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ViewDataFiles()
    End Sub


    ''' <summary>
    ''' Opens the program-memory and EEPROM data files side by side in the configured editor.
    ''' Neither Shell call waits for the editor.
    ''' </summary>
    Private Sub ViewDataFiles()
        Dim shellret As Object
        shellret = Shell(PicBootS.EditorFile & " """ & My.Application.Info.DirectoryPath & "\" & PicBootS.ProgMemFile & """", AppWinStyle.NormalFocus, False, -1)
        shellret = Shell(PicBootS.EditorFile & " """ & My.Application.Info.DirectoryPath & "\" & PicBootS.EEDataFile & """", AppWinStyle.NormalFocus, False, -1)
    End Sub


    ''' <summary>
    ''' Refreshes the acoustic-event settings and then loads the combo boxes from IntX.commutatore.
    ''' Durations are stored in tenths, so a valore of 25 shows as 2.5. Event selections are stored
    ''' 0-based and shown 1-based, so 0 shows as 1.
    ''' </summary>
    Private Sub sounden_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles sounden.CheckedChanged
        AggiornaEventiAcustici()
        ComboBox28.Text = (IntX.commutatore.AvvisoAcustico1_Lung1.valore) / 10
        ComboBox26.Text = (IntX.commutatore.AvvisoAcustico1_Lung0.valore) / 10
        ComboBox29.Text = (IntX.commutatore.AvvisoAcustico2_Lung1.valore) / 10
        ComboBox27.Text = (IntX.commutatore.AvvisoAcustico2_Lung0.valore) / 10
        ComboBox18.Text = IntX.commutatore.AvvisoPassaggioGas.valore + 1
        ComboBox19.Text = IntX.commutatore.AvvisoPassaggioBenzina.valore + 1
        ComboBox20.Text = IntX.commutatore.AvvisoCommutazioneAvv.valore + 1
        ComboBox22.Text = IntX.commutatore.AvvisoSpegnimentoMotore.valore + 1
        ComboBox23.Text = IntX.commutatore.AvvisoAutocommutazione.valore + 1
        ComboBox24.Text = IntX.commutatore.AvvisoErroriRilevati.valore + 1
        ComboBox25.Text = IntX.commutatore.AvvisoRiserva.valore + 1
    End Sub

    Private Sub Politone_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Politone.CheckedChanged
        AggiornaEventiAcustici()
    End Sub

    ''' <summary>
    ''' Clears the stored error codes through IntX and then reloads the list, so the display matches
    ''' the device state.
    ''' </summary>
    Private Sub Button11_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button11.Click
        IntX.CangellaCodiciErrore()
        CaricaCodiciErrore()
    End Sub
    Private Sub Button23_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button23.Click
        FirmwareUpload()
    End Sub
    ''' <summary>
    ''' Button23 (FirmwareUpload) is only enabled once a firmware file has been chosen here.
    ''' </summary>
    Private Sub Button24_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button24.Click
        ApriFile("Firm", "ECU Firmware File (*.dfw)|*.dfw", path_firmware, Comboinj.Text)
        Button23.Enabled = True
    End Sub
    ''' <summary>
    ''' Uses the same erase sequence as Button15_Click_1: program memory, then config memory,
    ''' stopping on abort.
    ''' </summary>
    Private Sub Button22_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button22.Click
        Dim RetCode As Int16

        Cursor = System.Windows.Forms.Cursors.AppStarting
        RetCode = EraseRangeDevMem(PicBootS.ProgMemAddrL, PicBootS.ProgMemAddrH, "Program Memory")
        If RetCode = -100 Then Cursor = System.Windows.Forms.Cursors.Default : Exit Sub
        If RetCode = 1 Then
        Else
        End If

        'erase config memory
        RetCode = EraseRangeDevMem(PicBootS.UserIDAddrL, PicBootS.UserIDAddrH, "Config Memory")
        If RetCode = -100 Then Cursor = System.Windows.Forms.Cursors.Default : Exit Sub
        If RetCode = 1 Then
        Else
        End If
        Cursor = System.Windows.Forms.Cursors.Default
    End Sub

#End Region

End Class

' Stand-in for the PC side of the ECU's serial bootloader (PICbootloader.PicBootS): the members RENTADEX calls, over System.IO.Ports.
Namespace PICbootloader

    ''' <summary>
    ''' Talks to the bootloader of the ECU on a serial port and turns Intel HEX files into the
    ''' text files the firmware page writes from (lines "AAAAAA XX XX ... XX", 16 bytes each).
    ''' Packets on the wire: STX, length, payload, checksum (the byte sum of length, payload
    ''' and checksum is 0). Payload: command, count, address low/high/upper, data.
    ''' Commands: 0 version, 1/2 read/write program memory (write count in blocks of
    ''' BytesPerBlock), 3 erase (count in erase blocks), 4/5 read/write EEPROM, 6/7 read/write
    ''' configuration, 8 run mode. The device answers a write with its command byte, a read with
    ''' the request header and the data, a refused packet with FF and the command.
    ''' </summary>
    Public Module PicBootS

        Public Structure PIC
            Public BootAddr As Integer
            Public BootCmd As Byte
            Public BytesPerAddr As Byte
            Public BytesPerBlock As Byte
            Public MaxRetrys As Byte
            Public BootDatLen As Byte
        End Structure

        ' The link and the device: a PIC18 part (one byte per address, 8-byte write blocks,
        ' 64-byte erase blocks).
        Public BitRate As String = "38400"
        Public CommPort As String = "COM1"
        Public CommTimeOut As Integer = 300
        Public PortHandle As Integer
        Public DeviceName As String = ""
        Public DeviceType As Integer = 1
        Public DeviceWrtBlock As Byte = 8
        Public DeviceErsBlock As Integer = 64
        Public DevBytesPerAddr As Byte = 1
        Public MaxRetry As Byte = 3
        Public AbortFlag As Integer
        Public BootLoadDisable As Boolean

        ' Set by ImportP18HEXFile / ImportP16HEXFile; the files are in the application folder.
        Public InFileName As String = ""
        Public ProgMemAddrL As Integer
        Public ProgMemAddrH As Integer
        Public EEDataAddrL As Integer
        Public EEDataAddrH As Integer
        Public UserIDAddrL As Integer
        Public UserIDAddrH As Integer
        Public ConfigAddrL As Integer
        Public ProgMemFile As String = "progmem.txt"
        Public EEDataFile As String = "eedata.txt"
        Public UserIDFile As String = "userid.txt"
        Public ConfigFile As String = "config.txt"
        Public ErrorLogFile As String = "errorlog.txt"
        Public EditorFile As String = "notepad.exe"

        Private Const STX As Byte = &HF
        Private Const CMD_VERSION As Byte = 0
        Private Const CMD_READ_PROG As Byte = 1
        Private Const CMD_WRITE_CONFIG As Byte = 7
        Private Const CMD_RUN As Byte = 8
        Private Const REFUSED As Byte = &HFF

        Private ReadOnly OpenPorts As New Dictionary(Of Integer, SerialPort)
        Private NextHandle As Integer = 1

        ''' <summary>Opens the port; returns a handle above 0, or -1 when the port can't be opened.</summary>
        Public Function OpenPIC(ByVal Port As String, ByVal Rate As String, ByVal TimeOut As Integer) As Integer
            Try
                Dim sp As New SerialPort(Port, CInt(Rate), Parity.None, 8, StopBits.One)
                sp.ReadTimeout = TimeOut
                sp.WriteTimeout = TimeOut
                sp.Open()
                sp.DiscardInBuffer()
                Dim handle As Integer = NextHandle
                NextHandle += 1
                OpenPorts(handle) = sp
                Return handle
            Catch ex As Exception
                Return -1
            End Try
        End Function

        Public Function ClosePIC(ByVal Handle As Integer) As Integer
            Dim sp As SerialPort = Nothing
            If Not OpenPorts.TryGetValue(Handle, sp) Then Return -1
            OpenPorts.Remove(Handle)
            Try
                sp.Close()
            Catch ex As IOException
            End Try
            Return 1
        End Function

        ''' <summary>The bootloader's version text, or Nothing when no bootloader answers on PortHandle.</summary>
        Public Function ReadVersion() As String
            Dim reply(255) As Byte
            Dim n As Integer = Transfer(PortHandle, New Byte() {CMD_VERSION, 2}, 2, reply, MaxRetry)
            If n < 4 OrElse reply(0) <> CMD_VERSION Then Return Nothing
            Return "Bootloader v" & reply(2) & "." & reply(3).ToString("00")
        End Function

        ''' <summary>The device ID's high byte as two hex digits (the firmware files' targets are "80" and "88"); "" when it can't be read.</summary>
        Public Function ReadDeviceID() As String
            Dim reply(255) As Byte
            Dim n As Integer = Transfer(PortHandle, New Byte() {CMD_READ_PROG, 2, &HFE, &HFF, &H3F}, 5, reply, MaxRetry)
            If n < 7 OrElse reply(0) <> CMD_READ_PROG Then Return ""
            Dim id As Integer = reply(6) * 256 + reply(5)
            DeviceName = "PIC18 device, ID " & id.ToString("X4")
            Return reply(6).ToString("X2")
        End Function

        ''' <summary>
        ''' Sends SendLen bytes starting at Packet (an array element passed by reference) and
        ''' copies up to ReceiveMax bytes of the answer back over them. Returns the answer's
        ''' length, -1 for a closed handle, -2 when nothing valid came back, -3 when refused.
        ''' </summary>
        Public Function SendGetPacket(ByVal Handle As Integer, ByRef Packet As Byte, ByVal SendLen As Integer, ByVal ReceiveMax As Integer, ByVal Retries As Integer) As Short
            Dim request(SendLen - 1) As Byte
            CopyFrom(request, Packet, SendLen)
            Dim reply(255) As Byte
            Dim n As Integer = Transfer(Handle, request, SendLen, reply, Retries)
            If n < 0 Then Return CShort(n)
            If n > 0 AndAlso reply(0) = REFUSED Then Return -3
            CopyTo(Packet, reply, Math.Min(n, ReceiveMax))
            Return CShort(n)
        End Function

        ''' <summary>Writes Info.BootDatLen bytes from Data at Info.BootAddr with command Info.BootCmd; 1 on success.</summary>
        Public Function WritePIC(ByVal Handle As Integer, ByRef Info As PIC, ByRef Data As Byte) As Short
            Dim blocks As Integer = Info.BootDatLen
            If Info.BytesPerBlock > 0 Then blocks = Info.BootDatLen \ Info.BytesPerBlock
            Dim request(4 + Info.BootDatLen) As Byte
            Header(request, Info.BootCmd, blocks, Info.BootAddr)
            Dim payload(Info.BootDatLen - 1) As Byte
            CopyFrom(payload, Data, Info.BootDatLen)
            Array.Copy(payload, 0, request, 5, Info.BootDatLen)
            Dim reply(255) As Byte
            Dim n As Integer = Transfer(Handle, request, request.Length, reply, Info.MaxRetrys)
            If n < 0 Then Return CShort(n)
            If n < 1 OrElse reply(0) <> Info.BootCmd Then Return -3
            Return 1
        End Function

        ''' <summary>Reads Info.BootDatLen bytes at Info.BootAddr with command Info.BootCmd and compares them with Data; -12 on a difference.</summary>
        Public Function VerifyPIC(ByVal Handle As Integer, ByRef Info As PIC, ByRef Data As Byte) As Short
            Dim request(4) As Byte
            Header(request, Info.BootCmd, Info.BootDatLen, Info.BootAddr)
            Dim reply(255) As Byte
            Dim n As Integer = Transfer(Handle, request, 5, reply, Info.MaxRetrys)
            If n < 0 Then Return CShort(n)
            If n <> 5 + Info.BootDatLen OrElse reply(0) <> Info.BootCmd Then Return -3
            Dim expected(Info.BootDatLen - 1) As Byte
            CopyFrom(expected, Data, Info.BootDatLen)
            For i As Integer = 0 To Info.BootDatLen - 1
                If reply(5 + i) <> expected(i) Then Return -12
            Next
            Return 1
        End Function

        ''' <summary>Writes one configuration byte at Address on PortHandle; 1 on success.</summary>
        Public Function WriteConfig(ByVal Address As Integer, ByVal Value As Byte) As Short
            Dim request(5) As Byte
            Header(request, CMD_WRITE_CONFIG, 1, Address)
            request(5) = Value
            Dim reply(255) As Byte
            Dim n As Integer = Transfer(PortHandle, request, 6, reply, MaxRetry)
            If n < 0 Then Return CShort(n)
            If n < 1 OrElse reply(0) <> CMD_WRITE_CONFIG Then Return -3
            Return 1
        End Function

        ''' <summary>Tells the bootloader on PortHandle to start the firmware; 1 on success.</summary>
        Public Function GotoRunMode() As Short
            Dim reply(255) As Byte
            Dim n As Integer = Transfer(PortHandle, New Byte() {CMD_RUN}, 1, reply, MaxRetry)
            If n < 0 Then Return CShort(n)
            If n < 1 OrElse reply(0) <> CMD_RUN Then Return -3
            Return 1
        End Function

        ''' <summary>
        ''' Splits a HEX file for a PIC18 part (byte addresses) into the data files: program
        ''' memory below &amp;H200000, user ID at &amp;H200000, configuration at &amp;H300000, EEPROM
        ''' data at &amp;HF00000. Returns the number of data bytes, or -2 for a bad file.
        ''' </summary>
        Public Function ImportP18HEXFile(ByVal FileName As String) As Integer
            Dim mem As SortedDictionary(Of Integer, Byte) = ReadHexFile(FileName)
            If mem Is Nothing Then Return -2
            Dim prog As New SortedDictionary(Of Integer, Byte)
            Dim ee As New SortedDictionary(Of Integer, Byte)
            Dim id As New SortedDictionary(Of Integer, Byte)
            Dim cfg As New SortedDictionary(Of Integer, Byte)
            For Each kv As KeyValuePair(Of Integer, Byte) In mem
                Dim a As Integer = kv.Key
                If a < &H200000 Then
                    prog(a) = kv.Value
                ElseIf a < &H200010 Then
                    id(a) = kv.Value
                ElseIf a >= &H300000 AndAlso a < &H300010 Then
                    cfg(a) = kv.Value
                ElseIf a >= &HF00000 AndAlso a < &HF10000 Then
                    ee(a - &HF00000) = kv.Value
                End If
            Next
            Return SaveDataFiles(prog, ee, id, cfg, &H200000, &H200007, &H300000)
        End Function

        ''' <summary>
        ''' The same for a PIC16 part, whose HEX addresses are twice the word addresses: program
        ''' memory below &amp;H4000, user ID at &amp;H4000, configuration at &amp;H400E, EEPROM data
        ''' at &amp;H4200 (one data byte per word).
        ''' </summary>
        Public Function ImportP16HEXFile(ByVal FileName As String) As Integer
            Dim mem As SortedDictionary(Of Integer, Byte) = ReadHexFile(FileName)
            If mem Is Nothing Then Return -2
            Dim prog As New SortedDictionary(Of Integer, Byte)
            Dim ee As New SortedDictionary(Of Integer, Byte)
            Dim id As New SortedDictionary(Of Integer, Byte)
            Dim cfg As New SortedDictionary(Of Integer, Byte)
            For Each kv As KeyValuePair(Of Integer, Byte) In mem
                Dim a As Integer = kv.Key
                If a < &H4000 Then
                    prog(a) = kv.Value
                ElseIf a < &H4008 Then
                    id(a) = kv.Value
                ElseIf a >= &H400E AndAlso a < &H4010 Then
                    cfg(a) = kv.Value
                ElseIf a >= &H4200 AndAlso a < &H4400 AndAlso (a And 1) = 0 Then
                    ee((a - &H4200) \ 2) = kv.Value
                End If
            Next
            Return SaveDataFiles(prog, ee, id, cfg, &H4000, &H4007, &H400E)
        End Function

        ' Reads an Intel HEX file into address -> byte; Nothing when a record is malformed.
        Private Function ReadHexFile(ByVal FileName As String) As SortedDictionary(Of Integer, Byte)
            Dim mem As New SortedDictionary(Of Integer, Byte)
            Dim upper As Integer = 0
            Try
                For Each raw As String In File.ReadAllLines(FileName)
                    Dim line As String = raw.Trim()
                    If line = "" Then Continue For
                    If Not line.StartsWith(":") OrElse line.Length < 11 OrElse (line.Length Mod 2) = 0 Then Return Nothing
                    Dim rec((line.Length - 1) \ 2 - 1) As Byte
                    Dim sum As Integer = 0
                    For i As Integer = 0 To rec.Length - 1
                        rec(i) = Convert.ToByte(line.Substring(1 + i * 2, 2), 16)
                        sum += rec(i)
                    Next
                    If (sum And 255) <> 0 OrElse rec.Length <> rec(0) + 5 Then Return Nothing
                    Dim offset As Integer = rec(1) * 256 + rec(2)
                    Select Case rec(3)
                        Case 0
                            For i As Integer = 0 To rec(0) - 1
                                mem(upper + offset + i) = rec(4 + i)
                            Next
                        Case 1
                            Exit For
                        Case 2
                            upper = (rec(4) * 256 + rec(5)) * 16
                        Case 4
                            upper = (rec(4) * 256 + rec(5)) * 65536
                    End Select
                Next
            Catch ex As Exception
                Return Nothing
            End Try
            If mem.Count = 0 Then Return Nothing
            Return mem
        End Function

        Private Function SaveDataFiles(ByVal prog As SortedDictionary(Of Integer, Byte), ByVal ee As SortedDictionary(Of Integer, Byte),
                                       ByVal id As SortedDictionary(Of Integer, Byte), ByVal cfg As SortedDictionary(Of Integer, Byte),
                                       ByVal idLow As Integer, ByVal idHigh As Integer, ByVal cfgAddr As Integer) As Integer
            If prog.Count = 0 Then Return -2
            Dim folder As String = ApplicationFolder()
            ProgMemAddrL = First(prog)
            ProgMemAddrH = Last(prog)
            EEDataAddrL = If(ee.Count > 0, First(ee), 0)
            EEDataAddrH = If(ee.Count > 0, Last(ee), 0)
            UserIDAddrL = idLow
            UserIDAddrH = idHigh
            ConfigAddrL = cfgAddr
            WriteLines(Path.Combine(folder, ProgMemFile), prog)
            WriteLines(Path.Combine(folder, EEDataFile), ee)
            WriteLines(Path.Combine(folder, UserIDFile), id)
            Dim config(15) As String
            For i As Integer = 0 To 15
                Dim v As Byte
                If Not cfg.TryGetValue(cfgAddr + i, v) Then v = 255
                config(i) = v.ToString("X2")
            Next
            File.WriteAllText(Path.Combine(folder, ConfigFile), cfgAddr.ToString("X6") & " " & String.Join(" ", config) & vbCrLf)
            Return prog.Count + ee.Count + id.Count + cfg.Count
        End Function

        ' One line per 16-byte row that holds data: address, then 16 bytes (FF where the file has none).
        Private Sub WriteLines(ByVal fileName As String, ByVal mem As SortedDictionary(Of Integer, Byte))
            Using w As New StreamWriter(fileName, False)
                Dim row As Integer = -1
                For Each a As Integer In mem.Keys
                    If (a And Not 15) = row Then Continue For
                    row = a And Not 15
                    Dim cells(15) As String
                    For i As Integer = 0 To 15
                        Dim v As Byte
                        If Not mem.TryGetValue(row + i, v) Then v = 255
                        cells(i) = v.ToString("X2")
                    Next
                    w.Write(row.ToString("X6") & " " & String.Join(" ", cells) & vbCrLf)
                Next
            End Using
        End Sub

        Private Function First(ByVal mem As SortedDictionary(Of Integer, Byte)) As Integer
            For Each a As Integer In mem.Keys
                Return a
            Next
            Return 0
        End Function

        Private Function Last(ByVal mem As SortedDictionary(Of Integer, Byte)) As Integer
            Dim result As Integer = 0
            For Each a As Integer In mem.Keys
                result = a
            Next
            Return result
        End Function

        Private Function ApplicationFolder() As String
            Dim entry As Reflection.Assembly = Reflection.Assembly.GetEntryAssembly()
            If entry IsNot Nothing Then Return Path.GetDirectoryName(entry.Location)
            Return AppDomain.CurrentDomain.BaseDirectory
        End Function

        Private Sub Header(ByVal request() As Byte, ByVal command As Byte, ByVal count As Integer, ByVal address As Integer)
            request(0) = command
            request(1) = CByte(count And 255)
            request(2) = CByte(address And 255)
            request(3) = CByte((address >> 8) And 255)
            request(4) = CByte((address >> 16) And 255)
        End Sub

        ' The callers pass the first element of their buffer by reference, as to a C library.
        Private Sub CopyFrom(ByVal target() As Byte, ByRef source As Byte, ByVal count As Integer)
            If count > 0 Then Runtime.CompilerServices.Unsafe.CopyBlockUnaligned(target(0), source, CUInt(count))
        End Sub

        Private Sub CopyTo(ByRef target As Byte, ByVal source() As Byte, ByVal count As Integer)
            If count > 0 Then Runtime.CompilerServices.Unsafe.CopyBlockUnaligned(target, source(0), CUInt(count))
        End Sub

        ' Sends one packet and waits for the answer packet; retries on silence or a bad checksum.
        ' Returns the answer's payload length, -1 for a handle that is not open, -2 when no valid answer came.
        Private Function Transfer(ByVal handle As Integer, ByVal request() As Byte, ByVal count As Integer, ByVal reply() As Byte, ByVal retries As Integer) As Integer
            Dim sp As SerialPort = Nothing
            If Not OpenPorts.TryGetValue(handle, sp) Then Return -1
            Dim frame(count + 2) As Byte
            Dim sum As Integer = count
            frame(0) = STX
            frame(1) = CByte(count)
            For i As Integer = 0 To count - 1
                frame(2 + i) = request(i)
                sum += request(i)
            Next
            frame(count + 2) = CByte((256 - (sum And 255)) And 255)
            For attempt As Integer = 1 To Math.Max(1, retries)
                Try
                    sp.DiscardInBuffer()
                    sp.Write(frame, 0, frame.Length)
                    Dim n As Integer = ReadFrame(sp, reply)
                    If n >= 0 Then Return n
                Catch ex As TimeoutException
                Catch ex As IOException
                End Try
            Next
            Return -2
        End Function

        ' Reads STX, length, payload, checksum; -1 when the checksum is wrong. Throws TimeoutException on silence.
        Private Function ReadFrame(ByVal sp As SerialPort, ByVal reply() As Byte) As Integer
            Do
            Loop Until sp.ReadByte() = STX
            Dim n As Integer = sp.ReadByte()
            Dim sum As Integer = n
            For i As Integer = 0 To n - 1
                reply(i) = CByte(sp.ReadByte())
                sum += reply(i)
            Next
            sum += sp.ReadByte()
            If (sum And 255) <> 0 Then Return -1
            Return n
        End Function

    End Module

End Namespace

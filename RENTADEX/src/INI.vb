' Persists the application's settings in RENTADEX.ini beside the executable, one value per line,
' and loads them back into the shared variables. INISave writes four header lines followed by the
' settings. INIOpen skips those four lines and assigns the settings in exactly the same sequence.
' The two routines must therefore be edited together: adding, removing or reordering a line in one
' without the other shifts every later value. Several settings pass through Crypto encryption on
' save and the matching decryption on load.
Imports System.IO


Module INI
    ''' <summary>
    ''' Creating the writer from just a path replaces any existing file, so the whole settings list
    ''' is rewritten each time rather than appended.
    ''' </summary>
    Public Sub INISave()
        Dim StrFile As String = My.Application.Info.DirectoryPath & "\RENTADEX.ini"
        Dim tr As StreamWriter

        Dim str As String = ""

        tr = New StreamWriter(StrFile)

        ' The four header lines (title, file path, save date and time) are informational only;
        ' INIOpen reads and discards them.
        tr.WriteLine(VarApp.nome_applicazione + " - Ini file")
        tr.WriteLine(StrFile)
        tr.WriteLine(Format(Now, "dd/MM/yyyy"))
        tr.WriteLine(Format(Now, "HH:mm:ss"))
        tr.WriteLine(LangFile)
        tr.WriteLine(StartupAutoConnection)
        tr.WriteLine(AcquisizBenzMinRpmMin)
        tr.WriteLine(AcquisizBenzMinRpmMax)
        tr.WriteLine(AcquisizBenzMinTempoMin)
        tr.WriteLine(AcquisizBenzMinTempoMax)
        tr.WriteLine(AcquisizBenzMinMapMin)
        tr.WriteLine(AcquisizBenzMinMapMax)
        tr.WriteLine(CalGasRegMapMin)
        tr.WriteLine(CalGasRegMapMax)
        tr.WriteLine(AcquisizBenzMinNScan)
        tr.WriteLine(AcquisizBenzRegNScan)
        tr.WriteLine(CalGasMinNScanCorr)
        tr.WriteLine(RegStab)
        tr.WriteLine(CalgasMinDerivaGrandissima)
        tr.WriteLine(CalgasMinDerivaGrande)
        tr.WriteLine(CalgasMinDerivaPiccola)
        tr.WriteLine(CalgasMinDerivaGrandissimaFattoreCorrezione)
        tr.WriteLine(CalgasMinDerivaGrandeFattoreCorrezione)
        tr.WriteLine(CalgasMinDerivaPiccolaFattoreCorrezione)
        tr.WriteLine(CalGasMinIntegratoreMin)
        tr.WriteLine(CalGasMinIntegratoreMax)
        tr.WriteLine(CalGasMinTolleranzaTempo)
        ' From here, values alternate between encrypted and plain text; tunewaittime is written
        ' unencrypted and must be read back without decryption at the same position.
        tr.WriteLine(Crypto.EncryptString(CStr(UseLastCom)))
        tr.WriteLine(Crypto.EncryptString(LastPort))
        tr.WriteLine(Crypto.EncryptString(CStr(TroubleCheck)))
        tr.WriteLine(Crypto.EncryptString(CStr(FirmwareCheck)))
        tr.WriteLine(Crypto.EncryptString(ModType))
        tr.WriteLine(Crypto.EncryptString(AexpMod))
        tr.WriteLine(tunewaittime)
        tr.WriteLine(Crypto.EncryptString(CStr(MatrixIntFlag)))

        tr.Close()
        tr = Nothing

    End Sub
    Friend Sub INIOpen()
        Try

            ' Any failure opening the file, such as it not existing yet on first run, is swallowed
            ' by the outer Catch, leaving every setting at its current value.
            Dim StrFile As String = My.Application.Info.DirectoryPath & "\RENTADEX.ini"
            Dim tr As New StreamReader(StrFile)

            Dim strTemp As String

            Try
                strTemp = tr.ReadLine                                                 'retrieves all lines from file
                strTemp = tr.ReadLine
                strTemp = tr.ReadLine
                strTemp = tr.ReadLine
                LangFile = tr.ReadLine
                ' Booleans were written in their text form, e.g. "True", which CBool converts
                ' back; a missing line or non-numeric text throws and jumps to the inner Catch.
                StartupAutoConnection = CBool(tr.ReadLine)
                AcquisizBenzMinRpmMin = CInt(tr.ReadLine)
                AcquisizBenzMinRpmMax = CInt(tr.ReadLine)
                AcquisizBenzMinTempoMin = CInt(tr.ReadLine)
                AcquisizBenzMinTempoMax = CInt(tr.ReadLine)
                AcquisizBenzMinMapMin = CInt(tr.ReadLine)
                AcquisizBenzMinMapMax = CInt(tr.ReadLine)
                CalGasRegMapMin = CInt(tr.ReadLine)
                CalGasRegMapMax = CInt(tr.ReadLine)
                AcquisizBenzMinNScan = CInt(tr.ReadLine)
                AcquisizBenzRegNScan = CInt(tr.ReadLine)
                CalGasMinNScanCorr = CInt(tr.ReadLine)
                RegStab = CInt(tr.ReadLine)
                CalgasMinDerivaGrandissima = CInt(tr.ReadLine)
                CalgasMinDerivaGrande = CInt(tr.ReadLine)
                CalgasMinDerivaPiccola = CInt(tr.ReadLine)
                CalgasMinDerivaGrandissimaFattoreCorrezione = CInt(tr.ReadLine)
                CalgasMinDerivaGrandeFattoreCorrezione = CInt(tr.ReadLine)
                CalgasMinDerivaPiccolaFattoreCorrezione = CInt(tr.ReadLine)
                CalGasMinIntegratoreMin = CInt(tr.ReadLine)
                CalGasMinIntegratoreMax = CInt(tr.ReadLine)
                CalGasMinTolleranzaTempo = CInt(tr.ReadLine)
                UseLastCom = CBool(Crypto.DecryptString(tr.ReadLine))
                LastPort = Crypto.DecryptString(tr.ReadLine)
                TroubleCheck = CBool(Crypto.DecryptString(tr.ReadLine))
                FirmwareCheck = CBool(Crypto.DecryptString(tr.ReadLine))
                ModType = Crypto.DecryptString(tr.ReadLine)
                AexpMod = Crypto.DecryptString(tr.ReadLine)
                tunewaittime = CInt(tr.ReadLine)
                MatrixIntFlag = CBool(Crypto.DecryptString(tr.ReadLine))

                tr.Close()
                tr = Nothing

            Catch
                ' A failure partway through leaves the settings read so far updated and the rest
                ' untouched, so the in-memory state can mix file values with earlier ones.
                tr.Close()
                tr = Nothing
            End Try


        Catch

        End Try

        ' Applied whether or not loading succeeded, so an empty mode always falls back to EASY.
        If ModType = "" Then ModType = "EASY"
    End Sub

End Module

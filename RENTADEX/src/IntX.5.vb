Partial Public Class IntX
    Inherits System.Windows.Forms.Form









    ''' <summary>
    ''' Writes one text field into a memory page by read-modify-write: it fetches 250 bytes into
    ''' appbuffer, overwrites only the bytes of obj's field, and writes the whole buffer to page.
    ''' Bytes outside the field are sent with whatever the read left in appbuffer. obj.indirizzo
    ''' plus lenght must stay within 0..255, the bounds of appbuffer. Otherwise an index exception
    ''' is raised after RefreshTimer has been stopped and commbusy has been set.
    ''' </summary>
    Sub ProgramMemoryWriteBK(ByVal DataArray As String, ByVal obj As segnale_stringa, ByVal page As segnale, ByVal lenght As Byte)
        commbusy = True
        Dim i As Short
        Dim appbuffer(255) As Byte
        RefreshTimer.Stop()
        AzzeraListaSegnali()
        ' The page image is requested through ECU.identita and read after a 50 ms wait. The field
        ' edit below needs this image first, so that the rest of the page is written back as it
        ' was read.
        TrasmettiArray(ECU.identita, True, 250)
        attendinoev(50)
        RecuperoDatiDaBufferRXinVect(appbuffer, 0, 250)

        ' Each character goes to its own byte starting at the field address. For example, "ABC" at
        ' indirizzo 40 fills bytes 40, 41 and 42.
        For i = 0 To Len(DataArray) - 1
            appbuffer(obj.indirizzo + i) = myasc(Mid$(DataArray, i + 1, 1))
        Next
        ' i keeps the value left by the copy loop (Len of DataArray), so padding runs from just
        ' past the text up to lenght inclusive. With "ABC" and lenght 7, offsets 3 to 7 are
        ' padded. If the text is longer than lenght, nothing is padded.
        For i = i To lenght
            appbuffer(obj.indirizzo + i) = myasc(Nothing)
        Next
        attendinoev(50)
        ProgramMemoryWrite(appbuffer, page)
        commbusy = False
        RefreshTimer.Start()
    End Sub


    ''' <summary>
    ''' Builds a new port object and configures it, but does not open it. Callers either open it
    ''' through rs232_init_check or rely on the calibration or search routines. Each call replaces
    ''' mors232.
    ''' </summary>
    Public Sub Rs232_init()
        mors232 = New Rs232.Rs232
        With mors232
            .BaudRate = 19200
            .DataBit = 8
            .StopBit = Rs232.Rs232.DataStopBit.StopBit_1
            .Parity = Rs232.Rs232.DataParity.Parity_None
            .Timeout = Variabili_applicazione.porttimeout
            .Port = Me.ComPort
        End With
        ' Both transmit and receive buffers are purged, so a new session starts without stale
        ' bytes.
        mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.TxClear)
        mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.RXClear)
        ' portmirror is pointed at the same port object, so code that uses portmirror sees this
        ' port.
        portmirror = mors232


    End Sub
    Sub Rs232_close()
        mors232.Close()
        Me.rs232_connection = False

    End Sub

    ''' <summary>
    ''' Opens the port only when no connection is flagged, so repeated calls do not re-create an
    ''' open port.
    ''' </summary>
    Sub rs232_init_check()
        If Me.rs232_connection = False Then
            Rs232_init()
            mors232.Open()
            Me.rs232_connection = True

        End If
    End Sub

    ''' <summary>
    ''' Connects on the port number given by the caller. Success depends on CalibraturaVelocita. On
    ''' success it finishes the session setup; on failure it closes the port and shows a message
    ''' box. In both cases the form is hidden and commbusy is lowered at the end.
    ''' </summary>
    Sub StabiliscoComunicazioneMANU(ByVal portstring As Byte)

        commbusy = True

        Me.Visible = True
        Label1.Text = " - Serial Communication Establish.."

        ' This replaces the previous label text before the repaint, so only this message is shown.
        Label1.Text = "Manual Port Setting.."
        Me.Refresh()
        Me.ComPort = portstring
        Rs232_init()
        If CalibraturaVelocita() = True Then
            rs232_connection = True
            Label1.Text = Label1.Text & " device found on COM" & mors232.Port
            Label1.Text = "Connected on COM" & mors232.Port & " @" & mors232.BaudRate
            Me.Refresh()
            StabiliscoComunicazioneDO()
        Else
            ' On failure the port created by Rs232_init is closed and the connection flag is
            ' cleared before the user is told.
            mors232.Close()
            rs232_connection = False
            Label1.Text = Label1.Text & " device not found!"
            Me.Refresh()
            rs232_connection = False

            MsgBox("None device found!", , "Device Search System")

        End If
        Me.Visible = False
        commbusy = False
    End Sub


    ''' <summary>
    ''' Same flow as the manual version, except that IndividuaPorta searches listaporte for the
    ''' device instead of using a fixed port. On success, mors232 is expected to hold the port that
    ''' was found, because its Port and BaudRate are shown.
    ''' </summary>
    Sub StabiliscoComunicazioneAUTO()
        commbusy = True
        Me.Visible = True
        Label1.Text = " - Serial Communication Establish.."

        Label1.Text = "Auto Port Searching.."
        Me.Refresh()
        If IndividuaPorta(Me.listaporte) = True Then

            rs232_connection = True
            Label1.Text = Label1.Text & " device found on COM" & mors232.Port
            Label1.Text = "Connected on COM" & mors232.Port & " @" & mors232.BaudRate
            Me.Refresh()
            StabiliscoComunicazioneDO()
        Else
            mors232.Close()
            rs232_connection = False

            Label1.Text = Label1.Text & " device not found!"
            Me.Refresh()
            rs232_connection = False

            MsgBox("None device found!", , "Device Search System")

        End If
        Me.Visible = False
        commbusy = False
    End Sub

    ''' <summary>
    ''' The DebugMode labels only report progress. The actual effect is the final state: the
    ''' connection is flagged, portmirror is aligned, the port is saved as LastPort and lostcomm is
    ''' cleared.
    ''' </summary>
    Sub StabiliscoComunicazioneDO()

        If DebugMode = True Then Label1.Text = "Baud Rate Calibration.."
        Me.Refresh()

        If DebugMode = True Then Label1.Text = "Result " & mors232.BaudRate & " bps"
        Me.Refresh()

        If DebugMode = True Then Label1.Text = "Communication Protocol Recognition.."

        Me.Refresh()

        If DebugMode = True Then Label1.Text = "Work Session Prepare.."
        Me.Refresh()


        If DebugMode = True Then Label1.Text = "ECU Type Acknowledgment.."
        Me.Refresh()

        Me.rs232_connection = True
        portmirror = mors232
        ' Saving the port number lets a later session start from the last port that worked.
        Variabili_applicazione.LastPort = mors232.Port
        lostcomm = False

        Me.Visible = False

    End Sub

    ''' <summary>
    ''' Reads one string signal. It requests up to limite bytes for ss, waits 20 ms and then parses
    ''' the receive buffer into obj. Every caller shown passes the same object as both ss and obj,
    ''' so the value is stored in the signal that was requested.
    ''' </summary>
    Sub RecuperaSegnaleStringa(ByVal ss As segnale_stringa, ByVal obj As Object, ByVal limite As Byte)
        AzzeraListaSegnali()
        TrasmettiArray(ss, True, limite)
        attendinoev(20)
        RecuperoDatiDaBufferRXinVectStr(obj, limite)

    End Sub

    ''' <summary>
    ''' Full login sequence. It reads the ECU type, loads the general addresses, reads seven
    ''' identity and installation strings, picks the platform address table from the identity
    ''' prefix, and finally reads the setup groups through LeggiSetupVari. RefreshTimer stays
    ''' disabled for the whole sequence.
    ''' </summary>
    Sub get_ecu_identity()
        recjump = True
        Me.RefreshTimer.Enabled = False
        commbusy = True
        Label1.Text = " - ECU Login.."
        Label1.Text = Me.ECU.identita.nome
        Me.Refresh()
        AzzeraListaSegnali()

        ' ECU_type is read first because the write routines branch on its value.
        get_data(Me.ECU.ECU_type, True, 1, 0, 1)

        TrasmettiRichiesteSegnali()
        commbusy = False
        RecuperoDatiDaBufferRX()

        ' The general address table is loaded before the string reads, and the platform table only
        ' after identita is known.
        load_addresses()

        RecuperaSegnaleStringa(Me.ECU.identita, Me.ECU.identita, 15)
        RecuperaSegnaleStringa(Me.ECU.datacollaudo, Me.ECU.datacollaudo, 5)
        RecuperaSegnaleStringa(Me.ECU.collaudatore, Me.ECU.collaudatore, 15)
        RecuperaSegnaleStringa(Me.ECU.versione, Me.ECU.versione, 7)
        RecuperaSegnaleStringa(Me.ECU.datainstallazione, Me.ECU.datainstallazione, 5)
        RecuperaSegnaleStringa(Me.ECU.installatore, Me.ECU.installatore, 31)
        RecuperaSegnaleStringa(Me.ECU.versioneEE, Me.ECU.versioneEE, 7)



        ' The platform is chosen from the first four characters of the identity. For example,
        ' "IMP4..." loads the IMP6 table and shows "Platform : IMP6". Only "IMP8" loads the IMP8
        ' table; every other prefix, unknown ones included, falls back to the IMP6 table.
        Select Case Mid$(ECU.identita.valore, 1, 4)
            Case "IMP8"
                load_addressesIMP8()
                platform = "Platform : oCtANe"
            Case "IMP6"
                load_addressesIMP6()
                platform = "Platform : IMP6"

            Case "IMP4"
                load_addressesIMP6()
                platform = "Platform : IMP6"
            Case "IEP6"
                load_addressesIMP6()
                platform = "Platform : InjEmulator 6"
            Case Else
                load_addressesIMP6()
                platform = "Platform : Unknow"


        End Select

        ' Setup groups are read only after the platform table is loaded, so they use those
        ' addresses.
        LeggiSetupVari()
        commbusy = False
        Me.RefreshTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Lighter form of get_ecu_identity. It reads only the type, identita and versioneEE, loads the
    ''' same tables, and skips the other identity strings and LeggiSetupVari.
    ''' </summary>
    Sub get_ecu_identity_only()
        recjump = True
        Me.RefreshTimer.Enabled = False
        commbusy = True
        Me.Refresh()
        AzzeraListaSegnali()

        get_data(Me.ECU.ECU_type, True, 1, 0, 1)

        TrasmettiRichiesteSegnali()
        commbusy = False
        RecuperoDatiDaBufferRX()

        load_addresses()

        RecuperaSegnaleStringa(Me.ECU.identita, Me.ECU.identita, 15)
        RecuperaSegnaleStringa(Me.ECU.versioneEE, Me.ECU.versioneEE, 7)
        Select Case Mid$(ECU.identita.valore, 1, 4)
            Case "IMP8"
                load_addressesIMP8()
                platform = "Platform : oCtANe"
            Case "IMP6"
                load_addressesIMP6()
                platform = "Platform : IMP6"

            Case "IMP4"
                load_addressesIMP6()
                platform = "Platform : IMP6"
            Case "IEP6"
                load_addressesIMP6()
                platform = "Platform : InjEmulator 6"
            Case Else
                load_addressesIMP6()
                platform = "Platform : Unknow"


        End Select



        commbusy = False
        Me.RefreshTimer.Enabled = True


    End Sub
    Sub get_ecutype()
        get_ecu_identity_only()
    End Sub

    ''' <summary>
    ''' Reads the four fitting strings. The limits are 31, 7, 31 and 31 bytes, one less than the
    ''' sizes written by set_ecu_fittdata.
    ''' </summary>
    Sub get_ecu_fittdata()
        recjump = True
        If DebugMode = True Then Label1.Text = "Get ECU Fitting Data"
        commbusy = True
        Me.RefreshTimer.Enabled = False

        RecuperaSegnaleStringa(Me.ECU.automobile, Me.ECU.automobile, 31)
        RecuperaSegnaleStringa(Me.ECU.targa, Me.ECU.targa, 7)
        RecuperaSegnaleStringa(Me.ECU.sistemautilizz, Me.ECU.sistemautilizz, 31)
        RecuperaSegnaleStringa(Me.ECU.note, Me.ECU.note, 31)

        commbusy = False
        Me.RefreshTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Writes the identity, test and installation strings. For ECU_type 0 each field goes out
    ''' through SetStringEE; for any other type the page is read, patched and written back in one
    ''' ProgramMemoryWrite.
    ''' </summary>
    Sub set_ecuparam()
        recjump = True
        commbusy = True


        Me.RefreshTimer.Enabled = False

        If DebugMode = True Then Label1.Text = "Set ECU Fitting Data"
        Dim appbuffer(255) As Byte
        Dim i As Integer


        Select Case Me.ECU.ECU_type.valore
            Case 0

                Me.attendinoev(50)
                SetStringEE(ECU.identita, ECU.identita.valore, 16)
                SetStringEE(ECU.datacollaudo, ECU.datacollaudo.valore, 6)
                SetStringEE(ECU.collaudatore, ECU.collaudatore.valore, 16)
                SetStringEE(ECU.datainstallazione, ECU.datainstallazione.valore, 6)
                SetStringEE(ECU.installatore, ECU.installatore.valore, mappabenzina_rpm)

            Case Else


                ' The page image is fetched through the versione request and placed at offset 0,
                ' so each field's indirizzo indexes appbuffer directly.
                AzzeraListaSegnali()
                TrasmettiArray(ECU.versione, True, 250)
                attendinoev(20)
                RecuperoDatiDaBufferRXinVect(appbuffer, 0, 250)

                ' Each field is copied and then padded through its end index: identita to 16,
                ' datacollaudo to 5, collaudatore to 15, versione to 7, datainstallazione to 5 and
                ' installatore to 31. For example, a datacollaudo of "0312" fills offsets 0 to 3
                ' and pads 4 and 5.
                For i = 0 To Len(ECU.identita.valore) - 1
                    appbuffer(Me.ECU.identita.indirizzo + i) = myasc(Mid$(ECU.identita.valore, i + 1, 1))
                Next
                ' The padding loop starts where the copy loop stopped. A string already longer
                ' than its end index gets no padding and keeps all its characters.
                For i = i To 16
                    appbuffer(Me.ECU.identita.indirizzo + i) = myasc(Nothing)
                Next

                For i = 0 To Len(ECU.datacollaudo.valore) - 1
                    appbuffer(Me.ECU.datacollaudo.indirizzo + i) = myasc(Mid$(ECU.datacollaudo.valore, i + 1, 1))
                Next
                For i = i To 5
                    appbuffer(Me.ECU.datacollaudo.indirizzo + i) = myasc(Nothing)
                Next

                For i = 0 To Len(ECU.collaudatore.valore) - 1
                    appbuffer(Me.ECU.collaudatore.indirizzo + i) = myasc(Mid$(ECU.collaudatore.valore, i + 1, 1))
                Next
                For i = i To 15
                    appbuffer(Me.ECU.collaudatore.indirizzo + i) = myasc(Nothing)
                Next

                For i = 0 To Len(ECU.versione.valore) - 1
                    appbuffer(Me.ECU.versione.indirizzo + i) = myasc(Mid$(ECU.versione.valore, i + 1, 1))
                Next
                For i = i To 7
                    appbuffer(Me.ECU.versione.indirizzo + i) = myasc(Nothing)
                Next

                For i = 0 To Len(ECU.datainstallazione.valore) - 1
                    appbuffer(Me.ECU.datainstallazione.indirizzo + i) = myasc(Mid$(ECU.datainstallazione.valore, i + 1, 1))
                Next
                For i = i To 5
                    appbuffer(Me.ECU.datainstallazione.indirizzo + i) = myasc(Nothing)
                Next

                For i = 0 To Len(ECU.installatore.valore) - 1
                    appbuffer(Me.ECU.installatore.indirizzo + i) = myasc(Mid$(ECU.installatore.valore, i + 1, 1))
                Next
                For i = i To 31
                    appbuffer(Me.ECU.installatore.indirizzo + i) = myasc(Nothing)
                Next

                ' All patched fields go out in a single page write, followed by a 100 ms pause
                ' before the timer is re-enabled.
                ProgramMemoryWrite(appbuffer, Me.ECU.Page_ID)
                attendinoev(100)
        End Select
        commbusy = False
        Me.RefreshTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Sets the channel count on the ECU and in numero_canali.valore. Type 0 sends a signal write;
    ''' other types rewrite one byte of the page image. Unlike the other write routines, it leaves
    ''' RefreshTimer as it is.
    ''' </summary>
    Sub channelrestorer(ByVal nchannels As Byte)
        recjump = True
        commbusy = True
        Me.ECU.numero_canali.valore = nchannels
        Select Case Me.ECU.ECU_type.valore
            Case 0
                AzzeraListaSegnali()
                set_data(Me.ECU.numero_canali, nchannels, True, 1, 0, 1)
                TrasmettiScrittureSegnali()
            Case Else
                Dim appbuffer(255) As Byte

                AzzeraListaSegnali()
                TrasmettiArray(Me.ECU.versione, True, 250)

                attendinoev(100)
                RecuperoDatiDaBufferRXinVect(appbuffer, 0, 250)
                ' Only the byte at numero_canali.indirizzo changes; the rest of the 250-byte read
                ' is written back as it was read.
                appbuffer(Me.ECU.numero_canali.indirizzo) = Me.ECU.numero_canali.valore
                attendinoev(100)
                ProgramMemoryWrite(appbuffer, Me.ECU.Page_ID)
        End Select
        commbusy = False

    End Sub

    ''' <summary>
    ''' Writes the four fitting strings. Type 0 uses SetStringEE with sizes 32, 8, 32 and 32. Other
    ''' types patch a 255-byte page read, where padding to end index 31 or 7 gives fields of the
    ''' same 32 and 8 bytes.
    ''' </summary>
    Sub set_ecu_fittdata()
        recjump = True
        commbusy = True
        modalita = ""

        Me.RefreshTimer.Enabled = False
        Dim i As Integer

        Select Case Me.ECU.ECU_type.valore

            Case 0


                Me.attendinoev(50)

                SetStringEE(ECU.automobile, ECU.automobile.valore, 32)

                SetStringEE(ECU.targa, ECU.targa.valore, 8)

                SetStringEE(ECU.sistemautilizz, ECU.sistemautilizz.valore, 32)

                SetStringEE(ECU.note, ECU.note.valore, 32)


            Case Else
                Dim appbuffer(255) As Byte

                AzzeraListaSegnali()
                ' This read asks for 255 bytes, while the other page reads here ask for 250.
                TrasmettiArray(ECU.versione, True, 255)
                attendinoev(100)
                RecuperoDatiDaBufferRXinVect(appbuffer, 0, 255)
                attendinoev(10)
                For i = 0 To Len(ECU.automobile.valore) - 1
                    appbuffer(Me.ECU.automobile.indirizzo + i) = myasc(Mid$(ECU.automobile.valore, i + 1, 1))
                Next
                For i = i To 31
                    appbuffer(Me.ECU.automobile.indirizzo + i) = myasc(Nothing)
                Next

                For i = 0 To Len(ECU.targa.valore) - 1
                    appbuffer(Me.ECU.targa.indirizzo + i) = myasc(Mid$(ECU.targa.valore, i + 1, 1))
                Next
                For i = i To 7
                    appbuffer(Me.ECU.targa.indirizzo + i) = myasc(Nothing)
                Next

                For i = 0 To Len(ECU.sistemautilizz.valore) - 1
                    appbuffer(Me.ECU.sistemautilizz.indirizzo + i) = myasc(Mid$(ECU.sistemautilizz.valore, i + 1, 1))
                Next
                For i = i To 31
                    appbuffer(Me.ECU.sistemautilizz.indirizzo + i) = myasc(Nothing)
                Next
                For i = 0 To Len(ECU.note.valore) - 1
                    appbuffer(Me.ECU.note.indirizzo + i) = myasc(Mid$(ECU.note.valore, i + 1, 1))
                Next
                ' For example, a note of 10 characters fills offsets 0 to 9 and pads 10 to 31.
                For i = i To 31
                    appbuffer(Me.ECU.note.indirizzo + i) = myasc(Nothing)
                Next

                ProgramMemoryWrite(appbuffer, Me.ECU.Page_ID)

                attendinoev(100)
        End Select
        commbusy = False
        Me.RefreshTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Reads the gas injector, level threshold, switch and reducer setups, in that order. The form
    ''' is shown only in DebugMode.
    ''' </summary>
    Sub LeggiSetupVari()
        recjump = True
        If DebugMode = True Then Me.Visible = True
        If DebugMode = True Then Label1.Text = " - Various Settings Reading.."
        Me.Refresh()
        LeggiSetupIniettoreGas()
        LeggiSoglieLivello()
        LeggiSetupCommutatore()
        LeggiSetupRiduttore()



        If DebugMode = True Then Me.Visible = False


    End Sub

    ''' <summary>
    ''' Reads frozen and current trouble registers in one batch, then turns the raw values into
    ''' lists. The frozen register 1 is decoded with the same routine as current register 1.
    ''' </summary>
    Sub LeggiCodiciErrore()
        recjump = True
        Me.RefreshTimer.Enabled = False

        If DebugMode = True Then Me.Visible = True
        If DebugMode = True Then Label1.Text = " - Trouble code Reading.."
        Me.Refresh()
        commbusy = True

        If DebugMode = True Then Label1.Text = "Frozen Codes"
        Me.Refresh()

        AzzeraListaSegnali()
        ' All four requests are queued before a single transmit, so one exchange returns every
        ' register.
        get_data(Me.ECU.ErroriCongelati1, True, 1, 0, 1)
        get_data(Me.ECU.ErroriCongelati2, True, 1, 0, 1)

        get_data(Me.ECU.ErroriCorrenti1, True, 1, 0, 1)
        get_data(Me.ECU.ErroriCorrenti2, True, 1, 0, 1)
        TrasmettiRichiesteSegnali()
        commbusy = False


        attendinoev(20)


        RecuperoDatiDaBufferRX()

        commbusy = False

        ListaErroriCorrenti1 = OttieniErroriCorrenti1(ECU.ErroriCorrenti1.valore)
        ListaErroriCorrenti2 = OttieniErroriCorrenti2(ECU.ErroriCorrenti2.valore)

        ListaErroriCongelati1 = OttieniErroriCorrenti1(ECU.ErroriCongelati1.valore)


        If DebugMode = True Then Me.Visible = False
        Me.RefreshTimer.Enabled = True


    End Sub

    ''' <summary>
    ''' Reads the injector Offset_time and Gain in one exchange. Busy and commbusy stay raised
    ''' during the exchange, and MancateRisposte is reset to 0 first.
    ''' </summary>
    Sub LeggiParIniez()
        recjump = True
        Busy = True
        Me.RefreshTimer.Enabled = False
        Me.Refresh()
        commbusy = True
        Me.RefreshTimer.Stop()
        MancateRisposte = 0
        AzzeraListaSegnali()


        get_data(iniettore_gas.Offset_time, True, 1, 0, 1)
        get_data(iniettore_gas.Gain, True, 1, 0, 1)

        TrasmettiRichiesteSegnali()

        attendinoev(20)


        RecuperoDatiDaBufferRX()

        commbusy = False
        Me.RefreshTimer.Start()
        Busy = False


    End Sub


    ''' <summary>
    ''' Sends the values currently held in Offset_time.valore and Gain.valore back to the ECU as a
    ''' single write batch.
    ''' </summary>
    Sub ScriviParIniez()
        recjump = True
        Busy = True
        Me.RefreshTimer.Enabled = False
        Me.Refresh()
        commbusy = True

        Me.RefreshTimer.Stop()

        attendinoev(20)

        AzzeraListaSegnali()
        set_data(iniettore_gas.Offset_time, iniettore_gas.Offset_time.valore, True, 1, 0, 1)
        set_data(iniettore_gas.Gain, iniettore_gas.Gain.valore, True, 1, 0, 1)

        TrasmettiScrittureSegnali()
        attendinoev(20)

        commbusy = False
        Me.RefreshTimer.Enabled = True
        Me.RefreshTimer.Start()
        Busy = False

    End Sub

    ''' <summary>
    ''' Reads five arrays of 16 map-edit entries each. RPM values arrive as two byte arrays that are
    ''' merged into one value per point.
    ''' </summary>
    Sub LeggiMapEditPoint()
        recjump = True
        Me.RefreshTimer.Enabled = False
        If DebugMode = True Then Me.Visible = True
        If DebugMode = True Then Label1.Text = " - Map Edit Point Reading.."
        Me.Refresh()
        commbusy = True
        Me.Refresh()
        AzzeraListaSegnali()
        TrasmettiArray(Me.iniettore_gas.MapEditPoint, True, 0, 15)
        attendinoev(50)
        RecuperoDatiDaBufferRXinVect(MapEditPoints, 0, 15)
        AzzeraListaSegnali()
        ' This first read loads the high bytes into MapEditPointsRPM. They are saved into ppiu,
        ' scaled by 256, before the next read overwrites the array.
        TrasmettiArray(Me.iniettore_gas.MapEditPointRPM1, True, 0, 15)
        attendinoev(50)
        RecuperoDatiDaBufferRXinVect(MapEditPointsRPM, 0, 15)
        Dim ppiu(16) As Integer
        Dim k As Integer
        ' If the scaling fails, the exception is swallowed, and any ppiu entries not reached stay
        ' 0.
        Try
            For k = 0 To 15
                ppiu(k) = MapEditPointsRPM(k) * 256
            Next
        Catch

        End Try
        AzzeraListaSegnali()
        TrasmettiArray(Me.iniettore_gas.MapEditPointRPM, True, 0, 15)
        attendinoev(100)
        RecuperoDatiDaBufferRXinVect(MapEditPointsRPM, 0, 15)
        ' The high and low bytes are combined per point. For example, a high byte of 12 and a low
        ' byte of 200 give 12*256+200 = 3272.
        For k = 0 To 15
            MapEditPointsRPM(k) = ppiu(k) + MapEditPointsRPM(k)
        Next


        AzzeraListaSegnali()
        TrasmettiArray(Me.iniettore_gas.MapEditPointMAP, True, 0, 15)
        attendinoev(100)
        RecuperoDatiDaBufferRXinVect(MapEditPointsMAP, 0, 15)

        AzzeraListaSegnali()
        TrasmettiArray(Me.iniettore_gas.MapEditPointDRIFT, True, 0, 15)
        attendinoev(100)
        RecuperoDatiDaBufferRXinVect(MapEditPointsDRIFT, 0, 15)
        commbusy = False
        If DebugMode = True Then Me.Visible = False

        Me.RefreshTimer.Enabled = True


    End Sub

    ''' <summary>
    ''' Sets bootloaderflag to 255, but only when a connection is flagged. With no connection, only
    ''' the timer and label are touched.
    ''' </summary>
    Sub AbilitaBootloader()
        If DebugMode = True Then Me.Visible = True
        Me.RefreshTimer.Enabled = False

        If DebugMode = True Then Label1.Text = "Bootloader enabling.."

        If rs232_connection = True Then
            Me.Refresh()
            commbusy = True
            AzzeraListaSegnali()
            set_data(ECU.bootloaderflag, 255, True, 1, 0, 1)
            TrasmettiScrittureSegnali()
            commbusy = False
        End If
        If DebugMode = True Then Me.Visible = False
        If DebugMode = True Then Label1.Text = ""
        Me.RefreshTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Builds DescrizioneStato from the ToBinary text of stato.valore, testing its 6th, 8th and 7th
    ''' characters in that order, so a later match overwrites an earlier one. If none of the three
    ''' is "1", the previous description is kept.
    ''' </summary>
    Sub AggiornaDescrizioneStato()
        commbusy = True
        Me.RefreshTimer.Enabled = False

        If Mid$(ToBinary(commutatore.stato.valore), 6, 1) = 1 Then commutatore.DescrizioneStato.valore = "gas"
        If Mid$(ToBinary(commutatore.stato.valore), 8, 1) = 1 Then commutatore.DescrizioneStato.valore = "pet"
        ' When the 7th character is set, the value starts as "pg0" and is refined by the first of
        ' F1R to F4R that is positive. For example, with F1R=0, F2R=3 and F3R=5 the result is
        ' "pg2".
        If Mid$(ToBinary(commutatore.stato.valore), 7, 1) = 1 Then
            commutatore.DescrizioneStato.valore = "pg0"
            If commutatore.F1R.valore > 0 Then commutatore.DescrizioneStato.valore = "pg1" _
            Else : If commutatore.F2R.valore > 0 Then commutatore.DescrizioneStato.valore = "pg2" _
            Else : If commutatore.F3R.valore > 0 Then commutatore.DescrizioneStato.valore = "pg3" _
            Else : If commutatore.F4R.valore > 0 Then commutatore.DescrizioneStato.valore = "pg4"

        End If


        commbusy = False
        Me.RefreshTimer.Enabled = True
    End Sub

    ''' <summary>
    ''' Clears trouble codes by writing 0 to ErroriCorrenti1 and ErroriCongelati1 in one batch.
    ''' ErroriCorrenti2 and ErroriCongelati2 are not written here.
    ''' </summary>
    Sub CangellaCodiciErrore()
        If DebugMode = True Then Me.Visible = True
        If DebugMode = True Then Label1.Text = "IMPX V3.00.0Trouble code Erasing.."
        Me.Refresh()

        commbusy = True
        Me.RefreshTimer.Enabled = False
        AzzeraListaSegnali()
        set_data(ECU.ErroriCorrenti1, 0, True, 1, 0, 1)
        set_data(ECU.ErroriCongelati1, 0, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
        attendinoev(20)
        If DebugMode = True Then Me.Visible = False
        Me.RefreshTimer.Enabled = True

    End Sub

End Class

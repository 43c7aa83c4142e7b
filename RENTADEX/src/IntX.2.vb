' Builds and sends the serial frames this form exchanges with the ECU over mors232, runs the
' periodic polling cycles, and turns two error bitmasks into message lists. Each frame byte is
' sent as STF, a bank byte (plus 128 for a write), an address byte and, for writes, a value byte,
' and a batch ends with NSTF. Each polling cycle harvests the previous reply, clears ListaSegnali
' with AzzeraListaSegnali, fills it again through get_data and sends it with
' TrasmettiRichiesteSegnali. The methods share TXBuff, ByteInviati, NumeroSegnali, ListaSegnali,
' commbusy and del_loop, so a transmit must not start while another one is building TXBuff.
Imports System
Imports Microsoft.VisualBasic
Imports System.Diagnostics

Partial Public Class IntX
    Inherits System.Windows.Forms.Form

#Region "Objects Declarations"

#End Region


    ''' <summary>
    ''' Sends every queued signal in ListaSegnali as write frames in one batch, splitting each value
    ''' into bytes, and keeps commbusy set while the batch is built.
    ''' </summary>
    Public Sub TrasmettiScrittureSegnaliQuick()

        Dim dec As Integer
        Dim x, cilindro, i, jj, S As Integer
        Dim HigherByte As Byte
        Dim ind As Integer
        Dim si As segnale
        Dim char_comando, ecuOKK As String
        Dim NF As Byte
        Dim tempns As Integer


        ' Any other SOURCE value sends nothing, and the busy flag and buffers are left untouched.
        If Me.SOURCE = "ECU" Then

            'PORTO LA COMUNICAZIONE IN STATO BUSY 

            commbusy = True
            x = 0
            ' Sets both channels to 255 bytes and empties them, so the batch starts with no
            ' leftover traffic in either direction.
            mors232.BufferSize = 255
            mors232.RxBufferThreshold = 255
            mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.TxClear)
            mors232.ClearInputBuffer()
            mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.RXClear)
            ByteInviati = 0

            TXBuff = ""
            '--------------------------------
            If DebugMode = True Then
                Label1.Text = "Packaging data.."
            End If

            If NumeroSegnali > 0 Then
                For dec = 0 To NumeroSegnali - 1
                    si = New segnale
                    si = ListaSegnali(dec)

                    ' The low byte goes to indirizzo+index, and each higher byte sits addstep
                    ' further on.
                    ind = (si.indirizzo + si.index)
                    NF = si.addstep

                    ' Every value byte gets its own NSTF, STF, bank prefix; the +128 on the bank
                    ' marks the frame as a write.
                    char_comando = Chr(NSTF) & Chr(STF) & Chr(si.banco + 128)


                    ' Any exception while one signal is encoded is swallowed and the loop moves to
                    ' the next signal; bytes already appended for that signal stay in TXBuff.
                    Try
                        ' Any width other than 1 or 2 is handled as three bytes, so the top byte
                        ' is split off first.
                        If si.nbyte <> 2 And si.nbyte <> 1 Then

                            If si.valore > 65535 Then
                                ' Example: valore 70000 gives 1 here and leaves 4464; the next
                                ' step gives 17 and leaves 112, so bytes 1, 17, 112 are sent. A
                                ' quotient above 255 cannot fit in the Byte and throws into the
                                ' empty Catch.
                                HigherByte = Int(si.valore / 65536)
                            Else
                                HigherByte = 0
                            End If

                            si.valore = si.valore - HigherByte * 65536
                            ' The top byte is written two steps above the base address, the middle
                            ' byte one step above, and the low byte at the base.
                            TXBuff = TXBuff & char_comando & Chr(ind + (NF * 2)) & Chr(HigherByte)
                            ByteInviati = ByteInviati + 1

                        End If

                        If si.nbyte <> 1 Then
                            If si.valore > 255 Then
                                HigherByte = Int(si.valore / 256)
                            Else
                                HigherByte = 0
                            End If

                            si.valore = si.valore - HigherByte * 256
                            TXBuff = TXBuff & char_comando & Chr(ind + (NF * 1)) & Chr(HigherByte)
                            ByteInviati = ByteInviati + 1
                        End If

                        TXBuff = TXBuff & char_comando & Chr(ind) & Chr(si.valore)


                        ' Treats BaudRate/9 as bytes per second, giving how many bytes fit in 4
                        ' ms. At 9600 baud this is 4/0.9375 = 4.27, stored as 4, and the loop from
                        ' 0 then appends five NSTF padding bytes after each signal.
                        tempns = 4 / (1000 / (mors232.BaudRate / 9))

                        For S = 0 To tempns
                            TXBuff = TXBuff + Chr(NSTF)
                            ByteInviati = ByteInviati + 1
                        Next

                    Catch
                    End Try

                Next

            End If


            ''--------------------------------------------------------
            If DebugMode = True Then
                Label1.Text = "Writing data.."
            End If
            mors232.Write(TXBuff)
            commbusy = False
            ' Runs only after the whole batch has been written and commbusy has been cleared.
            prostepadv()
            TXBuff = "" 'SVUOTO IL BUFFER IN TRASMISSIONE QUI PER SICUREZZA

        End If


    End Sub

    ''' <summary>
    ''' Writes the elements start..limite of Target_array as a single STF-framed batch. The bank
    ''' gets +128 to mark a write, and one NSTF closes the batch.
    ''' </summary>
    Public Sub ScriviArray(ByVal obj As segnale, ByVal Target_array As Object, ByVal start As Integer, ByVal limite As Integer)
        Dim cont, address, x As Integer
        Dim si As segnale
        If SOURCE = "ECU" Then
            commbusy = True
            ByteInviati = 0
            TXBuff = ""

            If DebugMode = True Then Label1.Text = "IMPX V3.00.0 - Array Writing.." ' DEBUG 
            mors232.Read(0)  'svuoto buffer
            ' Zeroing the count means any signals queued earlier are ignored by later list-based
            ' transmits.
            NumeroSegnali = 0
            si = New segnale
            si = obj
            address = si.indirizzo

            For cont = start To limite
                ' Addresses past 255 carry into the bank. Example: indirizzo 250 and cont 10 give
                ' 260, so the bank gets 1 + 128 and the address byte is 4.
                If address + cont < 256 Then
                    TXBuff = TXBuff & Chr(STF) & Chr(si.banco + 128) & Chr(address + cont) & Chr(Target_array(cont))
                Else
                    TXBuff = TXBuff & Chr(STF) & Chr(si.banco + Int((address + cont) / 256) + 128) & Chr(address + cont - Int((address + cont) / 256) * 256) & Chr(Target_array(cont))
                End If
            Next
            ' Counts from 0 up to limite, not from start, so it matches the frame count only when
            ' start is 0.
            ByteInviati = limite + 1

            TXBuff = TXBuff & Chr(NSTF)

            mors232.Write(TXBuff)
            TXBuff = ""
            commbusy = False
            prostepadv()
        End If
    End Sub

    ''' <summary>
    ''' Requests a read of consecutive elements of a segnale array, Start to limite, as frames with
    ''' no value byte and no +128 on the bank. Unlike the write path, it does not set commbusy.
    ''' </summary>
    Public Sub TrasmettiArray(ByVal obj As segnale, ByVal Target_array As Object, ByVal Start As Integer, ByVal limite As Integer)

        Dim cont, address, x As Integer
        Dim si As segnale

        If SOURCE = "ECU" Then


            mors232.Read(0)  'svuoto buffer
            mors232.ClearInputBuffer()   'canale RX

            mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.TxClear)   'svuoto canale tx
            mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.RXClear)  ' svuoto canale rx
            NumeroSegnali = 0

            ByteInviati = 0
            TXBuff = ""


            si = New segnale
            si = obj
            address = si.indirizzo

            ' Uses the same bank carry as ScriviArray: address 300 becomes bank+1 and address byte
            ' 44. Only the carry branch is wrapped in Try, and a failure there drops that
            ' element's frame.
            For cont = Start To limite
                If address + cont < 256 Then
                    TXBuff = TXBuff & Chr(STF) & Chr(si.banco) & Chr(address + cont)
                Else
                    Try
                        TXBuff = TXBuff & Chr(STF) & Chr(si.banco + Int((address + cont) / 256)) & Chr(address + cont - Int((address + cont) / 256) * 256)

                    Catch
                    End Try
                End If
            Next


            ' Records the number of elements requested, which is one frame each.
            ByteInviati = limite - Start + 1
            TXBuff = TXBuff & Chr(NSTF)

            mors232.Write(TXBuff)
            TXBuff = ""
            prostepadv()
            ' In debug mode the form is hidden once the request is out.
            If DebugMode = True Then Me.Visible = False

        End If



    End Sub


    ''' <summary>
    ''' Reads limite+1 consecutive bytes of a string signal, starting at its base address, in a
    ''' single batch. Here the address gets no bank carry, and the whole sequence sits in one Try.
    ''' </summary>
    Public Sub TrasmettiArray(ByVal obj As segnale_stringa, ByVal Target_array As Object, ByVal limite As Byte)
        Dim cont, address As Integer
        Dim si As segnale_stringa

        If SOURCE = "ECU" Then
            Try
                mors232.Read(0)  'svuoto buffer
                mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.TxClear)   'svuoto canale tx
                mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.RXClear)  ' svuoto canale rx
                mors232.ClearInputBuffer()   'canale RX     
                ByteInviati = 0
                NumeroSegnali = 0

                TXBuff = ""
                si = New segnale_stringa
                si = obj
                address = si.indirizzo
                ' Runs from 0, so limite 15 requests 16 addresses.
                For cont = 0 To limite
                    TXBuff = TXBuff + Chr(STF) + Chr(si.banco) + Chr(address + cont)
                Next

                ' Counts one byte per requested address.
                ByteInviati = limite + 1
                TXBuff = TXBuff + Chr(NSTF)
                mors232.Write(TXBuff)
                prostepadv()
                TXBuff = ""

                If DebugMode = True Then Me.Visible = False
            Catch
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Clears only the first NumeroSegnali slots of ListaSegnali and resets the count and TXBuff,
    ''' so the next compile starts from an empty queue.
    ''' </summary>
    Public Sub AzzeraListaSegnali()
        Array.Clear(ListaSegnali, 0, NumeroSegnali)
        NumeroSegnali = 0
        TXBuff = ""
    End Sub

    ''' <summary>
    ''' Runs one full refresh cycle unless the link is down or Busy is set. The order matters:
    ''' pending replies are harvested before the list is cleared, and the list is cleared again
    ''' after QuickPingPong, so nothing it queued goes out with the refresh requests.
    ''' </summary>
    Public Sub refreshdata2(ByVal s As Boolean) 'CONTROLLARE CHE SIO SIA LIBERA
        If rs232_connection = True Then
            If Busy = False Then
                prostep = 0
                commbusy = True
                RecuperoDatiDaBufferRX()
                AzzeraListaSegnali()
                QuickPingPong(portmirror.BaudRate)
                AzzeraListaSegnali()
                CompilaListaSegnaliRichiestiRefresh()
                TrasmettiRichiesteSegnali()
                commbusy = False

                ' Derives the gas injector opening from values now held. Example: petrol 5000,
                ' closing delay 200, opening delay 300 give 4900. A petrol opening of 0 forces 0.
                If iniettore_benzina.apertura.valore <> 0 Then
                    iniettore_gas.apertura.valore = (iniettore_benzina.apertura.valore + iniettore_gas.rit_chiusura.valore - iniettore_gas.rit_apertura.valore)
                Else
                    iniettore_gas.apertura.valore = 0
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Runs a CAN refresh cycle, which can first send a transmit length and then queues the read
    ''' requests for the current CAN mode.
    ''' </summary>
    Public Sub refreshdataCAN(ByVal s As Boolean, ByVal DLC As Byte) 'CONTROLLARE CHE SIO SIA LIBERA
        If rs232_connection = True Then
            If Busy = False Then


                prostep = 0
                commbusy = True
                RecuperoDatiDaBufferRX()

                ' A DLC of 0 skips the write. Otherwise the write is queued alone and sent at
                ' once, before the read list is built.
                If DLC > 0 Then

                    AzzeraListaSegnali()
                    set_data(obd.CAN_TXDLC, DLC, True, 1, 0, 1)
                    TrasmettiScrittureSegnaliQuick()

                End If

                ' TrasmettiScrittureSegnaliQuick has already cleared commbusy by this point, so
                ' the flag is False while the reads below are built.
                AzzeraListaSegnali()

                ' Any mode other than "Filter" or "Analyzer" leaves the list empty, so
                ' TrasmettiRichiesteSegnali receives no signals.
                If RentaDex_CANInt.CAN_MOD = "Filter" Then
                    CompilaListaSegnaliRichiestiCAN()
                ElseIf RentaDex_CANInt.CAN_MOD = "Analyzer" Then
                    CompilaListaSegnaliRichiestiCAN_AN()
                End If

                TrasmettiRichiesteSegnali()
                commbusy = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' Queues the CAN status fields, then the received DLC and the eight received data bytes.
    ''' CAN_RPM is the only one requested with width 2.
    ''' </summary>
    Public Sub CompilaListaSegnaliRichiestiCAN()
        '{{{
        ''' <summary>
        ''' Riempie la lista dei segnali richiesti dalla LookTable
        ''' per l'interfaccia base
        ''' </summary>
        ''' <remarks></remarks>

        'CHIAMATA RAPIDA FUNZIONE RECUPERA_SEGNALE CON IL NOME DEL SEGNALE E LA TRUE PER FILTRARE
        'ES:   get_data(ecu.giri_motore,true) = get_data("ECU.GIRI_MOTORE",TRUE)
        Dim f As Boolean
        f = True
        get_data(obd.CAN_RPM, f, 2, 0, 1)
        get_data(obd.CAN_TEMP, f, 1, 0, 1)
        get_data(obd.CAN_LOAD, f, 1, 0, 1)
        get_data(obd.CAN_CONF, f, 1, 0, 1)
        get_data(obd.CAN_TRIMMER_VEL1, f, 1, 0, 1)
        get_data(obd.CAN_TRIMMER_LEN1, f, 1, 0, 1)
        get_data(obd.CAN_SYSTEM, f, 1, 0, 1)
        get_data(obd.CAN_SPEED, f, 1, 0, 1)
        get_data(obd.CAN_RXDLC, f, 1, 0, 1)
        get_data(obd.CAN_RXBYTE0, f, 1, 0, 1)
        get_data(obd.CAN_RXBYTE1, f, 1, 0, 1)
        get_data(obd.CAN_RXBYTE2, f, 1, 0, 1)
        get_data(obd.CAN_RXBYTE3, f, 1, 0, 1)
        get_data(obd.CAN_RXBYTE4, f, 1, 0, 1)
        get_data(obd.CAN_RXBYTE5, f, 1, 0, 1)
        get_data(obd.CAN_RXBYTE6, f, 1, 0, 1)
        get_data(obd.CAN_RXBYTE7, f, 1, 0, 1)


        '}}}
    End Sub

    ''' <summary>
    ''' Queues the received CAN ID, split into low and high bytes, followed by the eight high and
    ''' eight low message-ID buffer entries.
    ''' </summary>
    Public Sub CompilaListaSegnaliRichiestiCAN_AN()
        '{{{
        ''' <summary>
        ''' Riempie la lista dei segnali richiesti dalla LookTable
        ''' per l'interfaccia base
        ''' </summary>
        ''' <remarks></remarks>

        'CHIAMATA RAPIDA FUNZIONE RECUPERA_SEGNALE CON IL NOME DEL SEGNALE E LA TRUE PER FILTRARE
        'ES:   get_data(ecu.giri_motore,true) = get_data("ECU.GIRI_MOTORE",TRUE)
        Dim f As Boolean

        f = True
        get_data(obd.CAN_RXID_L, f, 1, 0, 1)
        get_data(obd.CAN_RXID_H, f, 1, 0, 1)

        get_data(obd.CAN_MSGIDBUFF_H0, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_H1, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_H2, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_H3, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_H4, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_H5, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_H6, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_H7, f, 1, 0, 1)

        get_data(obd.CAN_MSGIDBUFF_L0, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_L1, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_L2, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_L3, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_L4, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_L5, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_L6, f, 1, 0, 1)
        get_data(obd.CAN_MSGIDBUFF_L7, f, 1, 0, 1)


        '}}}
    End Sub


    ''' <summary>
    ''' Builds the main refresh list: a fixed set requested on every call, plus one rotating group
    ''' chosen by del_loop, so the slower signals take five calls to cover.
    ''' </summary>
    Public Sub CompilaListaSegnaliRichiestiRefresh()
        '{{{
        ''' <summary>
        ''' Riempie la lista dei segnali richiesti dalla LookTable
        ''' per l'interfaccia base
        ''' </summary>
        ''' <remarks></remarks>

        'CHIAMATA RAPIDA FUNZIONE RECUPERA_SEGNALE CON IL NOME DEL SEGNALE E LA TRUE PER FILTRARE
        'ES:   get_data(ecu.giri_motore,true) = get_data("ECU.GIRI_MOTORE",TRUE)
        Dim f As Boolean
        Dim i As Integer
        Dim ind1, ind2 As Integer

        Dim ciclo As Byte

        f = True

        ' The fourth argument selects the observed injector, 1-based in iniettore_osservato, and
        ' is also used for the closing time and the gas closing delay.
        get_data(iniettore_benzina.apertura, f, 1, iniettore_osservato - 1, 1)

        If platform = "Platform : oCtANe" Then
            get_data(iniettore_benzina.chiusura, f, 2, iniettore_osservato - 1, 8)  'questo è TIPICAMEnte programmato sul banco 8 dei dispatcher
        Else
            get_data(iniettore_benzina.chiusura, f, 2, iniettore_osservato - 1, 6)  'questo è TIPICAMEnte programmato sul banco 6 dei dispatcher
        End If
        get_data(iniettore_benzina.rpm, f, 2, 0, 1)
        get_data(pressione.map, f, 1, 0, 1)
        ' Requested at the signal's own configured width rather than a fixed one.
        get_data(pressione.gas, f, pressione.gas.nbyte, 0, 1)
        get_data(iniettore_gas.rit_apertura, f, 1, 0, 1)
        get_data(iniettore_gas.rit_chiusura, f, 1, iniettore_osservato - 1, 1)
        get_data(lambda.primaria, f, 2, 0, 1)
        get_data(lambda.secondaria, f, 2, 0, 1)

        get_data(riduttore.PressTeorica, f, riduttore.PressTeorica.nbyte, 0, 1) 'pressione teorica  x correzione intg
        get_data(iniettore_gas.ScompensoPressioneRiduttore, f, 1, 0, 1)
        get_data(iniettore_gas.IntegratorePressioneGas, f, 1, 0, 1)
        get_data(iniettore_gas.IntegratoreMAP, f, 1, 0, 1)
        get_data(iniettore_gas.IntegratoreTemperaturaGas, f, 1, 0, 1)
        get_data(iniettore_gas.IntegratoreGAS, f, 1, 0, 1)
        get_data(iniettore_gas.IntegratoreMappa, f, 1, 0, 1)
        get_data(iniettore_gas.IntegratoreRPM, f, 1, 0, 1)
        get_data(iniettore_gas.IntegratoreRPMAP, f, 1, 0, 1)
        get_data(iniettore_gas.CursoreIntegratoreMAP, f, 1, 0, 1)
        get_data(iniettore_gas.CursoreIntegratorePressioneGas, f, 1, 0, 1)
        get_data(iniettore_gas.CursoreIntegratoreTemperaturaGas, f, 1, 0, 1)
        get_data(iniettore_gas.CursoreIntegratoreRPM, f, 1, 0, 1)

        get_data(iniettore_benzina.iniezione_campionata, True, 1, 0, 1)


        get_data(temperatura.scheda, f, 1, 0, 1)
        get_data(temperatura.riduttore, f, 1, 0, 1)
        get_data(temperatura.gas, f, 1, 0, 1)

        get_data(ECU.tens_batteria, f, 2, 0, 1)

        ' Advances the rotation first, so del_loop 0 selects group 1 on this call.
        del_loop = del_loop + 1

        Select Case del_loop
            Case 1
                get_data(commutatore.stato, f, 1, 0, 1)
                get_data(commutatore.F1R, True, 1, 0, 1)
                get_data(commutatore.F2R, True, 1, 0, 1)
                get_data(commutatore.F3R, True, 1, 0, 1)
                get_data(commutatore.F4R, True, 1, 0, 1)

                get_data(iniettore_gas.AperturaTest, True, 1, 0, 1)


                AggiornaDescrizioneStato()


            Case 2

                get_data(temperatura.NTCPCBADRES, f, 1, 0, 1)
                get_data(temperatura.NTCRidADRES, f, 1, 0, 1)
                get_data(temperatura.NTCGasADRES, f, 1, 0, 1)


            Case 3

                ' ECU_type 0 switches the level voltage to 2 bytes with coefficient "0,001" before
                ' it is requested. Other types keep the width already stored on the signal.
                ind1 = &HCC : ind2 = 1
                Select Case ECU.ECU_type.valore
                    Case 0
                        ind2 = 2
                        ECU.tens_livello.nbyte = 2
                        ECU.tens_livello.coeff = "0,001"

                    Case 1

                End Select
                get_data(ECU.tens_livello, f, ECU.tens_livello.nbyte, 0, 1)


                get_data(pressione.PGasADRES, f, 1, 0, 1)
                get_data(pressione.MapADRES, f, 1, 0, 1)


            Case 4
                get_data(iniettore_benzina.stato_attuatori, f, 1, 0, 1)
                get_data(iniettore_benzina.stato_iniettori_2, f, 1, 0, 1)

                get_data(iniettore_gas.stato_attuatori, f, 1, 0, 1)
                get_data(iniettore_gas.presenza, f, 1, 0, 1)
                get_data(ECU.tens_periferiche, f, 2, 0, 1)
            Case 5
                get_data(ECU.ErroriCorrenti1, f, 1, 0, 1)

                get_data(iniettore_benzina.presenza, f, 1, 0, 1)
                get_data(commutatore.livello, f, 1, 0, 1)

                ' Resets after the last group, so the next call wraps to group 1.
                del_loop = 0

            ' A value already above 5 resets without queueing any rotating group on this call.
            Case Is > 5
                del_loop = 0

        End Select


        '}}}
    End Sub


    ''' <summary>
    ''' Runs the idle polling cycle only when the link is up and neither Busy nor commbusy is set.
    ''' </summary>
    Public Sub idle_rt_refresh()
        '{{{

        If rs232_connection = True Then
            If Busy = False Then

                If commbusy = False Then    'CASUALMENTE SE QUESTE COMBACIANO INTERVIENI
                    ' When recjump is set, this call only clears the list and the flag, so one
                    ' exchange is skipped.
                    If recjump = True Then
                        AzzeraListaSegnali()
                        recjump = False
                    Else
                        RecuperoDatiDaBufferRX()
                        AzzeraListaSegnali()
                        QuickPingPong(portmirror.BaudRate)
                        AzzeraListaSegnali()
                        CompilaListaSegnaliRichiestiIdle()
                        TrasmettiRichiesteSegnali()
                    End If
                End If
                If DebugMode = True Then Me.Visible = False
            End If
        End If
        '}}}
    End Sub

    ''' <summary>
    ''' Queues the 15-character ECU identity string, switch state and level, and whatever signal
    ''' QuickWatchSignal holds.
    ''' </summary>
    Public Sub CompilaListaSegnaliRichiestiIdle()
        '{{{
        ''' <summary>
        ''' CERCA
        ''' </summary>
        ''' <remarks></remarks>

        RecuperaSegnaleStringa(ECU.identita, ECU.identita, 15)

        get_data(commutatore.stato, True, 1, 0, 1)
        get_data(commutatore.livello, True, 1, 0, 1)

        get_data(QuickWatchSignal, True, 1, 0, 1)

        '}}}
    End Sub

    ''' <summary>
    ''' Runs the pet-map polling cycle when the link is up and commbusy is clear. It ignores Busy,
    ''' does not set commbusy and sends no QuickPingPong.
    ''' </summary>
    Public Sub petmap_rt_refresh()
        '{{{

        If rs232_connection = True Then
            If commbusy = False Then

                RecuperoDatiDaBufferRX()
                AzzeraListaSegnali()
                CompilaListaSegnaliRichiestiPetRef()
                TrasmettiRichiesteSegnali()


                If iniettore_benzina.apertura.valore <> 0 Then
                    iniettore_gas.apertura.valore = (iniettore_benzina.apertura.valore + iniettore_gas.rit_chiusura.valore - iniettore_gas.rit_apertura.valore)
                Else
                    iniettore_gas.apertura.valore = 0
                End If


            End If
        End If

        '}}}
    End Sub

    ''' <summary>
    ''' Queues the short list for live map work. The gas closing delay here uses index 0, not the
    ''' observed injector.
    ''' </summary>
    Public Sub CompilaListaSegnaliRichiestiPetRef()

        Dim f As Boolean

        f = True

        get_data(iniettore_benzina.iniezione_campionata, True, 1, 0, 1)

        get_data(iniettore_benzina.rpm, True, 2, 0, 1)

        get_data(iniettore_gas.rit_apertura, True, 1, 0, 1)
        get_data(iniettore_gas.rit_chiusura, True, 1, 0, 1)

        get_data(pressione.map_campionato, True, 1, 0, 1)

        get_data(pressione.map, True, 1, 0, 1)
        ' The gas pressure is fixed at one byte here, whatever width the signal itself is
        ' configured with.
        get_data(pressione.gas, True, 1, 0, 1)
        get_data(commutatore.stato, True, 1, 0, 1)
        get_data(temperatura.riduttore, True, 1, 0, 1)
        get_data(lambda.primaria, True, 2, 0, 1)

        get_data(iniettore_gas.IntegratoreMappa, True, 1, 0, 1)
        get_data(iniettore_gas.IntegratoreMAP, True, 1, 0, 1)


    End Sub


    ''' <summary>
    ''' Decodes an 8-bit mask from 128 down to 1. Slot 0 returns the message count as text, and
    ''' slots 1 upward hold the messages.
    ''' </summary>
    Public Function OttieniErroriCorrenti1(ByVal value As Integer) As String()
        Dim i, k, myfrc As Integer
        Dim erroristring As String()

        ReDim erroristring(8)
        i = 1
        myfrc = 128

        ' Bit 128 is k 0 and bit 1 is k 7. Subtracting each set bit leaves the lower bits for
        ' later tests. A value above 255 leaves a remainder that makes every lower bit look set.
        For k = 0 To 7
            If value > myfrc - 1 Then
                value = value - myfrc
                Select Case k
                    Case 0
                        ' Writes "" without advancing i, so a later message overwrites this slot.
                        ' Example: 160 (128+32) yields only ErrTgasSens in slot 1 and a count of
                        ' 1. For 96, both messages are kept and the count is 2.
                        erroristring(i) = ""

                    Case 1
                        erroristring(i) = ErrTredSens
                        i = i + 1
                    Case 2
                        erroristring(i) = ErrTgasSens
                        i = i + 1
                    Case 3
                        erroristring(i) = ""

                    Case 4
                        erroristring(i) = ""

                    Case 5
                        erroristring(i) = ""

                    Case 6
                        erroristring(i) = ""

                    Case 7
                        erroristring(i) = ""


                End Select


            End If

            myfrc = myfrc / 2
        Next
        ' The count is stored in the String array as text.
        erroristring(0) = i - 1

        Return erroristring

    End Function

    ''' <summary>
    ''' Decodes the second 8-bit mask in the same order as above, but every set bit takes a slot.
    ''' Only 128 and 64 put a message there, so lower bits leave their slots Nothing. Example: 192
    ''' gives ErrPAComm and ErrTAComm with a count of 2.
    ''' </summary>
    Public Function OttieniErroriCorrenti2(ByVal value As Integer) As String()
        Dim i, k, myfrc As Integer
        Dim erroristring As String()

        ReDim erroristring(8)


        i = 1
        myfrc = 128

        For k = 0 To 7
            If value > myfrc - 1 Then
                value = value - myfrc
                Select Case k
                    Case 0
                        erroristring(i) = ErrPAComm

                    Case 1
                        erroristring(i) = ErrTAComm
                    Case 2

                    Case 3

                    Case 4

                    Case 5

                    Case 6

                    Case 7


                End Select
                ' Counts every set bit, whether or not a message was assigned.
                i = i + 1


            End If

            myfrc = myfrc / 2
        Next
        erroristring(0) = i - 1

        Return erroristring

    End Function

    ''' <summary>
    ''' Loads the addresses through load_addressesIMP6, with nothing else added.
    ''' </summary>
    Public Sub load_addresses()
        load_addressesIMP6()

    End Sub


End Class

' Reads and writes groups of device parameters for this form over the serial link, and every
' method follows the same sequence. It raises Busy and commbusy (and usually recjump), pauses
' RefreshTimer for most transfers, and opens a fresh batch with AzzeraListaSegnali. It fills the
' batch with set_data or get_data calls and sends it with TrasmettiScrittureSegnali or
' TrasmettiRichiesteSegnali. Reads then wait with attendinoev and collect the answers with
' RecuperoDatiDaBufferRX into the fields' valore members, which most write methods send back as
' they stand. The 24 by 24 integrator table is read row by row through TrasmettiArray and written
' in three pages through ProgramMemoryWrite, stored as value plus 128 with 255 passed through
' unchanged.
Imports System.IO.File
Imports System.IO.FileStream
Imports System.IO.Stream
Imports System.IO.BufferedStream
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D


Partial Public Class IntX
    Inherits System.Windows.Forms.Form

#Region "funzioni di scrittura canbus"
    ''' <summary>
    ''' Builds one batch: the transmit mask high and low bytes from the arguments, the eight payload
    ''' bytes as currently held in CAN_TXBYTE0..7.valore, and the data length code after them.
    ''' RefreshTimer is not paused here, unlike the parameter read and write methods below.
    ''' </summary>
    Sub CANTXMSETWR(ByVal MSK_H As Byte, ByVal MSK_L As Byte, ByVal DLC As Byte)
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = True
        If (DebugMode = True) Then Label1.Text = " - CAN TXMITTER Settings Setting.."
        Me.Refresh()
        commbusy = True
        AzzeraListaSegnali()
        set_data(obd.CAN_TXFMSK_H, MSK_H, True, 1, 0, 1)
        set_data(obd.CAN_TXFMSK_L, MSK_L, True, 1, 0, 1)
        'write payload bytes from buffer in ram
        set_data(obd.CAN_TXBYTE0, obd.CAN_TXBYTE0.valore, True, 1, 0, 1) 'manderanno comando di metter il dato alle word ram
        set_data(obd.CAN_TXBYTE1, obd.CAN_TXBYTE1.valore, True, 1, 0, 1)
        set_data(obd.CAN_TXBYTE2, obd.CAN_TXBYTE2.valore, True, 1, 0, 1)
        set_data(obd.CAN_TXBYTE3, obd.CAN_TXBYTE3.valore, True, 1, 0, 1)
        set_data(obd.CAN_TXBYTE4, obd.CAN_TXBYTE4.valore, True, 1, 0, 1)
        set_data(obd.CAN_TXBYTE5, obd.CAN_TXBYTE5.valore, True, 1, 0, 1)
        set_data(obd.CAN_TXBYTE6, obd.CAN_TXBYTE6.valore, True, 1, 0, 1)
        set_data(obd.CAN_TXBYTE7, obd.CAN_TXBYTE7.valore, True, 1, 0, 1)
        set_data(obd.CAN_TXDLC, DLC, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
        If (DebugMode = True) Then Me.Visible = False
        Busy = False
    End Sub

    ''' <summary>
    ''' Sends a one-item batch holding only the data length code; mask and payload bytes are not
    ''' rewritten by this call.
    ''' </summary>
    Sub CANTXMREF(ByVal DLC As Byte)
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = True
        If (DebugMode = True) Then Label1.Text = " - CAN TXMITTER Settings Setting.."
        Me.Refresh()
        commbusy = True
        AzzeraListaSegnali()
        set_data(obd.CAN_TXDLC, DLC, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
        If (DebugMode = True) Then Me.Visible = False
        Busy = False
    End Sub

#End Region


#Region "funzioni di lettura parametri"

    ''' <summary>
    ''' The whole request, wait and collection happen only when rs232_connection is True; this
    ''' method does not raise Busy, only commbusy and recjump.
    ''' </summary>
    Sub LeggiSetupCommutatore()
        If (rs232_connection = True) Then
            recjump = True
            If (DebugMode = True) Then Me.Visible = True
            RefreshTimer.Enabled = False
            If (DebugMode = True) Then Label1.Text = " - Swapper Settings Getting.."
            Me.Refresh()
            commbusy = True
            AzzeraListaSegnali()
            get_data(commutatore.tcomm, True, 1, 0, 1)
            get_data(commutatore.tacomm, True, 1, 0, 1)
            get_data(commutatore.pcommup, True, 1, 0, 1)
            get_data(commutatore.pcommdo, True, 1, 0, 1)
            get_data(commutatore.lowpcomm, True, 1, 0, 1)
            get_data(commutatore.OpzioniUtente, True, 1, 0, 1)
            get_data(commutatore.F1, True, 1, 0, 1)
            get_data(commutatore.F2, True, 1, 0, 1)
            get_data(commutatore.F3, True, 1, 0, 1)
            get_data(commutatore.F4, True, 1, 0, 1)
            get_data(commutatore.pressgasmax, True, 1, 0, 1)
            TrasmettiRichiesteSegnali()
            ' The 100 ms pause comes between sending the eleven requests and reading the receive
            ' buffer, so the answers have time to arrive before RecuperoDatiDaBufferRX runs.
            attendinoev(100)
            RecuperoDatiDaBufferRX()
            commbusy = False
            If (DebugMode = True) Then Me.Visible = False
            RefreshTimer.Enabled = True
        End If
        ' Sits outside the connection check, so it is called even when no request was sent and
        ' nothing new was read.
        AcquisisciOpzioniUtente()
    End Sub

    ''' <summary>
    ''' Writes the switching settings in two separate batches: first the eight byte arguments, each
    ''' to its own field, then the two option words.
    ''' </summary>
    Sub ScriviSetupCommutatore(ByVal tc As Byte, ByVal tac As Byte, ByVal pcomm As Byte, ByVal pming As Byte, ByVal f1 As Byte, ByVal f2 As Byte, ByVal f3 As Byte, ByVal f4 As Byte)
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = True
        If (DebugMode = True) Then Label1.Text = " - Swapper Settings Setting.."
        Me.Refresh()
        commbusy = True
        RefreshTimer.Stop()
        AzzeraListaSegnali()
        set_data(commutatore.tcomm, tc, True, 1, 0, 1)
        set_data(commutatore.tacomm, tac, True, 1, 0, 1)
        set_data(commutatore.pcommup, pcomm, True, 1, 0, 1)
        set_data(commutatore.lowpcomm, pming, True, 1, 0, 1)
        set_data(commutatore.F1, f1, True, 1, 0, 1)
        set_data(commutatore.F2, f2, True, 1, 0, 1)
        set_data(commutatore.F3, f3, True, 1, 0, 1)
        set_data(commutatore.F4, f4, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        ' Clearing the list again keeps the option words out of the first batch, which has already
        ' been sent at this point.
        AzzeraListaSegnali()
        ' UserOption and UserOption2 are queued only after this call has run.
        AggiornaOpzioniUtente()
        set_data(commutatore.OpzioniUtente, UserOption, True, 1, 0, 1)
        set_data(commutatore.OpzioniUtente2, UserOption2, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
        If (DebugMode = True) Then Me.Visible = False
        RefreshTimer.Start()
        Busy = False
    End Sub

    ''' <summary>
    ''' Busy is raised and the timer paused even without a connection; only the request and
    ''' collection depend on rs232_connection, while the timer, Busy and the debug display are
    ''' restored in both cases.
    ''' </summary>
    Sub LeggiSetupRiduttore()
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = True
        RefreshTimer.Enabled = False
        If (DebugMode = True) Then Label1.Text = " - Reducer Settings Getting.."
        If (rs232_connection = True) Then
            Me.Refresh()
            commbusy = True
            AzzeraListaSegnali()
            get_data(riduttore.Map_minimo, True, 1, 0, 1)
            get_data(riduttore.Map_massimo, True, 1, 0, 1)
            get_data(riduttore.PGas_minimo, True, 1, 0, 1)
            get_data(riduttore.PGas_massimo, True, 1, 0, 1)
            get_data(riduttore.PGas_massimoH, True, 1, 0, 1)
            ' Besides the five reducer pressure and MAP limits, the same request also fetches
            ' DivisorePgas and InjStrat.
            get_data(pressione.DivisorePgas, True, 1, 0, 1)
            get_data(iniettore_gas.InjStrat, True, 1, 0, 1)
            TrasmettiRichiesteSegnali()
            commbusy = False
            attendinoev(100)
            RecuperoDatiDaBufferRX()
        End If
        If (DebugMode = True) Then Me.Visible = False
        If (DebugMode = True) Then Label1.Text = ""
        RefreshTimer.Enabled = True
        Busy = False
    End Sub

    ''' <summary>
    ''' Sends the current valore of the seven fields that LeggiSetupRiduttore reads, waits 100 ms,
    ''' then reads them back. After it returns, the valore fields hold what the device reports
    ''' rather than what was sent.
    ''' </summary>
    Sub ScriviSetupRiduttore()
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = True
        If (DebugMode = True) Then Label1.Text = " - Reducer Settings Setting.."
        Me.Refresh()
        commbusy = True
        RefreshTimer.Stop()
        AzzeraListaSegnali()
        set_data(riduttore.Map_minimo, riduttore.Map_minimo.valore, True, 1, 0, 1)
        set_data(riduttore.Map_massimo, riduttore.Map_massimo.valore, True, 1, 0, 1)
        set_data(pressione.DivisorePgas, pressione.DivisorePgas.valore, True, 1, 0, 1)
        set_data(riduttore.PGas_minimo, riduttore.PGas_minimo.valore, True, 1, 0, 1)
        set_data(riduttore.PGas_massimo, riduttore.PGas_massimo.valore, True, 1, 0, 1)
        set_data(riduttore.PGas_massimoH, riduttore.PGas_massimoH.valore, True, 1, 0, 1)
        set_data(iniettore_gas.InjStrat, iniettore_gas.InjStrat.valore, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        attendinoev(100)
        ' LeggiSetupRiduttore re-enables RefreshTimer and clears Busy on its own before this
        ' method finishes, and RefreshTimer.Start at the end starts the timer again.
        LeggiSetupRiduttore()
        commbusy = False
        attendinoev(50)
        If (DebugMode = True) Then Me.Visible = False
        Busy = False
        RefreshTimer.Start()
    End Sub
#End Region
    'scrive il setup iniettori gas
    Sub ScriviSetupCalibratura()
        ' Sends Tinj_Minimo, Tinj_Reg, XPtres and RispApertura from their valore fields in one
        ' batch, with no pause or read-back afterwards.
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = True
        RefreshTimer.Enabled = False
        If (DebugMode = True) Then Label1.Text = "Setting Calibration Setup.."
        Me.Refresh()
        commbusy = True
        RefreshTimer.Stop()
        AzzeraListaSegnali()
        set_data(iniettore_benzina.Tinj_Minimo, iniettore_benzina.Tinj_Minimo.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.Tinj_Reg, iniettore_benzina.Tinj_Reg.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.XPtres, iniettore_benzina.XPtres.valore, True, 1, 0, 1)
        set_data(iniettore_gas.RispApertura, iniettore_gas.RispApertura.valore, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
        RefreshTimer.Enabled = True
        If (DebugMode = True) Then Me.Visible = False
        RefreshTimer.Start()
        Busy = False
    End Sub

#Region "funzioni di lettura parametri"
    'legge il setup iniettori gas
    Sub LeggiSetupCalibratura()
        ' Fetches only Tinj_Minimo and Tinj_Reg, and only when connected, waiting 50 ms instead of
        ' 100 before collecting the reply.
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = True
        RefreshTimer.Enabled = False
        If (DebugMode = True) Then Label1.Text = " - Calibration Setup Getting.."
        If (rs232_connection = True) Then
            Me.Refresh()
            commbusy = True
            AzzeraListaSegnali()
            get_data(iniettore_benzina.Tinj_Minimo, True, 1, 0, 1)
            get_data(iniettore_benzina.Tinj_Reg, True, 1, 0, 1)
            TrasmettiRichiesteSegnali()
            commbusy = False
            attendinoev(50)
            RecuperoDatiDaBufferRX()
        End If
        If (DebugMode = True) Then Me.Visible = False
        If (DebugMode = True) Then Label1.Text = ""
        RefreshTimer.Enabled = True
        Busy = False
    End Sub
#End Region



    ''' <summary>
    ''' Turns the flag into a whole byte for InjStratRAM: True gives 16 and False gives 0, so every
    ''' other bit of that byte is written as zero.
    ''' </summary>
    Sub SetIntInhibition(ByVal inhibition As Boolean)
        recjump = True
        Busy = True
        Dim strategia As Byte
        If (DebugMode = True) Then Me.Visible = True
        If (DebugMode = True) Then Label1.Text = " - Setting IntInhibition.."
        Me.Refresh()
        commbusy = True
        strategia = 0
        If inhibition = True Then strategia = 16
        AzzeraListaSegnali()
        set_data(iniettore_gas.InjStratRAM, strategia, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
        If (DebugMode = True) Then Me.Visible = False
        Busy = False
    End Sub

    ''' <summary>
    ''' Sends the eleven buzzer and warning fields from their valore members, then one bit-field
    ''' byte built from the seven Evento flags, all in a single batch.
    ''' </summary>
    Sub ScriviSetupAvvisiAcustici()
        recjump = True
        Busy = True
        Dim campo As Byte
        If (DebugMode = True) Then Me.Visible = True
        RefreshTimer.Enabled = False
        If (DebugMode = True) Then Label1.Text = "Setting Buzzer Setup.."
        Me.Refresh()
        commbusy = True
        AzzeraListaSegnali()
        set_data(commutatore.AvvisoAcustico1_Lung0, commutatore.AvvisoAcustico1_Lung0.valore, True, 1, 0, 1)
        set_data(commutatore.AvvisoAcustico1_Lung1, commutatore.AvvisoAcustico1_Lung1.valore, True, 1, 0, 1)
        set_data(commutatore.AvvisoAcustico2_Lung0, commutatore.AvvisoAcustico2_Lung0.valore, True, 1, 0, 1)
        set_data(commutatore.AvvisoAcustico2_Lung1, commutatore.AvvisoAcustico2_Lung1.valore, True, 1, 0, 1)
        set_data(commutatore.AvvisoPassaggioGas, commutatore.AvvisoPassaggioGas.valore, True, 1, 0, 1)
        set_data(commutatore.AvvisoPassaggioBenzina, commutatore.AvvisoPassaggioBenzina.valore, True, 1, 0, 1)
        set_data(commutatore.AvvisoCommutazioneAvv, commutatore.AvvisoCommutazioneAvv.valore, True, 1, 0, 1)
        set_data(commutatore.AvvisoSpegnimentoMotore, commutatore.AvvisoSpegnimentoMotore.valore, True, 1, 0, 1)
        set_data(commutatore.AvvisoAutocommutazione, commutatore.AvvisoAutocommutazione.valore, True, 1, 0, 1)
        set_data(commutatore.AvvisoErroriRilevati, commutatore.AvvisoErroriRilevati.valore, True, 1, 0, 1)
        set_data(commutatore.AvvisoRiserva, commutatore.AvvisoRiserva.valore, True, 1, 0, 1)
        campo = 0
        ' Each enabled event adds its own weight, from 64 for the gas warning down to 1 for the
        ' reserve warning. For example, gas and reserve on with the rest off gives 64 + 1 = 65.
        ' The total is at most 127, so it fits in the Byte.
        If commutatore.EventoAvvisoPassaggioGas = True Then campo = campo + 64
        If commutatore.EventoAvvisoPassaggioBenzina = True Then campo = campo + 32
        If commutatore.EventoAvvisoCommutazioneAvv = True Then campo = campo + 16
        If commutatore.EventoAvvisoSpegnimentoMotore = True Then campo = campo + 8
        If commutatore.EventoAvvisoAutocommutazione = True Then campo = campo + 4
        If commutatore.EventoAvvisoErroriRilevati = True Then campo = campo + 2
        If commutatore.EventoAvvisoRiserva = True Then campo = campo + 1
        set_data(commutatore.EventiAvvisi, campo, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
        attendinoev(50)
        RefreshTimer.Enabled = True
        If (DebugMode = True) Then Me.Visible = False
        Busy = False
    End Sub

    ''' <summary>
    ''' The request is sent only when connected, but the decoding below runs either way, working on
    ''' whatever EventiAvvisi.valore currently holds. OpzioniUtente is fetched in the same request.
    ''' </summary>
    Sub LeggiSetupAvvisiAcutici()
        recjump = True
        Busy = True
        Dim campo As Byte
        If (rs232_connection = True) Then
            If (DebugMode = True) Then Me.Visible = True
            RefreshTimer.Enabled = False
            If (DebugMode = True) Then Label1.Text = " - Getting Buzzer Setup.."
            Me.Refresh()
            commbusy = True
            AzzeraListaSegnali()
            get_data(commutatore.AvvisoAcustico1_Lung0, True, 1, 0, 1)
            get_data(commutatore.AvvisoAcustico1_Lung1, True, 1, 0, 1)
            get_data(commutatore.AvvisoAcustico2_Lung0, True, 1, 0, 1)
            get_data(commutatore.AvvisoAcustico2_Lung1, True, 1, 0, 1)
            get_data(commutatore.AvvisoPassaggioGas, True, 1, 0, 1)
            get_data(commutatore.AvvisoPassaggioBenzina, True, 1, 0, 1)
            get_data(commutatore.AvvisoCommutazioneAvv, True, 1, 0, 1)
            get_data(commutatore.AvvisoSpegnimentoMotore, True, 1, 0, 1)
            get_data(commutatore.AvvisoAutocommutazione, True, 1, 0, 1)
            get_data(commutatore.AvvisoErroriRilevati, True, 1, 0, 1)
            get_data(commutatore.AvvisoRiserva, True, 1, 0, 1)
            get_data(commutatore.EventiAvvisi, True, 1, 0, 1)
            get_data(commutatore.OpzioniUtente, True, 1, 0, 1)
            TrasmettiRichiesteSegnali()
            commbusy = False
            attendinoev(100)
            RecuperoDatiDaBufferRX()
            attendinoev(50)
            commbusy = False
            If (DebugMode = True) Then Me.Visible = False
            RefreshTimer.Enabled = True
        End If
        ' Decodes from the highest weight down, setting a flag and subtracting its weight when the
        ' remainder reaches it. For 65: 65 >= 64 sets the gas flag and leaves 1, the tests for 32
        ' down to 2 fail and clear their flags, and 1 >= 1 sets the reserve flag.
        campo = commutatore.EventiAvvisi.valore
        If campo >= 64 Then commutatore.EventoAvvisoPassaggioGas = True : campo = campo - 64 Else commutatore.EventoAvvisoPassaggioGas = False
        If campo >= 32 Then commutatore.EventoAvvisoPassaggioBenzina = True : campo = campo - 32 Else commutatore.EventoAvvisoPassaggioBenzina = False
        If campo >= 16 Then commutatore.EventoAvvisoCommutazioneAvv = True : campo = campo - 16 Else commutatore.EventoAvvisoCommutazioneAvv = False
        If campo >= 8 Then commutatore.EventoAvvisoSpegnimentoMotore = True : campo = campo - 8 Else commutatore.EventoAvvisoSpegnimentoMotore = False
        If campo >= 4 Then commutatore.EventoAvvisoAutocommutazione = True : campo = campo - 4 Else commutatore.EventoAvvisoAutocommutazione = False
        If campo >= 2 Then commutatore.EventoAvvisoErroriRilevati = True : campo = campo - 2 Else commutatore.EventoAvvisoErroriRilevati = False
        If campo >= 1 Then commutatore.EventoAvvisoRiserva = True : campo = campo - 1 Else commutatore.EventoAvvisoRiserva = False
        Busy = False
    End Sub

    ''' <summary>
    ''' Fetches the channel count, the configured count, the eight petrol and eight gas channel
    ''' fields, XPtres, RPMSource and both trimmers in one request. Unlike the other reads, it sends
    ''' the request without checking rs232_connection.
    ''' </summary>
    Sub LeggiSetupCanali()
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = True
        RefreshTimer.Enabled = False
        If (DebugMode = True) Then Label1.Text = " - Getting Channels Setup.."
        Me.Refresh()
        commbusy = True
        RefreshTimer.Stop()
        AzzeraListaSegnali()
        get_data(ECU.numero_canali, True, 1, 0, 1)
        get_data(ECU.canali_impostati, True, 1, 0, 1)
        get_data(iniettore_benzina.Canale1, True, 1, 0, 1)
        get_data(iniettore_benzina.Canale2, True, 1, 0, 1)
        get_data(iniettore_benzina.Canale3, True, 1, 0, 1)
        get_data(iniettore_benzina.Canale4, True, 1, 0, 1)
        get_data(iniettore_benzina.Canale5, True, 1, 0, 1)
        get_data(iniettore_benzina.Canale6, True, 1, 0, 1)
        get_data(iniettore_benzina.Canale7, True, 1, 0, 1)
        get_data(iniettore_benzina.Canale8, True, 1, 0, 1)
        get_data(iniettore_gas.Canale1, True, 1, 0, 1)
        get_data(iniettore_gas.Canale2, True, 1, 0, 1)
        get_data(iniettore_gas.Canale3, True, 1, 0, 1)
        get_data(iniettore_gas.Canale4, True, 1, 0, 1)
        get_data(iniettore_gas.Canale5, True, 1, 0, 1)
        get_data(iniettore_gas.Canale6, True, 1, 0, 1)
        get_data(iniettore_gas.Canale7, True, 1, 0, 1)
        get_data(iniettore_gas.Canale8, True, 1, 0, 1)
        get_data(iniettore_benzina.XPtres, True, 1, 0, 1)
        get_data(iniettore_benzina.RPMSource, True, 1, 0, 1)
        get_data(iniettore_gas.TrimmerBanco1, True, 1, 0, 1)
        get_data(iniettore_gas.TrimmerBanco2, True, 1, 0, 1)
        TrasmettiRichiesteSegnali()
        attendinoev(100)
        RecuperoDatiDaBufferRX()
        commbusy = False
        If (DebugMode = True) Then Me.Visible = False
        RefreshTimer.Enabled = True
        RefreshTimer.Start()
        Busy = False
    End Sub

    'scrive il setup
    Sub ScriviSetupCanali(ByVal nchannen As Byte)
        ' Writes the channel setup in two batches with a 100 ms pause after each. The first holds
        ' the configured count, the petrol channels, XPtres and RPMSource; the second holds the
        ' gas channels and the two trimmers.
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = True
        If (DebugMode = True) Then Label1.Text = "Setting Channels Setup.."
        RefreshTimer.Enabled = False
        Me.Refresh()
        commbusy = True
        RefreshTimer.Stop()
        AzzeraListaSegnali()
        ' A requested count of 0 is sent as 1, while any other value, for example 4, goes out
        ' unchanged.
        If nchannen = 0 Then nchannen = 1
        set_data(ECU.canali_impostati, nchannen, True, 1, 0, 1)
        set_data(iniettore_benzina.Canale1, iniettore_benzina.Canale1.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.Canale2, iniettore_benzina.Canale2.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.Canale3, iniettore_benzina.Canale3.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.Canale4, iniettore_benzina.Canale4.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.Canale5, iniettore_benzina.Canale5.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.Canale6, iniettore_benzina.Canale6.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.Canale7, iniettore_benzina.Canale7.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.Canale8, iniettore_benzina.Canale8.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.XPtres, iniettore_benzina.XPtres.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.RPMSource, iniettore_benzina.RPMSource.valore, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        attendinoev(100)
        AzzeraListaSegnali()
        set_data(iniettore_gas.Canale1, iniettore_gas.Canale1.valore, True, 1, 0, 1)
        set_data(iniettore_gas.Canale2, iniettore_gas.Canale2.valore, True, 1, 0, 1)
        set_data(iniettore_gas.Canale3, iniettore_gas.Canale3.valore, True, 1, 0, 1)
        set_data(iniettore_gas.Canale4, iniettore_gas.Canale4.valore, True, 1, 0, 1)
        set_data(iniettore_gas.Canale5, iniettore_gas.Canale5.valore, True, 1, 0, 1)
        set_data(iniettore_gas.Canale6, iniettore_gas.Canale6.valore, True, 1, 0, 1)
        set_data(iniettore_gas.Canale7, iniettore_gas.Canale7.valore, True, 1, 0, 1)
        set_data(iniettore_gas.Canale8, iniettore_gas.Canale8.valore, True, 1, 0, 1)
        set_data(iniettore_gas.TrimmerBanco1, iniettore_gas.TrimmerBanco1.valore, True, 1, 0, 1)
        set_data(iniettore_gas.TrimmerBanco2, iniettore_gas.TrimmerBanco2.valore, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        attendinoev(100)
        commbusy = False
        RefreshTimer.Enabled = True
        If (DebugMode = True) Then Me.Visible = False
        RefreshTimer.Start()
        Busy = False
    End Sub

    'imposta il valore della matrice
    Sub SetMatrixInt(ByVal matrix As Object)
        ' The table is written only when connected and QuickPingPong succeeds at portmirror's baud
        ' rate; otherwise nothing is sent, but SwitchOnWriting and RestoreOnWriting still run
        ' around the attempt.
        SwitchOnWriting()
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = False
        If (rs232_connection = True) Then
            commbusy = True
            If (QuickPingPong(portmirror.BaudRate) = True) Then
                'carica al volo i registri ridondanti su tutte le locazioni
                Dim i_bnk As Integer
                Dim i_dig As Integer
                Dim i_set As Integer
                Dim lung As Integer
                Dim i_pag As Integer
                Dim buff(576) As Byte
                For i_bnk = 0 To 23
                    i_set = i_bnk * 24
                    lung = ((i_bnk + 1) * 24) - 1
                    For i_dig = 0 To 23
                        ' When reading an element fails, or its shifted value does not fit in a
                        ' Byte, the exception is swallowed and that slot keeps its default of 0.
                        Try
                            ' Row i_bnk fills slots i_bnk*24 to i_bnk*24+23 with its columns
                            ' reversed, so column 23 lands first. A value of 255 is copied as is
                            ' and any other value is shifted up by 128. For example, matrix(2, 23)
                            ' = -5 gives buff(48) = 123.
                            If matrix(i_bnk, 23 - i_dig) = 255 Then
                                buff(i_bnk * 24 + i_dig) = 255
                            Else

                                buff(i_bnk * 24 + i_dig) = matrix(i_bnk, 23 - i_dig) + 128
                            End If
                        Catch
                        End Try
                    Next
                Next
                Dim packetmax As Integer
                Dim buffcopy(255) As Byte
                ' The 576 table bytes go out as three pages at addresses &H60, &H61 and &H62,
                ' holding 256, 256 and 64 bytes; the last page copies buff(512) to buff(575). A
                ' 100 ms pause follows each page.
                For i_pag = 0 To 2
                    packetmax = 256
                    If (i_pag = 2) Then packetmax = 64
                    Dim tabella As New segnale
                    tabella = iniettore_gas.TabellaIntegratoreMATRIX
                    tabella.indirizzo = &H60 + i_pag
                    System.Array.Copy(buff, 256 * i_pag, buffcopy, 0, packetmax)
                    ProgramMemoryWrite(buffcopy, tabella)
                    attendinoev(100)
                Next
            End If
        End If
        commbusy = False
        Busy = False
        RestoreOnWriting()
        If (DebugMode = True) Then Me.Visible = False
    End Sub

    ''' <summary>
    ''' Reads the table one row per pass over 24 rows. Each pass pings at mors232's baud rate,
    ''' requests elements i_bank*24 to i_bank*24+23 through TrasmettiArray (row 2 covers 48 to 71),
    ''' and collects 24 bytes into array_tabella. The flags and timer are restored at the end of
    ''' every pass, so RefreshTimer runs between rows.
    ''' </summary>
    Function GetMatrixInt() As Object
        Dim matrice_val_name(23, 23) As Integer 'matrice dati
        Dim i_bank As Integer 'contatore banchi
        Dim i_dig As Integer  'contatore cifre
        Dim set_start As Integer 'inizio set
        Dim set_stop As Integer 'fine set

        For i_bank = 0 To 23
            Busy = True
            commbusy = True
            RefreshTimer.Enabled = False
            ' A row whose pass finds no connection or a failed ping stays all zeros in the
            ' returned matrix.
            If (rs232_connection = True) Then
                If (DebugMode = True) Then Label1.Text = " - Table Reading.."
                Me.Refresh()
                Dim tabella As New segnale
                tabella = iniettore_gas.TabellaIntegratoreMATRIX
                tabella.indirizzo = 0
                attendinoev(20)
                If (QuickPingPong(mors232.BaudRate) = True) Then
                    attendinoev(20)
                    AzzeraListaSegnali()
                    set_start = i_bank * 24
                    set_stop = ((i_bank + 1) * 24) - 1
                    TrasmettiArray(tabella, True, set_start, set_stop)
                    attendinoev(70)
                    RecuperoDatiDaBufferRXinVect(array_tabella, 0, 23)
                    For i_dig = 0 To 23
                        ' Undoes the write encoding: 255 is kept, and any other byte is lowered by
                        ' 128 and placed back in the reversed column. For example, byte 123 at
                        ' position 0 becomes -5 in column 23.
                        If array_tabella(i_dig) <> 255 Then
                            matrice_val_name(i_bank, 23 - i_dig) = array_tabella(i_dig) - 128
                        Else
                            matrice_val_name(i_bank, 23 - i_dig) = array_tabella(i_dig)
                        End If
                    Next
                    ' Each row is worth 100/24 percent, shown before the row is counted: row 12
                    ' shows 50%, and the last row shows about 95.8%.
                    If (DebugMode = True) Then Label1.Text = " - Table Reading " & (i_bank * 4.166666666666667) & "%"
                    prostepadv()
                End If
            End If
            RefreshTimer.Enabled = True
            commbusy = False
            Busy = False
        Next
        Return matrice_val_name
    End Function

    ''' <summary>
    ''' Calls set_data for the tone length and then the tone while Busy and commbusy are raised; it
    ''' neither starts a new batch nor calls a transmit method itself.
    ''' </summary>
    Sub beeppa(ByVal Tone As Byte, ByVal lenght As Byte)
        commbusy = True
        Busy = True
        set_data(commutatore.buzztonelenght, lenght, True, 1, 0, 1)
        set_data(commutatore.buzztone, Tone, True, 1, 0, 1)
        Busy = False
        commbusy = False
    End Sub

    'legge e scrive i punti oggetto di correzione ad ogni passo di integrazione
    Sub ScriviMapEditPoints()
        ' Sends the 16 edit points as 16 one-item batches with a 10 ms pause after each. Point i
        ' goes to MapEditPoint.indirizzo + i in MapEditPoint's bank, so point 3 carries
        ' MapEditPoints(3) to address indirizzo + 3.
        recjump = True
        Busy = True
        'impostazione programmata tabella
        Dim i_punti As Integer
        If (DebugMode = True) Then Me.Visible = True
        If (DebugMode = True) Then Label1.Text = "Setting Map Edit Points.."
        RefreshTimer.Enabled = False
        Me.Refresh()
        commbusy = True
        RefreshTimer.Stop()
        ' One segnale is reused for every point; only its banco and indirizzo are set on each
        ' pass.
        Dim array_map As New segnale
        For i_punti = 0 To 15
            array_map.banco = iniettore_gas.MapEditPoint.banco
            array_map.indirizzo = iniettore_gas.MapEditPoint.indirizzo + i_punti
            AzzeraListaSegnali()
            set_data(array_map, MapEditPoints(i_punti), True, 1, 0, 1)
            TrasmettiScrittureSegnali()
            attendinoev(10)
        Next
        commbusy = False
        RefreshTimer.Enabled = True
        If (DebugMode = True) Then Me.Visible = False
        RefreshTimer.Start()
        Busy = False
    End Sub

    'scrive contenuto stringa da tastiera
    Sub SetStringEE(ByVal target As segnale_stringa, ByVal stringa As String, ByVal strlen As Integer)
        ' Queues one set_data call per character position, passing the position in the argument
        ' slot that the other calls here leave at 0, then pads up to strlen and sends everything
        ' as a single batch.
        recjump = True
        Busy = True
        If (DebugMode = True) Then Me.Visible = True
        If (DebugMode = True) Then Label1.Text = " - EE String Writing.."
        Me.Refresh()
        commbusy = True
        RefreshTimer.Stop()
        AzzeraListaSegnali()
        Dim i_car As Integer
        For i_car = 0 To Len(stringa) - 1
            set_data(target, myasc(Mid(target.valore, i_car + 1, 1)), True, 1, i_car, 1)
        Next
        ' riempie fino allo strlen dei caratteri di spazio
        For i_car = i_car To strlen - 1
            set_data(target, myasc(Nothing), True, 1, i_car, 1)
        Next
        TrasmettiScrittureSegnali()
        attendinoev(100)
        commbusy = False
        If (DebugMode = True) Then Me.Visible = False
        Busy = False
    End Sub


End Class

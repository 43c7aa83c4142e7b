' These are routines on the serial-link form that read or write settings stored as signal objects:
' option flags, gas injector setup, base map and tables, lifetime counters, fuel switching, tank
' level thresholds, RPM divisors and CAN masks. Most routines follow the same sequence. They set
' recjump, Busy and commbusy and disable RefreshTimer so the timer-driven refresh does not run
' during the exchange. They clear the signal list with AzzeraListaSegnali and queue reads with
' get_data or writes with set_data. They send with TrasmettiRichiesteSegnali,
' TrasmettiScrittureSegnali or TrasmettiArray, wait, copy replies back with a
' RecuperoDatiDaBufferRX variant, and then restore the timer and flags.
Imports System.IO.Ports
Imports System.Threading
Imports System.Runtime.InteropServices
Imports RENTADEX.Rs232.Rs232
Imports System.Math


Partial Public Class IntX
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Packs the commutatore booleans into two option bytes and writes both in one batch. Eight
    ''' flags go into UserOption, from SuppAcustico (&amp;H80) down to SLPu100 (1). For example,
    ''' SuppAcustico and SLPu100 alone give &amp;H81 = 129.
    ''' </summary>
    Public Sub AggiornaOpzioniUtente()
        recjump = True
        Busy = True
        ' Starts from zero so only the flags set now contribute. Each flag is a distinct power of
        ' two, so adding them is the same as OR-ing bits.
        UserOption = 0
        If commutatore.SuppAcustico = True Then UserOption = UserOption + &H80
        If commutatore.SuppPolit = True Then UserOption = UserOption + &H40
        If commutatore.TestTempCommutaz = True Then UserOption = UserOption + &H20
        If commutatore.TestTempCongelamento = True Then UserOption = UserOption + &H10
        If commutatore.TestPressCommutazAcc = True Then UserOption = UserOption + 8
        If commutatore.TestPressCommutazDec = True Then UserOption = UserOption + 4
        If commutatore.TestPressAutoCommutaz = True Then UserOption = UserOption + 2
        If commutatore.SLPu100 = True Then UserOption = UserOption + 1
        ' Only bits &H40 and &H20 of the second byte are built here, so every other bit of that
        ' byte is sent as zero.
        UserOption2 = 0
        If commutatore.InjDia = True Then UserOption2 = UserOption2 + &H40
        If commutatore.PressComContr = True Then UserOption2 = UserOption2 + &H20

        If DebugMode = True Then Label1.Text = " - Settings Writing.."
        ' The timer is stopped before the list is cleared, so a refresh cannot add its own signals
        ' to this batch.
        RefreshTimer.Enabled = False
        Me.Refresh()
        commbusy = True

        AzzeraListaSegnali()
        ' The same set_data arguments are used for both bytes; they go out together in the single
        ' transmit that follows.
        set_data(commutatore.OpzioniUtente, UserOption, True, 1, 0, 1)
        set_data(commutatore.OpzioniUtente2, UserOption2, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
        ' There is a short pause after sending, before periodic refresh resumes.
        attendinoev(20)
        RefreshTimer.Enabled = True
        Busy = False
    End Sub

    ''' <summary>
    ''' Reads both option bytes when connected, then always decodes them into the commutatore flags.
    ''' When offline, the flags are rebuilt from whatever values the signals already hold.
    ''' </summary>
    Public Sub AcquisisciOpzioniUtente()
        recjump = True
        Busy = True
        If rs232_connection Then
            RefreshTimer.Enabled = False
            AzzeraListaSegnali()
            get_data(commutatore.OpzioniUtente, True, 1, 0, 1)
            get_data(commutatore.OpzioniUtente2, True, 1, 0, 1)
            TrasmettiRichiesteSegnali()
            ' commbusy is cleared before the wait, while the reply is still being collected from
            ' the receive buffer.
            commbusy = False
            attendinoev(100)
            RecuperoDatiDaBufferRX()
            attendinoev(20)
            RefreshTimer.Enabled = True
        End If
        ' This runs whether or not the read happened, so the flags always match the stored byte
        ' values after this call.
        aggiorna_flags_opzioni_utente()
        Busy = False
    End Sub

    ''' <summary>
    ''' Inverse of AggiornaOpzioniUtente: tests each bit from highest to lowest, subtracting it when
    ''' set. Example: &amp;HA5 = 165 leaves 37 after &amp;H80, 5 after &amp;H20, 1 after 4 and 0
    ''' after 1. That sets SuppAcustico, TestTempCommutaz, TestPressCommutazDec and SLPu100 and
    ''' clears the rest. Each subtraction is guarded by its comparison, so the Byte never goes below
    ''' zero.
    ''' </summary>
    Public Sub aggiorna_flags_opzioni_utente()
        Dim courant As Byte = commutatore.OpzioniUtente.valore
        Dim courant2 As Byte = commutatore.OpzioniUtente2.valore

        If courant >= &H80 Then
            commutatore.SuppAcustico = True
            courant = courant - &H80
        Else
            commutatore.SuppAcustico = False
        End If
        If courant >= &H40 Then
            commutatore.SuppPolit = True
            courant = courant - &H40
        Else
            commutatore.SuppPolit = False
        End If

        If courant >= &H20 Then
            commutatore.TestTempCommutaz = True
            courant = courant - &H20
        Else
            commutatore.TestTempCommutaz = False
        End If

        If courant >= &H10 Then
            commutatore.TestTempCongelamento = True
            courant = courant - &H10
        Else
            commutatore.TestTempCongelamento = False
        End If

        If courant >= 8 Then
            commutatore.TestPressCommutazAcc = True
            courant = courant - 8
        Else
            commutatore.TestPressCommutazAcc = False
        End If

        If courant >= 4 Then
            commutatore.TestPressCommutazDec = True
            courant = courant - 4
        Else
            commutatore.TestPressCommutazDec = False
        End If

        If courant >= 2 Then
            commutatore.TestPressAutoCommutaz = True
            courant = courant - 2
        Else
            commutatore.TestPressAutoCommutaz = False
        End If

        If courant >= 1 Then
            commutatore.SLPu100 = True
            courant = courant - 1
        Else
            commutatore.SLPu100 = False
        End If

        ' The second byte starts its chain at &H40, and whatever remains below &H20 at the end is
        ' not examined.
        If courant2 >= &H40 Then
            commutatore.InjDia = True
            courant2 = courant2 - &H40
        Else
            commutatore.InjDia = False
        End If


        If courant2 >= &H20 Then
            commutatore.PressComContr = True
            courant2 = courant2 - &H20
        Else
            commutatore.PressComContr = False
        End If

    End Sub

    ''' <summary>
    ''' Writes one byte to an arbitrary bank and address by building a one-byte segnale on the fly
    ''' instead of using a stored signal. No connection check or wait is made before the timer
    ''' restarts.
    ''' </summary>
    Public Sub RawWrite(ByVal banco As Byte, ByVal indirizzo As Byte, ByVal valore As Byte)
        RefreshTimer.Stop()
        AzzeraListaSegnali()
        Dim sgn As New segnale
        sgn.banco = banco
        sgn.indirizzo = indirizzo
        sgn.valore = valore
        sgn.nbyte = 1
        set_data(sgn, valore, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        RefreshTimer.Start()
    End Sub

    ''' <summary>
    ''' Reads one byte from an arbitrary bank and address and shows the value, bank and address in a
    ''' message box. It does nothing when not connected.
    ''' </summary>
    Public Sub RawReader(ByVal banco As Byte, ByVal indirizzo As Byte)

        If rs232_connection Then
            RefreshTimer.Stop()
            AzzeraListaSegnali()
            Dim sgn As New segnale
            sgn.banco = banco
            sgn.indirizzo = indirizzo
            sgn.nbyte = 1
            get_data(sgn, True, 1, 0, 1)
            TrasmettiRichiesteSegnali()
            commbusy = False
            ' The wait here is longer than in the other single reads before the receive buffer is
            ' copied back.
            attendinoev(200)
            RecuperoDatiDaBufferRX()
            commbusy = False
            ' ListaSegnali(0) is the signal queued just above, because the list was cleared
            ' immediately before it was queued.
            MsgBox("Value = " & ListaSegnali(0).valore, MsgBoxStyle.Information, _
    "Rawreader data : MemBank " & ListaSegnali(0).banco & " ,Address " & ListaSegnali(0).indirizzo & " ")
            RefreshTimer.Start()
        End If
    End Sub

    ''' <summary>
    ''' Reads the gas injector settings in two phases. The first batch fetches the scalar parameters
    ''' together with ECU.canali_impostati. The second phase uses that recovered count to request
    ''' the resistenza array for indices 0 to count-1 into ResistenzaIniettore. For example, a count
    ''' of 4 reads entries 0 to 3.
    ''' </summary>
    Public Sub LeggiSetupIniettoreGas()
        recjump = True
        If DebugMode = True Then Me.Visible = True
        Busy = True
        RefreshTimer.Enabled = False
        If DebugMode = True Then Label1.Text = "Getting Gas Injector Setup.."
        Me.Refresh()
        commbusy = True
        RefreshTimer.Stop()
        ' MancateRisposte is reset to zero before the exchange starts.
        MancateRisposte = 0
        AzzeraListaSegnali()
        get_data(iniettore_gas.pwm_freq, True, 1, 0, 1)
        get_data(iniettore_gas.tempo_speed_up, True, 1, 0, 1)
        get_data(iniettore_gas.duty_cycle, True, 1, 0, 1)
        get_data(iniettore_gas.Res_min, True, 1, 0, 1)
        get_data(iniettore_gas.Res_max, True, 1, 0, 1)
        get_data(iniettore_gas.Offset, True, 1, 0, 1)
        get_data(ECU.canali_impostati, True, 1, 0, 1)
        get_data(iniettore_gas.RispApertura, True, 1, 0, 1)

        TrasmettiRichiesteSegnali()
        attendinoev(50)
        RecuperoDatiDaBufferRX()
        Try
            ' The count must already have been recovered from the first batch. A value of zero
            ' skips the array read, which also avoids an end index of -1.
            If ECU.canali_impostati.valore > 0 Then
                AzzeraListaSegnali()
                TrasmettiArray(iniettore_gas.resistenza, True, 0, ECU.canali_impostati.valore - 1)
                attendinoev(50)
                RecuperoDatiDaBufferRXinVect(ResistenzaIniettore, 0, ECU.canali_impostati.valore - 1)
            End If
        Catch
        End Try
        commbusy = False
        RefreshTimer.Start()

        If DebugMode = True Then Me.Visible = False
        Busy = False
    End Sub

    ''' <summary>
    ''' Stores the new values in the signal objects first, so they are kept even when offline. Only
    ''' with a connection are the same values sent to the unit. frq is a Short, while the other
    ''' parameters are bytes.
    ''' </summary>
    Public Sub ScriviSetupIniettoreGas(ByVal frq As Short, ByVal tsu As Byte, ByVal dc As Byte, ByVal rmin As Byte, ByVal rmax As Byte, ByVal offset As Byte, ByVal rispap As Byte)
        iniettore_gas.Res_min.valore = rmin
        iniettore_gas.duty_cycle.valore = dc
        iniettore_gas.tempo_speed_up.valore = tsu
        iniettore_gas.pwm_freq.valore = frq
        iniettore_gas.Res_max.valore = rmax
        iniettore_gas.Offset.valore = offset
        iniettore_gas.RispApertura.valore = rispap

        If rs232_connection Then
            recjump = True
            Busy = True
            RefreshTimer.Enabled = False
            If DebugMode = True Then Me.Visible = True
            If DebugMode = True Then Label1.Text = "Setting Gas Injector Setup.."
            Me.Refresh()
            commbusy = True
            RefreshTimer.Stop()
            AzzeraListaSegnali()
            set_data(iniettore_gas.Res_min, rmin, True, 1, 0, 1)
            set_data(iniettore_gas.duty_cycle, dc, True, 1, 0, 1)
            set_data(iniettore_gas.tempo_speed_up, tsu, True, 1, 0, 1)
            set_data(iniettore_gas.pwm_freq, frq, True, 1, 0, 1)
            set_data(iniettore_gas.Res_max, rmax, True, 1, 0, 1)
            set_data(iniettore_gas.Offset, offset, True, 1, 0, 1)
            set_data(iniettore_gas.RispApertura, rispap, True, 1, 0, 1)
            TrasmettiScrittureSegnali()
            commbusy = False

            If DebugMode = True Then Me.Visible = False
            RefreshTimer.Start()
            Busy = False
        End If
    End Sub

    ''' <summary>
    ''' Reads the base map from iniettore_benzina.mappa_base_v into array_mappa_base_gas in four
    ''' requests: 0–63, 64–127, 128–191 and 192–250. It runs only when LocalFile is False. If
    ''' QuickPingPong at portmirror.BaudRate fails, nothing is read, but the timer and commbusy are
    ''' still restored.
    ''' </summary>
    Public Sub ReadMap()
        If LocalFile = False Then
            RefreshTimer.Enabled = False
            If DebugMode = True Then Me.Visible = True
            commbusy = True
            RefreshTimer.Stop()
            If rs232_connection Then
                If DebugMode = True Then Label1.Text = " - BaseMap Reading.."
                If QuickPingPong(portmirror.BaudRate) Then
                    Me.Refresh()
                    If DebugMode = True Then Label1.Text = " - Table Reading.."
                    prostepadv()
                    AzzeraListaSegnali()
                    ' Each chunk clears the list, requests an index range, waits and copies the
                    ' replies into the same index range of the target array. The ranges must match
                    ' between the request and the copy.
                    TrasmettiArray(iniettore_benzina.mappa_base_v, True, 0, 63)
                    attendinoev(70)
                    RecuperoDatiDaBufferRXinVect(array_mappa_base_gas, 0, 63)

                    If DebugMode = True Then Label1.Text = " - Table Reading 25%"
                    prostepadv()
                    AzzeraListaSegnali()
                    TrasmettiArray(iniettore_benzina.mappa_base_v, True, 64, 127)
                    attendinoev(70)
                    RecuperoDatiDaBufferRXinVect(array_mappa_base_gas, 64, 127)

                    If DebugMode = True Then Label1.Text = " - Table Reading 50%"
                    prostepadv()
                    AzzeraListaSegnali()
                    TrasmettiArray(iniettore_benzina.mappa_base_v, True, 128, 191)
                    attendinoev(70)
                    RecuperoDatiDaBufferRXinVect(array_mappa_base_gas, 128, 191)

                    If DebugMode = True Then Label1.Text = " - Table Reading 75%"
                    prostepadv()
                    AzzeraListaSegnali()
                    ' This last chunk ends at index 250, so it covers 59 entries rather than 64.
                    TrasmettiArray(iniettore_benzina.mappa_base_v, True, 192, 250)
                    attendinoev(70)
                    RecuperoDatiDaBufferRXinVect(array_mappa_base_gas, 192, 250)

                    If DebugMode = True Then Label1.Text = " - Table Reading 100%"
                End If
            End If
            RefreshTimer.Enabled = True

            If DebugMode = True Then Me.Visible = False
            commbusy = False
            RefreshTimer.Start()
        End If
    End Sub
    ''' <summary>
    ''' Reads a whole table signal into array_tabella as four 64-entry chunks covering indices 0 to
    ''' 255. The ping check uses mors232.BaudRate, and the progress bar is updated after each chunk.
    ''' It returns True in every path, so the result does not show whether data arrived.
    ''' </summary>
    Public Function ReadTab(ByVal signx As segnale) As Boolean
        commbusy = True
        Busy = True
        RefreshTimer.Enabled = False
        If DebugMode = True Then Me.Visible = True
        If rs232_connection Then
            If DebugMode = True Then Label1.Text = " - Table Reading.."
            Me.Refresh()
            If QuickPingPong(mors232.BaudRate) Then
                RefreshTimer.Enabled = False
                AzzeraListaSegnali()
                TrasmettiArray(signx, True, 0, 63)
                ' attendi is used here, while the other routines wait with attendinoev.
                attendi(50)
                RecuperoDatiDaBufferRXinVect(array_tabella, 0, 63)
                If DebugMode = True Then Label1.Text = " - Table Reading 25%"
                prostepadv()
                ProgressBar1.Value = prostep
                AzzeraListaSegnali()
                TrasmettiArray(signx, True, 64, 127)
                attendi(50)
                RecuperoDatiDaBufferRXinVect(array_tabella, 64, 127)
                If DebugMode = True Then Label1.Text = " - Table Reading 50%"
                prostepadv()
                ProgressBar1.Value = prostep
                AzzeraListaSegnali()
                TrasmettiArray(signx, True, 128, 191)
                attendi(50)
                RecuperoDatiDaBufferRXinVect(array_tabella, 128, 191)
                If DebugMode = True Then Label1.Text = " - Table Reading 75%"
                prostepadv()
                ProgressBar1.Value = prostep
                AzzeraListaSegnali()
                TrasmettiArray(signx, True, 192, 255)
                attendi(50)
                RecuperoDatiDaBufferRXinVect(array_tabella, 192, 255)
                If DebugMode = True Then Label1.Text = " - Table Reading 100%"
                prostepadv()
                ProgressBar1.Value = prostep
            End If
        Else

        End If
        If DebugMode = True Then Me.Visible = False
        RefreshTimer.Enabled = True
        commbusy = False
        Busy = False
        Return True
    End Function
    ''' <summary>
    ''' Reads the first 64 entries (0 to 63) of a signal array. It uses the
    ''' RecuperoDatiDaBufferRXinVect overload that returns a vector, and assigns the result to
    ''' array_buff.
    ''' </summary>
    Public Sub Readbuff(ByVal signx As segnale, ByVal nblock As Byte)
        commbusy = True
        RefreshTimer.Enabled = False
        If DebugMode = True Then Me.Visible = True
        If rs232_connection Then
            If DebugMode = True Then Label1.Text = " - Buffer Reading.."
            Me.Refresh()
            AzzeraListaSegnali()
            TrasmettiArray(signx, True, 0, 63)
            attendinoev(100)
            array_buff = RecuperoDatiDaBufferRXinVect(0, 63)
        End If
        If DebugMode = True Then Me.Visible = False
        RefreshTimer.Enabled = True
        commbusy = False
    End Sub

    ''' <summary>
    ''' Reads the ECU TimerVita counters for both sets plus numero_pow_up in a single batch. The Hou
    ''' entries and numero_pow_up pass 3 as the third get_data argument, where the others pass 1.
    ''' </summary>
    Public Sub LeggiTimerVita()
        recjump = True
        commbusy = True
        RefreshTimer.Enabled = False

        commbusy = True
        AzzeraListaSegnali()
        get_data(ECU.TimerVitaSec, True, 1, 0, 1)
        get_data(ECU.TimerVitaMin, True, 1, 0, 1)
        get_data(ECU.TimerVitaHou, True, 3, 0, 1)
        get_data(ECU.TimerVitaSecGas, True, 1, 0, 1)
        get_data(ECU.TimerVitaMinGas, True, 1, 0, 1)
        get_data(ECU.TimerVitaHouGas, True, 3, 0, 1)
        get_data(ECU.numero_pow_up, True, 3, 0, 1)
        TrasmettiRichiesteSegnali()

        attendinoev(50)
        RecuperoDatiDaBufferRX()

        commbusy = False
        RefreshTimer.Enabled = True
        commbusy = False

    End Sub


    ''' <summary>
    ''' Writes stato = 8 and statoee = 4 with no wait afterwards; SwitchGas below sends exactly the
    ''' same two writes.
    ''' </summary>
    Public Sub SwitchGasEESet()
        commbusy = True
        Busy = True
        RefreshTimer.Enabled = False
        AzzeraListaSegnali()
        set_data(commutatore.stato, 8, True, 1, 0, 1)
        set_data(commutatore.statoee, 4, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        ' MancateRisposte is cleared after the switch is sent, as in the other switch routines.
        MancateRisposte = 0
        RefreshTimer.Enabled = True
        commbusy = False
        Busy = False
    End Sub
    Public Sub SwitchGas()
        commbusy = True
        Busy = True
        RefreshTimer.Enabled = False
        AzzeraListaSegnali()
        set_data(commutatore.stato, 8, True, 1, 0, 1)
        set_data(commutatore.statoee, 4, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        MancateRisposte = 0
        RefreshTimer.Enabled = True
        commbusy = False
        Busy = False
    End Sub

    ''' <summary>
    ''' Same sequence as the gas switch, but it writes 2 to both stato and statoee.
    ''' </summary>
    Public Sub SwitchPet()
        commbusy = True
        Busy = True
        RefreshTimer.Enabled = False
        AzzeraListaSegnali()
        set_data(commutatore.stato, 2, True, 1, 0, 1)
        set_data(commutatore.statoee, 2, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        MancateRisposte = 0
        RefreshTimer.Enabled = True
        commbusy = False
        Busy = False
    End Sub

    ''' <summary>
    ''' Writes the given channel number to iniettore_gas.ChannelTest. It leaves RefreshTimer and
    ''' Busy untouched and does not wait.
    ''' </summary>
    Public Sub channeltest(ByVal canale As Byte)
        commbusy = True
        AzzeraListaSegnali()
        set_data(iniettore_gas.ChannelTest, canale, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
    End Sub
    ''' <summary>
    ''' Reads Tinj_Minimo, Tinj_Reg, XPtres and iniettore_gas.RispApertura in one batch, only when
    ''' connected. The timer and Busy are restored in both cases.
    ''' </summary>
    Public Sub LeggiSetupTaratura()
        recjump = True
        Busy = True
        If DebugMode = True Then Me.Visible = True
        RefreshTimer.Enabled = False
        If DebugMode = True Then Label1.Text = " - Calibration Settings Getting.."
        If rs232_connection Then
            Me.Refresh()
            commbusy = True
            AzzeraListaSegnali()
            get_data(iniettore_benzina.Tinj_Minimo, True, 1, 0, 1)
            get_data(iniettore_benzina.Tinj_Reg, True, 1, 0, 1)
            get_data(iniettore_benzina.XPtres, True, 1, 0, 1)
            get_data(iniettore_gas.RispApertura, True, 1, 0, 1)
            TrasmettiRichiesteSegnali()
            commbusy = False
            attendinoev(50)
            RecuperoDatiDaBufferRX()
        End If

        If DebugMode = True Then Me.Visible = False
        If DebugMode = True Then Label1.Text = ""
        RefreshTimer.Enabled = True
        Busy = False
    End Sub
    ''' <summary>
    ''' Reads the four level thresholds and combines them into Variabili_applicazione.array_levels.
    ''' When ECU_type is 0, each threshold is a high byte times 256 plus a low byte, with a
    ''' multiplier of 1. For any other type, the high bytes are forced to 0 and the low byte is
    ''' scaled by 100. For example, h = 3 and l = 232 give 1000 for type 0, while l = 10 gives 1000
    ''' for other types.
    ''' </summary>
    Public Sub LeggiSoglieLivello()
        recjump = True
        Busy = True
        If DebugMode = True Then Label1.Text = " - Tank Level Sensor Settings Getting.."
        Me.Refresh()
        commbusy = True
        Dim multipl As Integer = 1
        If rs232_connection Then
            RefreshTimer.Enabled = False
            RefreshTimer.Stop()
            AzzeraListaSegnali()
            get_data(commutatore.l1, True, 1, 0, 1)
            get_data(commutatore.l2, True, 1, 0, 1)
            get_data(commutatore.l3, True, 1, 0, 1)
            get_data(commutatore.l4, True, 1, 0, 1)
            ' ECU_type must already hold the current value, because it is not read here; it
            ' selects both the request list and the multiplier.
            If ECU.ECU_type.valore = 0 Then
                multipl = 1
                get_data(commutatore.l1h, True, 1, 0, 1)
                get_data(commutatore.l2h, True, 1, 0, 1)
                get_data(commutatore.l3h, True, 1, 0, 1)
                get_data(commutatore.l4h, True, 1, 0, 1)
            Else
                multipl = 100
                commutatore.l1h.valore = 0
                commutatore.l2h.valore = 0
                commutatore.l3h.valore = 0
                commutatore.l4h.valore = 0
            End If
            get_data(commutatore.OpzioniUtente, True, 1, 0, 1)
            get_data(commutatore.levelspeed, True, 1, 0, 1)
            TrasmettiRichiesteSegnali()

            attendinoev(70)
            RecuperoDatiDaBufferRX()

        End If
        ' This nested call re-reads the option bytes and refreshes the flags. It also re-enables
        ' RefreshTimer and clears Busy before this method finishes.
        AcquisisciOpzioniUtente()
        Variabili_applicazione.array_levels(0) = (commutatore.l1h.valore * 256 + commutatore.l1.valore) * multipl
        Variabili_applicazione.array_levels(1) = (commutatore.l2h.valore * 256 + commutatore.l2.valore) * multipl
        Variabili_applicazione.array_levels(2) = (commutatore.l3h.valore * 256 + commutatore.l3.valore) * multipl
        Variabili_applicazione.array_levels(3) = (commutatore.l4h.valore * 256 + commutatore.l4.valore) * multipl
        commbusy = False
        RefreshTimer.Start()
        Busy = False
    End Sub

    ''' <summary>
    ''' Writes the four thresholds, the options byte and levelspeed. get_ecutype runs first so the
    ''' type test uses a fresh value. AggiornaOpzioniUtente then rebuilds UserOption and already
    ''' writes both option bytes on its own.
    ''' </summary>
    Public Sub ScriviSoglieLivello(ByVal l1 As UShort, ByVal l2 As UShort, ByVal l3 As UShort, ByVal l4 As UShort, ByVal speed As Byte)
        recjump = True
        commbusy = True
        If DebugMode = True Then Me.Visible = True
        RefreshTimer.Enabled = False
        If DebugMode = True Then Label1.Text = " - Tank Level Sensor Settings Writing.."
        Me.Refresh()
        get_ecutype()
        AggiornaOpzioniUtente()
        AzzeraListaSegnali()

        If ECU.ECU_type.valore = 0 Then
            ' For type 0, each UShort is split into a high byte Int(l/256) and a low byte equal to
            ' the remainder; for example, 1000 becomes 3 and 232.
            set_data(commutatore.l1h, Int(l1 / 256), True, 1, 0, 1)
            set_data(commutatore.l2h, Int(l2 / 256), True, 1, 0, 1)
            set_data(commutatore.l3h, Int(l3 / 256), True, 1, 0, 1)
            set_data(commutatore.l4h, Int(l4 / 256), True, 1, 0, 1)
            set_data(commutatore.l1, l1 - Int(l1 / 256) * 256, True, 1, 0, 1)
            set_data(commutatore.l2, l2 - Int(l2 / 256) * 256, True, 1, 0, 1)
            set_data(commutatore.l3, l3 - Int(l3 / 256) * 256, True, 1, 0, 1)
            set_data(commutatore.l4, l4 - Int(l4 / 256) * 256, True, 1, 0, 1)
        Else
            ' For other types, only the low signal is written, as the value divided by 100 and
            ' truncated; for example, 1000 becomes 10 and 1099 also becomes 10.
            set_data(commutatore.l1, CInt(Math.Truncate(l1 / 100)), True, 1, 0, 1)
            set_data(commutatore.l2, CInt(Math.Truncate(l2 / 100)), True, 1, 0, 1)
            set_data(commutatore.l3, CInt(Math.Truncate(l3 / 100)), True, 1, 0, 1)
            set_data(commutatore.l4, CInt(Math.Truncate(l4 / 100)), True, 1, 0, 1)
        End If

        ' When SOURCE is "XLC", the high/low split is queued as well, whichever branch ran above.
        If SOURCE = "XLC" Then
            set_data(commutatore.l1h, Int(l1 / 256), True, 1, 0, 1)
            set_data(commutatore.l2h, Int(l2 / 256), True, 1, 0, 1)
            set_data(commutatore.l3h, Int(l3 / 256), True, 1, 0, 1)
            set_data(commutatore.l4h, Int(l4 / 256), True, 1, 0, 1)
            set_data(commutatore.l1, l1 - Int(l1 / 256) * 256, True, 1, 0, 1)
            set_data(commutatore.l2, l2 - Int(l2 / 256) * 256, True, 1, 0, 1)
            set_data(commutatore.l3, l3 - Int(l3 / 256) * 256, True, 1, 0, 1)
            set_data(commutatore.l4, l4 - Int(l4 / 256) * 256, True, 1, 0, 1)
        End If

        ' UserOption is the value just rebuilt by AggiornaOpzioniUtente, so it is sent a second
        ' time here together with the level speed.
        set_data(commutatore.OpzioniUtente, UserOption, True, 1, 0, 1)
        set_data(commutatore.levelspeed, speed, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        attendinoev(50)
        RefreshTimer.Enabled = True
        If DebugMode = True Then Me.Visible = False
        commbusy = False
    End Sub


    ''' <summary>
    ''' Reads the RPM divisor settings into iniettore_benzina. Only RPMdiv0 is requested, with 3 as
    ''' the third get_data argument, while the matching write sends RPMdiv0, RPMdiv1 and RPMdiv2 one
    ''' at a time.
    ''' </summary>
    Public Sub LeggiSetupRPM()
        recjump = True
        Busy = True
        If DebugMode = True Then Me.Visible = True
        RefreshTimer.Enabled = False
        If DebugMode = True Then Label1.Text = " - Getting Channels Setup.."
        Me.Refresh()
        commbusy = True
        AzzeraListaSegnali()
        get_data(iniettore_benzina.RPMdiv0, True, 3, 0, 1)
        TrasmettiRichiesteSegnali()
        attendinoev(50)
        RecuperoDatiDaBufferRX()
        commbusy = False
        If DebugMode = True Then Me.Visible = False
        RefreshTimer.Enabled = True
        Busy = False
    End Sub

    ''' <summary>
    ''' Writes back whatever the three RPMdiv signals currently hold. Callers must put the new
    ''' values into their valore fields before calling.
    ''' </summary>
    Public Sub ScriviSetupRPM()
        recjump = True
        Busy = True
        If DebugMode = True Then Me.Visible = True
        If DebugMode = True Then Label1.Text = "Setting RPMmeter Setup.."
        RefreshTimer.Enabled = False
        Me.Refresh()
        commbusy = True
        RefreshTimer.Stop()
        AzzeraListaSegnali()

        set_data(iniettore_benzina.RPMdiv0, iniettore_benzina.RPMdiv0.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.RPMdiv1, iniettore_benzina.RPMdiv1.valore, True, 1, 0, 1)
        set_data(iniettore_benzina.RPMdiv2, iniettore_benzina.RPMdiv2.valore, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
        attendinoev(50)
        RefreshTimer.Enabled = True
        RefreshTimer.Start()
        If DebugMode = True Then Me.Visible = False
        Busy = False
    End Sub

    ''' <summary>
    ''' Writes value to iniettore_gas.PSIRPM and restarts the timer without waiting.
    ''' </summary>
    Public Sub ScriviPSIRPM(ByVal value As Integer)
        recjump = True
        Busy = True
        RefreshTimer.Enabled = False
        If DebugMode = True Then Me.Visible = True
        If DebugMode = True Then Label1.Text = "Prescaler IRPM.."
        Me.Refresh()
        commbusy = True
        RefreshTimer.Stop()
        AzzeraListaSegnali()
        set_data(iniettore_gas.PSIRPM, value, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False

        If DebugMode = True Then Me.Visible = False
        RefreshTimer.Start()
        Busy = False
    End Sub

    ''' <summary>
    ''' Reads PSIRPM when connected, then always calls AcquisisciOpzioniUtente, which re-reads or
    ''' re-decodes the option flags.
    ''' </summary>
    Public Sub LeggiPSIRPM()
        recjump = True
        Busy = True
        If DebugMode = True Then Label1.Text = " - Prescaler IRPM Getting.."
        Me.Refresh()
        commbusy = True
        If rs232_connection Then
            RefreshTimer.Enabled = False
            RefreshTimer.Stop()
            AzzeraListaSegnali()
            get_data(iniettore_gas.PSIRPM, True, 1, 0, 1)
            TrasmettiRichiesteSegnali()
            commbusy = False
            attendinoev(20)
            RecuperoDatiDaBufferRX()
        End If
        AcquisisciOpzioniUtente()
        commbusy = False
        RefreshTimer.Start()
        Busy = False
    End Sub
    ''' <summary>
    ''' Writes the two CAN_RXFMSK mask bytes and then CAN_CONF = &amp;HFF in the same batch, after
    ''' the masks. Unlike most routines here, it does not disable RefreshTimer.
    ''' </summary>
    Public Sub CANCONSETWR(ByVal MSK_H As Byte, ByVal MSK_L As Byte)
        recjump = True
        Busy = True
        If DebugMode = True Then Me.Visible = True
        If DebugMode = True Then Label1.Text = " - CAN controller Settings Setting.."
        Me.Refresh()
        commbusy = True
        AzzeraListaSegnali()

        set_data(obd.CAN_RXFMSK_H, MSK_H, True, 1, 0, 1)
        set_data(obd.CAN_RXFMSK_L, MSK_L, True, 1, 0, 1)
        set_data(obd.CAN_CONF, &HFF, True, 1, 0, 1)
        TrasmettiScrittureSegnali()
        commbusy = False
        If DebugMode = True Then Me.Visible = False
        Busy = False
    End Sub

    ''' <summary>
    ''' Reads back the two CAN_RXFMSK mask bytes, only when connected. It uses the longer wait
    ''' before copying the replies.
    ''' </summary>
    Public Sub CANCONSETRD()
        If rs232_connection Then
            recjump = True
            If DebugMode = True Then Me.Visible = True
            RefreshTimer.Enabled = False
            If DebugMode = True Then Label1.Text = " - Swapper Settings Getting.."
            Me.Refresh()
            commbusy = True
            AzzeraListaSegnali()
            get_data(obd.CAN_RXFMSK_H, True, 1, 0, 1)
            get_data(obd.CAN_RXFMSK_L, True, 1, 0, 1)

            TrasmettiRichiesteSegnali()
            attendinoev(100)

            RecuperoDatiDaBufferRX()

            commbusy = False

            If DebugMode = True Then Me.Visible = False
            RefreshTimer.Enabled = True
        End If
    End Sub

End Class

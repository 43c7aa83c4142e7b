' Declares the form's signal model and four form routines that drive communication with an ECU
' over a serial link. Nested container classes group named segnale (numeric) and segnale_stringa
' (text) objects by subsystem, and the form reads them through members such as Me.pressione,
' Me.temperatura, Me.ECU and commutatore. RefreshTimer_Tick picks a refresh routine and interval
' from the current mode, while Connectionsampler_Tick compares ping counters once per tick and
' marks the link lost after repeated shortfalls. Both timers share the flags lostcomm,
' rs232_connection and commbusy. SwitchOnWriting saves the switch state in lastat, so it must run
' before RestoreOnWriting, which reads it back.
Option Explicit On

Partial Public Class IntX
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Holds only type declarations; every segnale and segnale_stringa field is created where it is
    ''' declared, so none is Nothing once its container object is built.
    ''' </summary>
    Public Class segnali_ecu

        ''' <summary>
        ''' Register signals are split into high and low halves (_H/_L), and each direction has a
        ''' length field plus eight numbered byte fields, BYTE0 to BYTE7. The eight ID buffer pairs,
        ''' H0..H7 and L0..L7, follow the same split.
        ''' </summary>
        Public Class classe_OBD
            '#################################

            Public CAN_CONF As segnale = New segnale
            '################################
            Public CAN_RXFMSK_H As segnale = New segnale
            Public CAN_RXFMSK_L As segnale = New segnale
            Public CAN_RXDLC As segnale = New segnale
            Public CAN_RXBYTE0 As segnale = New segnale
            Public CAN_RXBYTE1 As segnale = New segnale
            Public CAN_RXBYTE2 As segnale = New segnale
            Public CAN_RXBYTE3 As segnale = New segnale
            Public CAN_RXBYTE4 As segnale = New segnale
            Public CAN_RXBYTE5 As segnale = New segnale
            Public CAN_RXBYTE6 As segnale = New segnale
            Public CAN_RXBYTE7 As segnale = New segnale
            Public CAN_TXFMSK_H As segnale = New segnale
            Public CAN_TXFMSK_L As segnale = New segnale
            Public CAN_TXDLC As segnale = New segnale
            Public CAN_TXBYTE0 As segnale = New segnale
            Public CAN_TXBYTE1 As segnale = New segnale
            Public CAN_TXBYTE2 As segnale = New segnale
            Public CAN_TXBYTE3 As segnale = New segnale
            Public CAN_TXBYTE4 As segnale = New segnale
            Public CAN_TXBYTE5 As segnale = New segnale
            Public CAN_TXBYTE6 As segnale = New segnale
            Public CAN_TXBYTE7 As segnale = New segnale
            Public CAN_RXID_H As segnale = New segnale
            Public CAN_RXID_L As segnale = New segnale
            Public CAN_MSGIDBUFF_H0 As segnale = New segnale
            Public CAN_MSGIDBUFF_H1 As segnale = New segnale
            Public CAN_MSGIDBUFF_H2 As segnale = New segnale
            Public CAN_MSGIDBUFF_H3 As segnale = New segnale
            Public CAN_MSGIDBUFF_H4 As segnale = New segnale
            Public CAN_MSGIDBUFF_H5 As segnale = New segnale
            Public CAN_MSGIDBUFF_H6 As segnale = New segnale
            Public CAN_MSGIDBUFF_H7 As segnale = New segnale

            Public CAN_MSGIDBUFF_L0 As segnale = New segnale
            Public CAN_MSGIDBUFF_L1 As segnale = New segnale
            Public CAN_MSGIDBUFF_L2 As segnale = New segnale
            Public CAN_MSGIDBUFF_L3 As segnale = New segnale
            Public CAN_MSGIDBUFF_L4 As segnale = New segnale
            Public CAN_MSGIDBUFF_L5 As segnale = New segnale
            Public CAN_MSGIDBUFF_L6 As segnale = New segnale
            Public CAN_MSGIDBUFF_L7 As segnale = New segnale
            '########################################
            Public CAN_RPM_L As segnale = New segnale
            Public CAN_RPM_H As segnale = New segnale
            Public CAN_RPM As segnale = New segnale
            Public CAN_TEMP As segnale = New segnale
            Public CAN_LOAD As segnale = New segnale
            Public CAN_TRIMMER_VEL1 As segnale = New segnale
            Public CAN_TRIMMER_LEN1 As segnale = New segnale
            Public CAN_SYSTEM As segnale = New segnale
            Public CAN_SPEED As segnale = New segnale
            '##########################################
        End Class

        ''' <summary>
        ''' Identity and test fields are text signals (segnale_stringa), whereas counters, error
        ''' words and lifetime timers are numeric segnale values.
        ''' </summary>
        Public Class classe_ECU
            Public tens_batteria As segnale = New segnale
            Public tens_periferiche As segnale = New segnale
            Public tens_livello As segnale = New segnale


            Public identita As segnale_stringa = New segnale_stringa


            Public datacollaudo As segnale_stringa = New segnale_stringa
            Public collaudatore As segnale_stringa = New segnale_stringa
            Public versione As segnale_stringa = New segnale_stringa
            Public versioneEE As segnale_stringa = New segnale_stringa
            Public datainstallazione As segnale_stringa = New segnale_stringa
            Public installatore As segnale_stringa = New segnale_stringa
            Public numero_pow_up As segnale = New segnale
            Public numero_canali As segnale = New segnale
            Public canali_impostati As segnale = New segnale
            Public bootloaderflag As segnale = New segnale
            Public ErroriCorrenti1 As segnale = New segnale
            Public ErroriCorrenti2 As segnale = New segnale
            Public ErroriCongelati1 As segnale = New segnale
            Public ErroriCongelati2 As segnale = New segnale

            Public PGMWBuffer As segnale = New segnale

            ''' <summary>
            ''' The lifetime timer is kept as three separate fields (seconds, minutes, hours), with
            ''' a parallel set for gas operation below.
            ''' </summary>
            Public TimerVitaSec As segnale = New segnale
            Public TimerVitaMin As segnale = New segnale
            Public TimerVitaHou As segnale = New segnale

            Public TimerVitaSecGas As segnale = New segnale
            Public TimerVitaMinGas As segnale = New segnale
            Public TimerVitaHouGas As segnale = New segnale

            Public automobile As segnale_stringa = New segnale_stringa
            Public targa As segnale_stringa = New segnale_stringa
            Public sistemautilizz As segnale_stringa = New segnale_stringa
            Public note As segnale_stringa = New segnale_stringa
            Public interprete As segnale_stringa = New segnale_stringa

            ''' <summary>
            ''' ECU_type is read by getallsensors; a value of 0 there makes the gas pressure table
            ''' 16 bits wide instead of 8.
            ''' </summary>
            Public Page_ID As segnale = New segnale
            Public ECU_type As segnale = New segnale
        End Class

        '  iniettore_gas1
        Public Class classe_iniettore_gas
            ''' <summary>
            ''' Each injector field is its own segnale, so its bank, address, limits and current
            ''' value travel together with it.
            ''' </summary>
            Public numero As segnale = New segnale
            Public MapEditPoint As segnale = New segnale
            Public MapEditPointRPM As segnale = New segnale
            Public MapEditPointRPM1 As segnale = New segnale
            Public MapEditPointMAP As segnale = New segnale
            Public MapEditPointDRIFT As segnale = New segnale

            Public resistenza As segnale = New segnale
            Public tempo_speed_up As segnale = New segnale
            Public pwm_freq As segnale = New segnale
            Public duty_cycle As segnale = New segnale
            Public presenza As segnale = New segnale
            Public rit_apertura As segnale = New segnale
            Public rit_chiusura As segnale = New segnale
            Public apertura As segnale = New segnale
            Public stato_attuatori As segnale = New segnale
            Public PressioneTeoricaRiduttore As segnale = New segnale
            Public ScompensoPressioneRiduttore As segnale = New segnale
            Public IntegratoreMappa As segnale = New segnale
            Public IntegratorePressioneGas As segnale = New segnale
            Public IntegratoreTemperaturaGas As segnale = New segnale
            Public IntegratoreMAP As segnale = New segnale
            Public IntegratoreGAS As segnale = New segnale
            Public IntegratoreRPM As segnale = New segnale
            Public IntegratoreRPMAP As segnale = New segnale
            Public CursoreIntegratoreMAP As segnale = New segnale
            Public CursoreIntegratoreTemperaturaGas As segnale = New segnale
            Public CursoreIntegratorePressioneGas As segnale = New segnale
            Public CursoreIntegratoreRPM As segnale = New segnale

            Public RigaCompensatorePressioneGas As segnale = New segnale
            Public TabellaCompensatorePressioneGas As segnale = New segnale

            Public TabellaIntegratoreMAP As segnale = New segnale
            Public TabellaIntegratoreTGAS As segnale = New segnale
            Public TabellaIntegratoreRPM As segnale = New segnale
            Public TabellaIntegratoreMATRIX As segnale = New segnale

            Public TempoDiRispostaRiduttore As segnale = New segnale
            ''' <summary>
            ''' Canale1..Canale8 give one field per channel, eight in all; ChannelTest and the
            ''' fields after it hold per-test values.
            ''' </summary>
            Public Canale1 As segnale = New segnale
            Public Canale2 As segnale = New segnale
            Public Canale3 As segnale = New segnale
            Public Canale4 As segnale = New segnale
            Public Canale5 As segnale = New segnale
            Public Canale6 As segnale = New segnale
            Public Canale7 As segnale = New segnale
            Public Canale8 As segnale = New segnale

            Public ChannelTest As segnale = New segnale
            Public Res_min As segnale = New segnale
            Public Res_max As segnale = New segnale
            Public TempoRisposta As segnale = New segnale
            Public Offset As segnale = New segnale
            Public RispApertura As segnale = New segnale
            Public AperturaTest As segnale = New segnale

            Public TrimmerBanco1 As segnale = New segnale
            Public TrimmerBanco2 As segnale = New segnale
            Public Offset_time As segnale = New segnale
            Public Gain As segnale = New segnale


            Public InjStrat As segnale = New segnale 'funzione temporanea
            Public InjStratRAM As segnale = New segnale 'funzione temporanea
            Public PSIRPM As segnale = New segnale
        End Class


        ''' <summary>
        ''' Petrol-side counterpart of the gas injector class, with the same eight channel fields
        ''' and separate RPM source and divider settings.
        ''' </summary>
        Public Class classe_iniettore_benzina
            Public numero As segnale = New segnale
            Public presenza As segnale = New segnale
            Public apertura As segnale = New segnale
            Public chiusura As segnale = New segnale


            Public mappa_base_v As segnale = New segnale
            Public mappa_base_pgm As segnale = New segnale
            Public rpm As segnale = New segnale
            Public iniezione_campionata As segnale = New segnale
            Public stato_iniettori As segnale = New segnale
            Public stato_iniettori_2 As segnale = New segnale 'ts
            Public stato_attuatori As segnale = New segnale
            Public Canale1 As segnale = New segnale
            Public Canale2 As segnale = New segnale
            Public Canale3 As segnale = New segnale
            Public Canale4 As segnale = New segnale
            Public Canale5 As segnale = New segnale
            Public Canale6 As segnale = New segnale
            Public Canale7 As segnale = New segnale
            Public Canale8 As segnale = New segnale

            Public RPMSource As segnale = New segnale '0=internal, 1=external

            Public XPtres As segnale = New segnale
            Public Tinj_Minimo As segnale = New segnale
            Public Tinj_Reg As segnale = New segnale
            Public RPMdiv0 As segnale = New segnale
            Public RPMdiv1 As segnale = New segnale
            Public RPMdiv2 As segnale = New segnale
        End Class
        ''' <summary>
        ''' LPG starts True and CNG starts False, so a new object describes an LPG reducer until
        ''' either flag is changed.
        ''' </summary>
        Public Class classe_riduttore
            Public Map_minimo As segnale = New segnale
            Public Map_massimo As segnale = New segnale
            Public PGas_minimo As segnale = New segnale
            Public PGas_massimo As segnale = New segnale
            Public PGas_massimoH As segnale = New segnale
            Public PressTeorica As segnale = New segnale
            Public LPG As Boolean = True
            Public CNG As Boolean
        End Class


        ''' <summary>
        ''' Fields ending in ADRES sit beside the sensor and board temperature tables; getallsensors
        ''' reads the sensore and sensorepcb tables.
        ''' </summary>
        Public Class classe_temperatura
            Public gas As segnale = New segnale
            Public riduttore As segnale = New segnale
            Public scheda As segnale = New segnale
            Public sensore As segnale = New segnale
            Public sensorepcb As segnale = New segnale
            Public NTCGasADRES As segnale = New segnale
            Public NTCRidADRES As segnale = New segnale
            Public NTCPCBADRES As segnale = New segnale
        End Class

        ''' <summary>
        ''' getallsensors reads sensoremap, sensoregas and sensoregasH from this class, the last
        ''' only when the ECU type is 0.
        ''' </summary>
        Public Class classe_pressione
            Public gas As segnale = New segnale
            Public map As segnale = New segnale
            Public map_campionato As segnale = New segnale
            Public sensoremap As segnale = New segnale
            Public sensoregas As segnale = New segnale
            Public sensoregasH As segnale = New segnale
            Public MapADRES As segnale = New segnale
            Public PGasADRES As segnale = New segnale
            Public DivisorePgas As segnale = New segnale
        End Class


        Public Class classe_lambda
            Public primaria As segnale = New segnale
            Public secondaria As segnale = New segnale
        End Class


        ''' <summary>
        ''' Mixes segnale fields, which carry bank and address, with plain Boolean options that live
        ''' only in the program. DescrizioneStato is the text that SwitchOnWriting and
        ''' RestoreOnWriting compare against "pet" and "gas".
        ''' </summary>
        Public Class classe_commutatore
            Public livello As segnale = New segnale 'LEVELPU
            Public l1 As segnale = New segnale
            Public l2 As segnale = New segnale
            Public l3 As segnale = New segnale
            Public l4 As segnale = New segnale
            Public l1h As segnale = New segnale
            Public l2h As segnale = New segnale
            Public l3h As segnale = New segnale
            Public l4h As segnale = New segnale
            Public levelspeed As segnale = New segnale
            Public tcomm As segnale = New segnale 'COMTEMP
            Public tacomm As segnale = New segnale
            Public pcommup As segnale = New segnale
            Public pcommdo As segnale = New segnale
            Public lowpcomm As segnale = New segnale 'LOWPRESSGAS
            Public stato As segnale = New segnale
            Public statoee As segnale = New segnale
            Public OpzioniUtente As segnale = New segnale
            Public OpzioniUtente2 As segnale = New segnale
            Public DescrizioneStato As segnale_stringa = New segnale_stringa


            Public SuppAcustico As Boolean
            Public SuppPolit As Boolean
            Public TestTempCommutaz As Boolean
            Public TestTempCongelamento As Boolean
            Public TestPressCommutazAcc As Boolean
            Public TestPressCommutazDec As Boolean
            Public TestPressAutoCommutaz As Boolean
            Public SLPu100 As Boolean
            Public buzztonelenght As segnale = New segnale
            Public buzztone As segnale = New segnale
            Public AvvisoAcustico1_Lung1 As segnale = New segnale
            Public AvvisoAcustico1_Lung0 As segnale = New segnale
            Public AvvisoAcustico2_Lung1 As segnale = New segnale
            Public AvvisoAcustico2_Lung0 As segnale = New segnale
            Public AvvisoPassaggioGas As segnale = New segnale
            Public AvvisoPassaggioBenzina As segnale = New segnale
            Public AvvisoCommutazioneAvv As segnale = New segnale
            Public AvvisoSpegnimentoMotore As segnale = New segnale
            Public AvvisoAutocommutazione As segnale = New segnale
            Public AvvisoErroriRilevati As segnale = New segnale
            Public AvvisoRiserva As segnale = New segnale
            Public EventiAvvisi As segnale = New segnale
            ''' <summary>
            ''' The Evento... Booleans pair by name with the Avviso... signals above them, one flag
            ''' per warning.
            ''' </summary>
            Public EventoAvvisoPassaggioGas As Boolean
            Public EventoAvvisoPassaggioBenzina As Boolean
            Public EventoAvvisoCommutazioneAvv As Boolean
            Public EventoAvvisoSpegnimentoMotore As Boolean
            Public EventoAvvisoAutocommutazione As Boolean
            Public EventoAvvisoErroriRilevati As Boolean
            Public EventoAvvisoRiserva As Boolean
            Public EventoEventiAvvisi As Boolean

            Public PressComContr As Boolean
            Public InjDia As Boolean
            Public F1 As segnale = New segnale
            Public F2 As segnale = New segnale
            Public F3 As segnale = New segnale
            Public F4 As segnale = New segnale
            Public F1R As segnale = New segnale
            Public F2R As segnale = New segnale
            Public F3R As segnale = New segnale
            Public F4R As segnale = New segnale
            Public pressgasmax As segnale = New segnale
        End Class


        Public Class classe_gen
            Public bh As segnale = New segnale
            Public bl As segnale = New segnale
        End Class
    End Class

    ''' <summary>
    ''' Runs on each RefreshTimer tick and dispatches one refresh per tick according to Me.modalita.
    ''' </summary>
    Private Sub RefreshTimer_Tick(sender As Object, e As EventArgs) Handles RefreshTimer.Tick

        ' When working from a local file there is no link to poll, so the tick does nothing.
        If LocalFile Then Exit Sub

        ' With the link lost, Start re-enables the timer straight after Enabled=False, so ticks
        ' keep arriving and each one exits here until lostcomm is cleared.
        If lostcomm Then
            RefreshTimer.Enabled = False

            RefreshTimer.Start()
            Exit Sub
        End If

        ' A tick that arrives while another exchange has commbusy set is skipped, not queued.
        If commbusy Then Exit Sub

        If Me.rs232_connection Then
            ' The timer is stopped for the duration of the refresh and started again after it, so
            ' the next interval counts from the end of this refresh rather than from this tick.
            Me.RefreshTimer.Stop()

            ' Real-time modes poll every 100 ms, Pet every 90 ms and Idle every 500 ms. An unknown
            ' mode refreshes nothing and keeps the previous interval.
            Select Case Me.modalita
                Case "RealTimePlus"
                    Me.RefreshTimer.Interval = 100
                    Me.refreshdata2(True)
                Case "RealTime"
                    Me.RefreshTimer.Interval = 100
                    Me.refreshdata2(True)
                Case "Pet"
                    Me.RefreshTimer.Interval = 90
                    Me.petmap_rt_refresh()
                Case "Idle"
                    Me.RefreshTimer.Interval = 500
                    Me.idle_rt_refresh()
                Case Else
            End Select
            Me.RefreshTimer.Start()
        End If
    End Sub



    ''' <summary>
    ''' Loads the MAP, gas pressure and two temperature sensor tables into their arrays. Each
    ''' ReadTab result is taken from the shared array_tabella before the next ReadTab call reuses
    ''' it.
    ''' </summary>
    Public Sub getallsensors()
        Try

            ReadTab(Me.pressione.sensoremap)
            ' Array.Copy uses the source length, so array_SMAP must be at least as long as
            ' array_tabella; the same holds for the other copies below.
            Array.Copy(array_tabella, array_SMAP, array_tabella.Length)
            ' array_SPG is zeroed over 256 entries (&H100) because the loop below adds into it
            ' rather than assigning.
            Array.Clear(array_SPG, 0, &H100)
            Me.get_ecutype()
            ' On ECU type 0 the gas pressure table is 16 bits: the high bytes from sensoregasH are
            ' shifted up by multiplying by 256. For example, a high byte of 1 and a low byte of 44
            ' give 256 + 44 = 300.
            If (Me.ECU.ECU_type.valore = 0) Then
                Me.ReadTab(Me.pressione.sensoregasH)
                Dim i As Integer
                For i = 0 To &HFF
                    array_SPG(i) = (array_tabella(i) * &H100)
                Next
            End If
            ' The low bytes are always added, so for any non-zero ECU type array_SPG holds only
            ' the 8-bit values from sensoregas.
            Me.ReadTab(Me.pressione.sensoregas)
            Dim k As Integer
            For k = 0 To &HFF
                array_SPG(k) = array_SPG(k) + array_tabella(k)
            Next
            Me.ReadTab(Me.temperatura.sensore)
            Array.Copy(array_tabella, array_STEMP, array_tabella.Length)
            Me.ReadTab(Me.temperatura.sensorepcb)
            Array.Copy(array_tabella, array_SBTEMP, array_tabella.Length)
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Saves the current switch state in lastat and moves the switch to "pet" before writing,
    ''' unless it is already there. A DescrizioneStato that was never set differs from "pet" in VB
    ''' string comparison, so it also triggers SwitchPet.
    ''' </summary>
    Public Sub SwitchOnWriting()
        lastat = commutatore.DescrizioneStato.valore
        If commutatore.DescrizioneStato.valore <> "pet" Then SwitchPet()
    End Sub

    ''' <summary>
    ''' Returns to gas only if the state saved by SwitchOnWriting was "gas"; any other saved state
    ''' leaves the switch where writing put it.
    ''' </summary>
    Public Sub RestoreOnWriting()
        If lastat = "gas" Then SwitchGas()
    End Sub

    ''' <summary>
    ''' Evaluated once per sampler tick over the pings counted since the previous tick, since all
    ''' three ping counters are zeroed at the end.
    ''' </summary>
    Private Sub Connectionsampler_Tick(sender As Object, e As EventArgs) Handles Connectionsampler.Tick

        ' In debug mode the form is made visible so the ping and success counts can be watched.
        If ConDebugMode = True Then
            Me.Visible = True
            Label1.Text = "PING=" & Me.PINGCOUNTER & " SUCCESS=" & Me.PINGSUCCESS
        End If
        ' Any shortfall counts as a failing tick, e.g. 10 pings with 9 successes. COMFAILCOUNTER
        ' is reset only after it passes 5, so failing ticks need not be consecutive: the sixth
        ' one, counted from the last reset, drops the link.
        If PINGSUCCESS < PINGCOUNTER Then
            COMFAILCOUNTER += 1
            If COMFAILCOUNTER > 5 Then
                COMFAILCOUNTER = 0
                ' Setting lostcomm makes RefreshTimer_Tick return early, and clearing
                ' rs232_connection stops its polling before the port is closed.
                Me.lostcomm = True
                Me.rs232_connection = False
                mors232.Close()
                ' MsgBox is modal, so this handler does not return until the message is dismissed.
                MsgBox(lostcommmsg, MsgBoxStyle.Critical, "Lost communication")
            End If
        End If
        PINGCOUNTER = 0
        PINGSENDED = 0
        PINGSUCCESS = 0
    End Sub

    ''' <summary>
    ''' Numeric signal with its display and location data. Defaults are name "Signal", unit "NC",
    ''' range 0..255 and bank/address 0.
    ''' </summary>
    Public Class segnale
        Public nome As String = "Signal"
        Public valore As Int32 = 0
        Public banco As Byte = 0
        Public indirizzo As Byte = 0
        Public unita As String = "NC"
        ''' <summary>
        ''' coeff is a String field initialised from the number 1, so it holds the text "1" and any
        ''' arithmetic on it goes through VB's implicit conversion.
        ''' </summary>
        Public coeff As String = 1
        Public vmax As Int32 = 255
        ''' <summary>
        ''' vmin is Int16 while vmax and valore are Int32, so a minimum outside -32768..32767 cannot
        ''' be stored.
        ''' </summary>
        Public vmin As Int16 = 0
        Public col As System.Drawing.Color
        Public nbyte As Byte
        Public index As Byte
        Public addstep As Byte
        ''' <summary>
        ''' The untyped property works on Object: Get returns valore boxed, and Set converts the
        ''' assigned object to Int32, throwing if it cannot be converted.
        ''' </summary>
        Property Value
            Get
                Return Me.valore
            End Get
            Set(value)
                Me.valore = value
            End Set
        End Property
    End Class
    ''' <summary>
    ''' Text counterpart of segnale, with no initial values: nome and valore are Nothing until
    ''' assigned.
    ''' </summary>
    Public Class segnale_stringa
        Public nome As String
        Public valore As String
        Public banco As Byte
        Public indirizzo As Byte
        Public col As System.Drawing.Color
    End Class

    ''' <summary>
    ''' Fields declared without As are Object, so each can hold any value type, boxed.
    ''' </summary>
    Public Class sample
        Public index As Integer
        Public rpm
        Public map
        Public tj
        Public trimmer
        Public drift


    End Class
End Class

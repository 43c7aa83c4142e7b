' Acts as both a small always-on-top wait window and the serial link to the ECU. Callers queue
' signals with get_data. TrasmettiRichiesteSegnali turns the queue into a request frame and stores
' the expected reply length in ByteInviati. RecuperoDatiDaBufferRX then reads that many bytes and
' unpacks each signal's big-endian value. TrasmettiScrittureSegnali sends the stored values as
' write frames, then reuses the request and a verifying reader, RecuperoTestDatiDaBufferRX, to
' check them and retries on mismatch. StartIntQuery and StopIntQuery bracket these exchanges, and
' a reader must follow its matching transmit because both share ByteInviati, TXBuff, STF and the
' signal list.
Imports System.Text
Imports System.ComponentModel
Imports System.Threading
Imports System.Drawing.Graphics


Partial Public Class IntX
    Inherits System.Windows.Forms.Form
#Region "Definizione costanti"
    Private components As IContainer
    ''' <summary>
    ''' Created enabled with a one-second interval in InitializeComponent.
    ''' </summary>
    Friend WithEvents Connectionsampler As System.Windows.Forms.Timer
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    ''' <summary>
    ''' Only the value "ECU" lets the transmit methods touch the port and lets StartIntQuery show
    ''' the progress bar; the default "NONE" keeps both off.
    ''' </summary>
    Public SOURCE As String = "NONE"
    Const AppTitle As String = "IMPX V3.00.0"
    Public WithEvents RefreshTimer As System.Windows.Forms.Timer
#End Region
    Public chrx As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)
    Public platform As String
    Public ComPort As Integer
    Public prototype As String = ""
    Public memap As String = ""
#Region "Variabili locali dei protocolli"
    ''' <summary>
    ''' Three alternative frame-start bytes; only proto3stf is copied into STF below.
    ''' </summary>
    Const proto1stf As Byte = 170
    Const proto2stf As Byte = 204
    Const proto3stf As Byte = 166
    ''' <summary>
    ''' STF starts every request triple, and a reply is accepted only when its last byte equals STF,
    ''' so changing it changes both directions of the protocol.
    ''' </summary>
    Dim STF As Byte = proto3stf
    ''' <summary>
    ''' Not on a Byte flips all eight bits (166 becomes 89), so NSTF can never equal STF; it closes
    ''' request frames and pads write frames.
    ''' </summary>
    Dim NSTF As Byte = Not STF
    'definizione delle costanti per indirizzi dati dall' RTM

    Const EEREAD0 As Byte = 48
    Const EEREAD3 As Byte = 51

    Const RAMREAD0 As Byte = 0
    Const RAMREAD1 As Byte = 1
    Const RAMREAD2 As Byte = 2
    Const RAMREAD3 As Byte = 3
    Const RAMREAD4 As Byte = 4
    Const RAMREAD5 As Byte = 5
    Const RAMREAD6 As Byte = 6
    Const RAMREAD7 As Byte = 7

    Const PGMREAD_ID As Byte = 80
    Const PGMREAD_VER As Byte = 80
    Const PGMREAD_Chann As Byte = 86
    Const PGMREAD_temp As Byte = 81
    Const PGMREAD_boardtemp As Byte = 82
    Public LOSTQPPC As Byte = 0
    Const PGMREAD_press As Byte = 83
    Const PGMREAD_pressGas As Byte = 84
#End Region
    Public DebugMode As Boolean = False
    Public ConDebugMode As Boolean = False
    Public RXWait As Integer = 255

#Region "definizione array su RX"

    Public Const dimensione_mappabase_x As Short = 250
    Public Const dimensione_mappabase_y As Short = 1
    Public Const mappabenzina_rpm As Integer = 32
    Public Const mappabenzina_map As Integer = 8
    ''' <summary>
    ''' VB bounds are upper indices, so 250 + 1 + 19 gives 271 slots.
    ''' </summary>
    Public array_mappa_base_gas(dimensione_mappabase_x + dimensione_mappabase_y + 19) As Byte
    ''' <summary>
    ''' An upper bound of 32 * 8 - 1 gives exactly 256 bytes.
    ''' </summary>
    Public array_mappa_benzina(mappabenzina_rpm * mappabenzina_map - 1) As Byte
    Public array_tabella(mappabenzina_rpm * mappabenzina_map - 1) As Byte
    Public array_buff As String
    Public prostep As Integer = 0
#End Region
    'variabili mappe
    Public mappa_base_gas(dimensione_mappabase_x - 1, dimensione_mappabase_y - 1) As Byte
    ''' <summary>
    ''' Upper bounds 320 and 50 give a 321 by 51 byte grid.
    ''' </summary>
    Public matrice_mappabenzina(mappabenzina_rpm * 10, 50) As Byte
    Public listaporte(20) As Integer

    Public variabile As Short
    'definizione della stringa di lingua
    Friend vocabolario As Global.Dictionary.Language.Italiano
    Public modalita As String = "Idle"

    ' INIETTORE GAS
    Public iniettore_gas As segnali_ecu.classe_iniettore_gas = New segnali_ecu.classe_iniettore_gas
    ' INIETTORE BENZINA
    Public iniettore_benzina As segnali_ecu.classe_iniettore_benzina = New segnali_ecu.classe_iniettore_benzina
    'ECU
    Public ECU As New segnali_ecu.classe_ECU
    'RIDUTTORE

    Public riduttore As New segnali_ecu.classe_riduttore

    'LAMBDA
    Public lambda As New segnali_ecu.classe_lambda
    'OBD

    Public obd As New segnali_ecu.classe_OBD

    'TEMPERATURE
    Public temperatura As New segnali_ecu.classe_temperatura

    'PRESSIONE
    Public pressione As New segnali_ecu.classe_pressione

    'COMMUTATORE
    Public commutatore As New segnali_ecu.classe_commutatore
    'GENERICO12
    Public generico As New segnali_ecu.classe_gen
    'porta di comunicazione
    Public rs_wait_data As Boolean
    ''' <summary>
    ''' Serial wrapper shared by every transmit and receive method; its buffers are purged before
    ''' each frame is built.
    ''' </summary>
    Public mors232 As New Rs232.Rs232
    Public rs_data_in As Short
    Public rs232_connection As Boolean
    Public comando_out As Short
    'variabili temporanee
    Friend commbusy As Boolean
    Dim lostcomm As Boolean = False
    Dim del_loop As Byte = 0
    Public iniettore_osservato As Byte = 1
    Public QuickWatchSignal As New segnale
#Region "Variabili di lettura dati RTM"
    'CODICE ERRORE 1
    Public ListaErroriCorrenti1(8) As String
    Public ListaErroriCongelati1(8) As String
    'CODICE ERRORE 2
    Public ListaErroriCorrenti2(8) As String
    Public ListaErroriCongelati2(8) As String
    'RESISTENZA INIETTORE
    Public ResistenzaIniettore(8) As Integer
    Public MapEditPoints(15), MapEditPointsRPM(15), MapEditPointsDRIFT(15), MapEditPointsMAP(15) As Integer
#End Region
    Public lastat As String
    Public UserOption As Byte
    Private UserOption2 As Byte
    Public FreqRTM As Byte
    Private temparray(255) As Byte
    ''' <summary>
    ''' Signals queued by get_data. Only the first NumeroSegnali entries are sent and parsed, always
    ''' in list order, so request bytes and reply bytes stay aligned.
    ''' </summary>
    Public ListaSegnali(255) As segnale
    ''' <summary>
    ''' Byte-sized count of queued signals, matching the 256 slots of ListaSegnali.
    ''' </summary>
    Public NumeroSegnali As Byte
    ''' <summary>
    ''' Frame under construction; each transmit and each failed read clears it.
    ''' </summary>
    Public TXBuff As String = ""
    ''' <summary>
    ''' Number of triples, plus any command byte, in the last request. This is also the number of
    ''' data bytes the reply must carry before its STF trailer.
    ''' </summary>
    Public ByteInviati As Integer
    ''' <summary>
    ''' Reset to zero whenever a reply with a valid trailer arrives.
    ''' </summary>
    Public MancateRisposte As Integer
    ''' <summary>
    ''' When True, both readers skip the port and leave signal values untouched, and the verifying
    ''' reader reports success.
    ''' </summary>
    Public LocalFile As Boolean = False

    Public Busy As Boolean = False
    Public SOWResInh As Boolean = False
    Public recjump As Boolean = False
    Public lostcommmsg As String = "Undefined error"
    Public ErrGasInj As String = "Undefined error"
    Public ErrTredSens As String = "Undefined error"
    Public ErrTgasSens As String = "Undefined error"
    Public ErrPgasSens As String = "Undefined error"
    Public ErrMapSens As String = "Undefined error"
    Public ErrPInjPos As String = "Undefined error"
    Public ErrSkTempSens As String = "Undefined error"
    Public ErrPerPower As String = "Undefined error"
    Public ErrPAComm As String = "Undefined error"
    Public ErrTAComm As String = "Undefined error"
    Public PINGCOUNTER As Integer
    Public PINGSENDED As Integer
    Public PINGSUCCESS As Integer
    Public COMFAILCOUNTER As Integer = 0

    '' PORTA MIRROR "SPIONE"
    Public portmirror As Rs232.Rs232

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Disposes the timers registered in components before the base form cleans up.
    ''' </summary>
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


#Region " Codice generato da Progettazione Windows Form "

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificato in Progettazione Windows Form.  
    'Non modificarlo all'interno dell'editor del codice.
    Friend WithEvents Label1 As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.Connectionsampler = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(280, 40)
        Me.Label1.TabIndex = 0
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(48, 56)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(192, 16)
        Me.ProgressBar1.Step = 1
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBar1.TabIndex = 1
        Me.ProgressBar1.Visible = False
        '
        'Connectionsampler
        '
        Me.Connectionsampler.Enabled = True
        Me.Connectionsampler.Interval = 1000
        '
        'IntX
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.RoyalBlue
        Me.ClientSize = New System.Drawing.Size(294, 76)
        Me.ControlBox = False
        Me.Controls.Add(Me.ProgressBar1)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "IntX"
        Me.Opacity = 0.7
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "IMP6 "
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

#End Region

    ''' <summary>
    ''' Sets the title and runs load_addresses, then hides the form so it appears only when
    ''' StartIntQuery shows it.
    ''' </summary>
    Private Sub Int_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = AppTitle
        Me.Refresh()
        load_addresses()
        Me.Visible = False
    End Sub

#Region "Gestione finestra di attesa"
    ''' <summary>
    ''' Shows the wait window with a message and a progress range of prosteps. RefreshTimer stays
    ''' stopped until StopIntQuery re-enables it, and the bar is shown only for the ECU source.
    ''' </summary>
    Public Sub StartIntQuery(ByVal stringa As String, ByVal prosteps As Integer)
        Me.RefreshTimer.Enabled = False
        prostep = 0
        Me.ProgressBar1.Value = 0
        Me.ProgressBar1.Maximum = prosteps
        If SOURCE = "ECU" Then Me.ProgressBar1.Visible = True

        Label1.Text = stringa
        Label1.Visible = True

        Me.Visible = True
        Me.Refresh()
    End Sub
    ''' <summary>
    ''' Shows the final progress and hides the window. It then restores the bar's Maximum to 1000
    ''' and re-enables RefreshTimer, so it must follow StartIntQuery.
    ''' </summary>
    Public Sub StopIntQuery()
        Me.ProgressBar1.Value = prostep
        Me.Refresh()
        Me.Visible = False

        Me.Hide()
        Me.ProgressBar1.Visible = False
        Me.ProgressBar1.Maximum = 1000
        RefreshTimer.Enabled = True

    End Sub

    ''' <summary>
    ''' Advances one step, capped at Maximum so Value never leaves the bar's range; any exception
    ''' from the bar is swallowed.
    ''' </summary>
    Public Sub prostepadv()
        Try
            If prostep < Me.ProgressBar1.Maximum Then
                Me.prostep += 1
                Me.ProgressBar1.Value = prostep
            End If
        Catch
        End Try
    End Sub
#End Region

    ''' <summary>
    ''' Runs SwitchPet first. It then stamps the install date as six digits in ddMMyy order, the
    ''' current user and the computer name cut to 32 characters (the value of mappabenzina_rpm).
    ''' set_ecuparam and set_ecu_fittdata run before the confirmation message.
    ''' </summary>
    Public Sub ECUInit()

        SwitchPet()

        ECU.datainstallazione.valore = Format(Now(), "ddMMyy")
        ECU.installatore.valore = Variabili_applicazione.utente
        ECU.sistemautilizz.valore = Mid(My.Computer.Name, 1, mappabenzina_rpm)

        set_ecuparam()
        set_ecu_fittdata()
        MsgBox(Languages.GetWord("ECUInstalledMSG"), MsgBoxStyle.Information, Variabili_applicazione.VarApp.nome_applicazione)
    End Sub
    ''' <summary>
    ''' Appends obj to the next free slot with its byte width, index offset and address step. The
    ''' order of calls fixes the order of bytes in both request and reply.
    ''' </summary>
    Public Sub get_data(ByVal obj As segnale, ByVal s As Boolean, ByVal nbyte As Byte, ByVal index As Byte, ByVal addstp As Byte)
        ListaSegnali(NumeroSegnali) = obj
        ListaSegnali(NumeroSegnali).addstep = addstp
        ListaSegnali(NumeroSegnali).nbyte = nbyte
        ListaSegnali(NumeroSegnali).index = index
        NumeroSegnali += 1
    End Sub
    Public Sub RecuperoDatiDaBufferRX()
        Dim dim_val As Integer
        If Not LocalFile Then
            Try
                If ByteInviati > 0 Then
                    ' Reads the ByteInviati data bytes plus the trailer in one call.
                    mors232.Read(ByteInviati + 1) '+1 se parte da 1 
                    Dim Buffer As String = mors232.InputStreamString
                    If Len(Buffer) > 0 Then
                        '*************************************************************
                        '** CONTROLLO PRIMO BYTE STF,DEVE ESSERE QUESTO                      *****
                        '*************************************************************
                        Dim addrresponse As Integer = myasc(Mid(Buffer, ByteInviati + 1, 1))
                        ' Position ByteInviati + 1 is the last byte read and must be STF;
                        ' otherwise the reply is discarded.
                        If addrresponse = STF Then ' INDIRIZZO OK
                            Dim valrb As Integer
                            ' RB is the zero-based offset of the next unread data byte; Mid
                            ' positions run from RB + 1.
                            Dim RB As Integer = 0
                            Dim PPOS As Integer
                            MancateRisposte = 0
                            For I As Integer = 0 To NumeroSegnali - 1
                                Dim j As New segnale
                                j = ListaSegnali(I)
                                PPOS = Len(Buffer)
                                Select Case j.nbyte
                                    ' Three bytes, high first: 1, 17, 112 give 1*65536 + 17*256 +
                                    ' 112 = 70000. RB moves 2 here and 1 after the Select, 3 in
                                    ' all.
                                    Case 3
                                        ' The strict < keeps the final byte, the STF trailer, out
                                        ' of the data.
                                        If (RB + 3) < PPOS Then
                                            valrb = myasc(Mid(Buffer, RB + 3, 1))
                                            valrb = valrb + (myasc(Mid(Buffer, RB + 2, 1)) * 256)
                                            valrb = valrb + (myasc(Mid(Buffer, RB + 1, 1)) * 65536)
                                            RB += 2
                                        End If
                                    ' Two bytes, high first: 1 and 44 give 256 + 44 = 300.
                                    Case 2
                                        If (RB + 2) < PPOS Then
                                            valrb = myasc(Mid(Buffer, RB + 2, 1))
                                            valrb = valrb + (myasc(Mid(Buffer, RB + 1, 1)) * 256)
                                            RB += 1
                                        End If
                                    ' One byte, taken only while it lies before the trailer.
                                    Case 1
                                        Try
                                            If PPOS > 0 Then
                                                dim_val = RB + 1
                                                If dim_val < PPOS Then
                                                    valrb = myasc(Mid(Buffer, RB + 1, 1))
                                                End If
                                            End If
                                        Catch
                                        End Try
                                End Select
                                j.valore = valrb
                                RB += 1
                            Next I
                            ' One progress step per reply that passed the trailer check.
                            prostepadv()
                        Else
                            ' With ByteInviati cleared, later calls skip reading until a new
                            ' request sets it again.
                            ByteInviati = 0
                            TXBuff = ""
                        End If
                    Else
                        ByteInviati = 0
                        TXBuff = ""
                    End If
                End If
            Catch
                ByteInviati = 0
                TXBuff = ""
            End Try
        End If
    End Sub
    ''' <summary>
    ''' Parses the reply like RecuperoDatiDaBufferRX, but compares each decoded value with the
    ''' signal's current valore instead of storing it, and returns False at the first difference. A
    ''' decoded value equal to STF is not compared. Returns True when LocalFile is set or
    ''' ByteInviati is zero.
    ''' </summary>
    Public Function RecuperoTestDatiDaBufferRX() As Boolean
        Dim dim_val As Integer
        Dim Success As Boolean = True
        If Not LocalFile Then
            Try
                If ByteInviati > 0 Then
                    mors232.Read(ByteInviati + 1) '+1 se parte da 1 Questo codice indica il n° di Bytes aspettati dalla ECU 
                    Dim Buffer As String = mors232.InputStreamString
                    ' The input is cleared right after the read, so the next verification starts
                    ' from an empty buffer.
                    mors232.ClearInputBuffer()
                    If Len(Buffer) > 0 Then
                        'xxxxxxxxxxx CONTROLLO CHE IL PRIMO BYTE SIA IL CODICE ECU /STF xxxxxxxxxxxxxxxxxxxxxxxxxxx
                        Dim addrresponse As Integer = myasc(Mid(Buffer, ByteInviati + 1, 1))

                        If addrresponse = STF Then
                            Dim valrb As Integer
                            Dim RB As Integer = 0
                            Dim PPOS As Integer
                            MancateRisposte = 0

                            For I As Integer = 0 To NumeroSegnali - 1
                                Dim j As New segnale
                                j = ListaSegnali(I)
                                PPOS = Len(Buffer)
                                Select Case j.nbyte
                                    Case 3
                                        If (RB + 3) < PPOS Then
                                            ' Controllo che il BYTEN sia corretto e analizzato ......
                                            valrb = myasc(Mid(Buffer, RB + 3, 1))
                                            valrb = valrb + (myasc(Mid(Buffer, RB + 2, 1)) * 256)
                                            valrb = valrb + (myasc(Mid(Buffer, RB + 1, 1)) * 65536)
                                            RB += 2
                                        End If
                                    Case 2
                                        If (RB + 2) < PPOS Then
                                            ' Controllo che il BYTEN+1 sia corretto e analizzato ......
                                            valrb = myasc(Mid(Buffer, RB + 2, 1))
                                            valrb = valrb + (myasc(Mid(Buffer, RB + 1, 1)) * 256)
                                            RB += 1
                                        End If
                                    Case 1
                                        Try
                                            If PPOS > 0 Then
                                                dim_val = RB + 1
                                                If dim_val < PPOS Then
                                                    'Controllo che il BYTEN+2 sia corretto e analizzato ......
                                                    valrb = myasc(Mid(Buffer, RB + 1, 1))
                                                End If
                                            End If
                                        Catch
                                        End Try
                                End Select
                                '***************************************************
                                'xxxxxxxxxx condizioni di uscita con risutlato positivo da parte dell'elettronica xxxxxxxxxxx
                                If Not valrb = STF Then
                                    ' A mismatch ends the check at once, after one progress step.
                                    If Not valrb = j.valore Then
                                        Success = False
                                        prostepadv()
                                        Return False
                                    End If
                                End If
                                '***************************************************
                                RB += 1

                            Next I

                        Else
                            ' A missing trailer, an empty reply or an exception counts as a failed
                            ' check and clears the request state.
                            Success = False
                            ByteInviati = 0
                            TXBuff = ""
                        End If
                    Else
                        Success = False
                        ByteInviati = 0
                        TXBuff = ""
                    End If
                End If
            Catch
                Success = False
                ByteInviati = 0
                TXBuff = ""
            End Try
        End If
        ' Reached on success and on every failure except a mismatch, which has already stepped.
        prostepadv()
        Return Success
    End Function
    ''' <summary>
    ''' Builds one request frame from the queued signals. Each byte of a signal costs a triple of
    ''' STF, bank and address, sent from the highest address down to BN. For example, indirizzo 10,
    ''' index 2, addstep 1 and nbyte 2 give triples for addresses 13 then 12 and add 2 to
    ''' ByteInviati.
    ''' </summary>
    Public Sub TrasmettiRichiesteSegnali()
        If SOURCE = "ECU" Then
            Try
                mors232.ClearInputBuffer()
                mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.RXClear)
                mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.TxClear)

                ByteInviati = 0
                TXBuff = ""

                If NumeroSegnali > 0 Then

                    For I As Integer = 0 To NumeroSegnali - 1

                        Dim ji As New segnale
                        ji = ListaSegnali(I)
                        ' BN is the signal's lowest address; the upper bytes sit at BN + addstep
                        ' and BN + 2*addstep.
                        Dim BN As Integer = (ji.indirizzo + ji.index)
                        Dim step_addr As Byte = ji.addstep
                        Dim char_comando As String = Chr(STF)
                        char_comando &= Chr(ji.banco)

                        Select Case ji.nbyte

                            Case 2
                                TXBuff &= char_comando & Chr(BN + (step_addr * 1))
                                ByteInviati += 1
                            ' Width 1 adds nothing here, only the BN triple below. Any width other
                            ' than 1 or 2 is sent as three bytes.
                            Case 1
                            Case Else
                                TXBuff &= char_comando & Chr(BN + (step_addr * 2))
                                ByteInviati += 1
                                TXBuff &= char_comando & Chr(BN + (step_addr * 1))
                                ByteInviati += 1
                        End Select
                        TXBuff &= char_comando & Chr(BN)
                        ByteInviati += 1

                    Next I
                End If
                ' A pending comando_out byte is appended once, counted in the expected reply
                ' length, then cleared.
                If Not comando_out = 0 Then
                    TXBuff &= Chr(comando_out)
                    ByteInviati += 1
                    comando_out = 0
                End If
                ' The closing NSTF is not counted in ByteInviati.
                TXBuff &= Chr(NSTF)
                mors232.Write(TXBuff)
                prostepadv()
                TXBuff = ""

            Catch

            End Try

        End If     'finisco tx

        ' Runs whatever the SOURCE value.
        ProgressBar1.Value = prostep
    End Sub
    ''' <summary>
    ''' Writes each queued signal's valore to the ECU, then requests the same signals and checks the
    ''' reply against those values, retrying after failed checks.
    ''' </summary>
    Public Sub TrasmettiScrittureSegnali()
        Dim Tentativi As Integer
        Dim HigherByte As Byte
        If SOURCE = "ECU" Then
            commbusy = True
            Tentativi = 0
            mors232.BufferSize = 255
            mors232.RxBufferThreshold = 255
            mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.TxClear)
            mors232.ClearInputBuffer()
            'svuoto il buffer dimensione 255
            '************************************************************

            mors232.PurgeBuffer(Rs232.Rs232.PurgeBuffers.RXClear)
            '******************************************************
            'pulizia del buffer impostazione di variabili inizial:zero invio:zero buffer:nullo stringa
            ByteInviati = 0
            TXBuff = ""
            If DebugMode Then Label1.Text = "Packaging data.."
            'inizio trasmissione!!!!
            If NumeroSegnali > 0 Then
                For I As Integer = 0 To NumeroSegnali - 1

                    'scorro la lista dei segnali
                    Dim j_i As New segnale
                    j_i = ListaSegnali(I)
                    Dim BN As Integer = (j_i.indirizzo + j_i.index)
                    Dim step_addr As Byte = j_i.addstep
                    ' Write triples are prefixed with NSTF and use bank + 128, whereas request
                    ' triples send the bank unchanged.
                    Dim char_comando As String = Chr(NSTF)
                    char_comando = char_comando & Chr(STF)
                    char_comando &= Chr(j_i.banco + 128)
                    Dim valore_tx As Integer = j_i.valore
                    Try
                        Select Case j_i.nbyte

                            Case 2
                                If valore_tx > 255 Then
                                    ' Int truncates: 300 / 256 = 1.17 gives high byte 1, leaving
                                    ' low byte 44 for BN.
                                    HigherByte = Int(valore_tx / 256)
                                Else
                                    HigherByte = 0
                                End If
                                ' After packing, valore_tx holds only the low byte, which is the
                                ' byte sent at BN.
                                valore_tx = valore_tx - (HigherByte * 256)
                                TXBuff &= char_comando & Chr(BN + (step_addr * 1)) & Chr(HigherByte)
                                ByteInviati += 1
                            Case 1

                            Case Else
                                ' For 70000, the top byte is Int(70000 / 65536) = 1 with remainder
                                ' 4464. The middle byte is Int(4464 / 256) = 17, and the remaining
                                ' 112 goes to BN.
                                If valore_tx > 65535 Then
                                    HigherByte = Int(valore_tx / 65536)
                                Else
                                    HigherByte = 0
                                End If
                                valore_tx = valore_tx - (HigherByte * 65536)
                                TXBuff &= char_comando & Chr(BN + (step_addr * 2)) & Chr(HigherByte)
                                ByteInviati += 1
                                If valore_tx > 255 Then
                                    HigherByte = Int(valore_tx / 256)
                                Else
                                    HigherByte = 0
                                End If
                                valore_tx = valore_tx - (HigherByte * 256)
                                TXBuff &= char_comando & Chr(BN + (step_addr * 1)) & Chr(HigherByte)
                                ByteInviati += 1
                        End Select
                        'aggiungo i synk byte a separazione tra un tx e rx dei dati
                        TXBuff &= char_comando & Chr(BN) & Chr(valore_tx)
                        ' The padding count scales with the baud rate: at 9600, 4 / 0.9375 = 4.27
                        ' rounds to 4, and the loop 0 To 4 appends five NSTF bytes.
                        Dim sync As Integer = 4 / (1000 / (mors232.BaudRate / 9)) 'esempio se baud 9600 sync=4/(1000/(9600/9))=4 byte ogni 4 millisecondi 
                        For k As Integer = 0 To sync
                            TXBuff &= Chr(NSTF) 'bytes aggiunti prima della lettura
                            ByteInviati += 1
                        Next k

                    Catch
                    End Try
                Next I
            End If
            ' Each pass writes, waits, requests the same signals, waits again and verifies.
            ' Tentativi reaches 5 after five failed checks, so the sixth failure shows the error
            ' and leaves the loop.
            While True
                If DebugMode Then Label1.Text = "Writing data.."
                mors232.Write(TXBuff)
                commbusy = False
                attendinoev(50)
                If DebugMode Then Label1.Text = "Checking data.."
                ' This resets TXBuff and sets ByteInviati from ListaSegnali, and the verifier that
                ' follows depends on that count.
                TrasmettiRichiesteSegnali()
                commbusy = False
                attendinoev(70)
                If Not RecuperoTestDatiDaBufferRX() Then
                    If Tentativi >= 5 Then
                        MsgBox("Writing Failed,Done with error,exit", MsgBoxStyle.Critical)
                        Exit While
                    Else
                        If DebugMode Then MsgBox("Writing Failed,Retrying..", MsgBoxStyle.Critical)
                        Tentativi += 1
                        If DebugMode Then Label1.Text = "Corrupted data,correcting.."
                        attendinoev(100)
                    End If
                Else
                    If DebugMode Then Label1.Text = "Writing successfully.."
                    Exit While
                End If
            End While
            ' One final progress step, whether verification passed or gave up.
            prostepadv()
            TXBuff = ""

        End If  'finito Tx

    End Sub

End Class

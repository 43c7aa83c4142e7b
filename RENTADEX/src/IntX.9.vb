Imports System.Threading

''' <summary>
''' Single-byte commands sent through IntX.send_comm.
''' </summary>
Public Enum IntCommand
    ScriviConfigurazione = &H37
End Enum

Partial Public Class IntX
    Inherits System.Windows.Forms.Form

    Const CMD_RESTART As Byte = &H44
    Const CMD_REBOOT As Byte = &H37
    Const CMD_PINGPONG As Byte = &H55

#Region "Attese"
    ''' <summary>
    ''' Waits ms milliseconds while the window keeps handling its events (timers included).
    ''' </summary>
    Public Sub attendi(ByVal ms As Integer)
        Dim tempo As Stopwatch = Stopwatch.StartNew()
        Do While tempo.ElapsedMilliseconds < ms
            Application.DoEvents()
            Thread.Sleep(1)
        Loop
    End Sub

    ''' <summary>
    ''' Waits ms milliseconds without handling events.
    ''' </summary>
    Public Sub attendinoev(ByVal ms As Integer)
        If ms > 0 Then Thread.Sleep(ms)
    End Sub
#End Region

#Region "Caratteri e bit"
    ''' <summary>
    ''' The byte value of the first character, in the code page of chrx (the one Chr uses).
    ''' Nothing gives a space, the padding of the ECU strings; an empty text raises as Asc does.
    ''' </summary>
    Public Function myasc(ByVal carattere As String) As Integer
        If carattere Is Nothing Then Return 32
        If carattere.Length = 0 Then Return Asc(carattere)
        Return chrx.GetBytes(carattere.Substring(0, 1))(0)
    End Function

    ''' <summary>
    ''' As myasc, but a space (how older .xlc files hold an Int32 0) or nothing reads as 0.
    ''' </summary>
    Public Function myascs0(ByVal carattere As String) As Integer
        If carattere Is Nothing OrElse carattere.Length = 0 OrElse carattere.Substring(0, 1) = " " Then Return 0
        Return myasc(carattere)
    End Function

    ''' <summary>
    ''' Nine binary digits, the most significant first: character 9 is bit 0, character 1 bit 8.
    ''' </summary>
    Public Function ToBinary(ByVal valore As Integer) As String
        Dim cifre As String = ""
        For bit As Integer = 8 To 0 Step -1
            If (valore >> bit And 1) = 1 Then cifre &= "1" Else cifre &= "0"
        Next
        Return cifre
    End Function
#End Region

#Region "Segnali"
    ''' <summary>
    ''' Places a signal in the ECU memory (bank, address) with its label, unit, scale factor as
    ''' text, range, byte count and colour.
    ''' </summary>
    Public Sub load_sign(ByVal obj As segnale, ByVal banco As Byte, ByVal indirizzo As Byte, ByVal nome As String, ByVal unita As String, ByVal coeff As String, ByVal vmin As Integer, ByVal vmax As Integer, ByVal nbyte As Byte, ByVal col As System.Drawing.Color)
        obj.banco = banco
        obj.indirizzo = indirizzo
        obj.nome = nome
        obj.unita = unita
        obj.coeff = coeff
        obj.vmin = vmin
        obj.vmax = vmax
        obj.nbyte = nbyte
        obj.col = col
    End Sub

    ''' <summary>
    ''' A one-byte signal.
    ''' </summary>
    Public Sub load_sign(ByVal obj As segnale, ByVal banco As Byte, ByVal indirizzo As Byte, ByVal nome As String, ByVal unita As String, ByVal coeff As String, ByVal vmin As Integer, ByVal vmax As Integer, ByVal col As System.Drawing.Color)
        load_sign(obj, banco, indirizzo, nome, unita, coeff, vmin, vmax, 1, col)
    End Sub

    Public Sub load_sign(ByVal obj As segnale_stringa, ByVal banco As Byte, ByVal indirizzo As Byte, ByVal nome As String)
        obj.banco = banco
        obj.indirizzo = indirizzo
        obj.nome = nome
    End Sub

    ''' <summary>
    ''' As get_data, for a write: the signal takes the value and joins the list that
    ''' TrasmettiScrittureSegnali (or the quick form) sends.
    ''' </summary>
    Public Sub set_data(ByVal obj As segnale, ByVal valore As Integer, ByVal s As Boolean, ByVal nbyte As Byte, ByVal index As Byte, ByVal addstp As Byte)
        obj.valore = valore
        get_data(obj, s, nbyte, index, addstp)
    End Sub

    ''' <summary>
    ''' One byte (a character code) of a string signal; each call queues its own entry, so one
    ''' list can hold every character of the string.
    ''' </summary>
    Public Sub set_data(ByVal obj As segnale_stringa, ByVal valore As Integer, ByVal s As Boolean, ByVal nbyte As Byte, ByVal index As Byte, ByVal addstp As Byte)
        Dim carattere As New segnale
        carattere.nome = obj.nome
        carattere.banco = obj.banco
        carattere.indirizzo = obj.indirizzo
        set_data(carattere, valore, s, nbyte, index, addstp)
    End Sub
#End Region

#Region "Lettura di blocchi"
    ''' <summary>
    ''' Reads the reply to a block request (TrasmettiArray): nbyte data bytes then STF. Nothing when
    ''' the reply is short or not closed by STF; then the counters are cleared as in
    ''' RecuperoDatiDaBufferRX.
    ''' </summary>
    Private Function RispostaBlocco(ByVal nbyte As Integer) As String
        If LocalFile Then Return Nothing
        Try
            mors232.Read(nbyte + 1)
            Dim Buffer As String = mors232.InputStreamString
            If Len(Buffer) = nbyte + 1 AndAlso myasc(Mid(Buffer, nbyte + 1, 1)) = STF Then
                MancateRisposte = 0
                prostepadv()
                Return Mid(Buffer, 1, nbyte)
            End If
        Catch
        End Try
        ByteInviati = 0
        TXBuff = ""
        Return Nothing
    End Function

    ''' <summary>
    ''' Puts the replies to a block request into vettore(inizio..fine), one byte each.
    ''' </summary>
    Public Sub RecuperoDatiDaBufferRXinVect(ByVal vettore As Object, ByVal inizio As Integer, ByVal fine As Integer)
        Dim dati As String = RispostaBlocco(fine - inizio + 1)
        If dati Is Nothing Then Exit Sub
        For i As Integer = 0 To fine - inizio
            vettore(inizio + i) = myasc(Mid(dati, i + 1, 1))
        Next
    End Sub

    ''' <summary>
    ''' The replies to a block request of elements inizio..fine as characters ("" when none).
    ''' </summary>
    Public Function RecuperoDatiDaBufferRXinVect(ByVal inizio As Integer, ByVal fine As Integer) As String
        Dim dati As String = RispostaBlocco(fine - inizio + 1)
        If dati Is Nothing Then Return ""
        Return dati
    End Function

    ''' <summary>
    ''' The reply to a string request (limite + 1 characters) becomes the string signal's valore.
    ''' </summary>
    Public Sub RecuperoDatiDaBufferRXinVectStr(ByVal obj As Object, ByVal limite As Byte)
        Dim dati As String = RispostaBlocco(limite + 1)
        If dati IsNot Nothing Then obj.valore = dati
    End Sub
#End Region

#Region "Scrittura di blocchi"
    ''' <summary>
    ''' Writes dati(inizio..fine) to consecutive addresses from banco/indirizzo (past 255 into the
    ''' next bank), 64 at a time, each group through TrasmettiScrittureSegnali: write, read back,
    ''' resend on a difference.
    ''' </summary>
    Private Sub ScriviBlocchi(ByVal banco As Integer, ByVal indirizzo As Integer, ByVal dati As Object, ByVal inizio As Integer, ByVal fine As Integer)
        Dim i As Integer = inizio
        Do While i <= fine
            Dim ultimo As Integer = Math.Min(i + 63, fine)
            AzzeraListaSegnali()
            For k As Integer = i To ultimo
                Dim cella As New segnale
                cella.banco = banco + (indirizzo + k) \ 256
                cella.indirizzo = (indirizzo + k) Mod 256
                set_data(cella, dati(k), True, 1, 0, 1)
            Next
            TrasmettiScrittureSegnali()
            i = ultimo + 1
        Loop
        AzzeraListaSegnali()
    End Sub

    ''' <summary>
    ''' Writes a whole program-memory page (dati(0..255)). page.indirizzo is the page number; the
    ''' ECU shows the pages below &amp;H50 through the PGMREAD banks &amp;H20 higher (Page_ID &amp;H30 is
    ''' read at PGMREAD_ID &amp;H50) and the others (the trim matrix &amp;H60-&amp;H62) at their own number,
    ''' which is where the page goes.
    ''' </summary>
    Public Sub ProgramMemoryWrite(ByVal dati As Byte(), ByVal page As segnale)
        Dim banco As Integer = page.indirizzo
        If banco < PGMREAD_ID Then banco += PGMREAD_ID - &H30
        ScriviBlocchi(banco, 0, dati, 0, 255)
    End Sub

    ''' <summary>
    ''' Writes array_tabella (256 bytes) as the table of the given signal (its bank, from its
    ''' address), the counterpart of ReadTab.
    ''' </summary>
    Public Sub WriteTab(ByVal tabella As segnale)
        recjump = True
        Busy = True
        If DebugMode = True Then Me.Visible = True
        If DebugMode = True Then Label1.Text = " - Table Writing.."
        RefreshTimer.Enabled = False
        Me.Refresh()
        commbusy = True
        If rs232_connection Then ScriviBlocchi(tabella.banco, tabella.indirizzo, array_tabella, 0, 255)
        commbusy = False
        If DebugMode = True Then Me.Visible = False
        RefreshTimer.Enabled = True
        Busy = False
    End Sub

    ''' <summary>
    ''' Writes the base map (array_mappa_base_gas 0..250) with the unit on petrol for the time of
    ''' the write (SwitchOnWriting/RestoreOnWriting).
    ''' </summary>
    Public Sub WriteMap(ByVal memoria As Boolean)
        SwitchOnWriting()
        WriteMap_No_Switch(memoria)
        RestoreOnWriting()
    End Sub

    ''' <summary>
    ''' Writes the base map: False into RAM (mappa_base_v, bank 5, the map the ECU runs on and
    ''' ReadMap reads), True into program memory (the page of mappa_base_pgm, kept at power-off).
    ''' </summary>
    Public Sub WriteMap_No_Switch(ByVal memoria As Boolean)
        recjump = True
        Busy = True
        If DebugMode = True Then Me.Visible = True
        If DebugMode = True Then Label1.Text = " - BaseMap Writing.."
        RefreshTimer.Enabled = False
        Me.Refresh()
        commbusy = True
        If rs232_connection Then
            If memoria Then
                ProgramMemoryWrite(array_mappa_base_gas, iniettore_benzina.mappa_base_pgm)
            Else
                ScriviBlocchi(iniettore_benzina.mappa_base_v.banco, iniettore_benzina.mappa_base_v.indirizzo, array_mappa_base_gas, 0, dimensione_mappabase_x)
            End If
        End If
        commbusy = False
        If DebugMode = True Then Me.Visible = False
        RefreshTimer.Enabled = True
        Busy = False
    End Sub

    ''' <summary>
    ''' Quick write of the RAM base map during calibration, with no read-back: the low end (points
    ''' 0-63, where idle injection times lie) or, with completa, the whole map.
    ''' </summary>
    Public Sub WriteMapFastLow(ByVal completa As Boolean)
        Dim fine As Integer = 63
        If completa Then fine = dimensione_mappabase_x
        If Not rs232_connection Then Exit Sub
        commbusy = True
        Dim i As Integer = 0
        Do While i <= fine
            Dim ultimo As Integer = Math.Min(i + 63, fine)
            AzzeraListaSegnali()
            For k As Integer = i To ultimo
                Dim cella As New segnale
                cella.banco = iniettore_benzina.mappa_base_v.banco
                cella.indirizzo = iniettore_benzina.mappa_base_v.indirizzo + k
                set_data(cella, array_mappa_base_gas(k), True, 1, 0, 1)
            Next
            TrasmettiScrittureSegnaliQuick()
            attendinoev(20)
            i = ultimo + 1
        Loop
        AzzeraListaSegnali()
        commbusy = False
    End Sub
#End Region

#Region "Comandi e collegamento"
    ''' <summary>
    ''' Sends the ping-pong command and waits for its answer: one byte then STF. velocita is the
    ''' line speed the wait is timed on.
    ''' </summary>
    Private Function PingEcu(ByVal velocita As Integer) As Boolean
        Try
            mors232.ClearInputBuffer()
            mors232.Write(Chr(CMD_PINGPONG) & Chr(NSTF))
            If velocita > 0 Then attendinoev(CInt(2 * 10000 / velocita) + 1)
            mors232.Read(2)
            Dim risposta As String = mors232.InputStreamString
            Return Len(risposta) = 2 AndAlso myasc(Mid(risposta, 2, 1)) = STF
        Catch
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The ping of the refresh cycles. It keeps the counters that Connectionsampler checks every
    ''' second (PINGCOUNTER, PINGSENDED, PINGSUCCESS) and counts the pings lost in a row in LOSTQPPC.
    ''' </summary>
    Public Function QuickPingPong(ByVal velocita As Integer) As Boolean
        PINGCOUNTER += 1
        Dim risposta As Boolean = False
        If mors232.IsOpen Then
            PINGSENDED += 1
            risposta = PingEcu(velocita)
        End If
        If risposta Then
            PINGSUCCESS += 1
            LOSTQPPC = 0
        ElseIf LOSTQPPC < 255 Then
            LOSTQPPC += 1
        End If
        Return risposta
    End Function

    ''' <summary>
    ''' Opens the port set by Rs232_init and checks, up to three times, that the ECU answers.
    ''' </summary>
    Public Function CalibraturaVelocita() As Boolean
        Try
            If Not mors232.IsOpen Then mors232.Open()
        Catch
            Return False
        End Try
        For tentativo As Integer = 1 To 3
            If PingEcu(mors232.BaudRate) Then Return True
            attendinoev(50)
        Next
        Return False
    End Function

    ''' <summary>
    ''' Tries the listed COM numbers in turn (0 = no entry) and stays on the first where the ECU
    ''' answers.
    ''' </summary>
    Public Function IndividuaPorta(ByVal porte() As Integer) As Boolean
        For Each numero As Integer In porte
            If numero > 0 Then
                Me.ComPort = numero
                Rs232_init()
                If CalibraturaVelocita() Then Return True
                mors232.Close()
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Sends a single-byte command at once (55 = IntCommand.ScriviConfigurazione, apply and
    ''' reboot) and takes its answer off the line.
    ''' </summary>
    Public Sub send_comm(ByVal comando As Integer)
        If SOURCE <> "ECU" Then Exit Sub
        commbusy = True
        Try
            mors232.ClearInputBuffer()
            mors232.Write(Chr(comando) & Chr(NSTF))
            attendinoev(20)
            mors232.Read(2)
        Catch
        End Try
        commbusy = False
    End Sub

    ''' <summary>
    ''' Restarts the ECU (command &amp;H44), as before the bootloader takes over.
    ''' </summary>
    Public Sub RiavviaEcuNow()
        send_comm(CMD_RESTART)
    End Sub

    ''' <summary>
    ''' Reboots the ECU on the settings just written (command &amp;H37).
    ''' </summary>
    Public Sub RebootEcu()
        send_comm(CMD_REBOOT)
    End Sub
#End Region

End Class

Imports System.IO.Ports
Imports System.Threading

Namespace Rs232
    ''' <summary>
    ''' The serial port to the ECU. The port is "COM" &amp; Port and one character is one byte in
    ''' both directions, in code page 1252 as Chr and IntX.myasc use it. Building the object does
    ''' not touch the port: only Open does.
    ''' </summary>
    Public Class Rs232

        Public Enum PurgeBuffers
            RXClear
            TxClear
        End Enum

        Public Enum DataParity
            Parity_None
            Parity_Odd
            Parity_Even
        End Enum

        Public Enum DataStopBit
            StopBit_1
            StopBit_2
        End Enum

        Private porta As SerialPort
        Private ReadOnly chrx As System.Text.Encoding = System.Text.Encoding.GetEncoding(1252)
        Private ultimaLettura As String = ""

        Public Property BaudRate As Integer = 19200
        Public Property DataBit As Integer = 8
        Public Property StopBit As DataStopBit = DataStopBit.StopBit_1
        Public Property Parity As DataParity = DataParity.Parity_None
        ''' <summary>
        ''' Milliseconds allowed between two received bytes.
        ''' </summary>
        Public Property Timeout As Integer = 18
        ''' <summary>
        ''' The COM number.
        ''' </summary>
        Public Property Port As Integer
        ''' <summary>
        ''' Kept for the callers that set them; reads always take what the caller asks for.
        ''' </summary>
        Public Property BufferSize As Integer = 255
        Public Property RxBufferThreshold As Integer = 255

        Public ReadOnly Property IsOpen As Boolean
            Get
                Return porta IsNot Nothing AndAlso porta.IsOpen
            End Get
        End Property

        ''' <summary>
        ''' The characters of the last Read, as many as arrived.
        ''' </summary>
        Public ReadOnly Property InputStreamString As String
            Get
                Return ultimaLettura
            End Get
        End Property

        Public Sub Open()
            Close()
            Dim par As IO.Ports.Parity = IO.Ports.Parity.None
            If Parity = DataParity.Parity_Odd Then par = IO.Ports.Parity.Odd
            If Parity = DataParity.Parity_Even Then par = IO.Ports.Parity.Even
            Dim sb As StopBits = StopBits.One
            If StopBit = DataStopBit.StopBit_2 Then sb = StopBits.Two
            porta = New SerialPort("COM" & Port, BaudRate, par, DataBit, sb)
            porta.Handshake = Handshake.None
            porta.Open()
        End Sub

        ''' <summary>
        ''' Safe on a port that is not open.
        ''' </summary>
        Public Sub Close()
            If porta IsNot Nothing Then
                If porta.IsOpen Then porta.Close()
                porta.Dispose()
                porta = Nothing
            End If
        End Sub

        ''' <summary>
        ''' Sends the characters as bytes and returns when they have left the output buffer.
        ''' </summary>
        Public Sub Write(ByVal dati As String)
            If Not IsOpen Then Throw New InvalidOperationException("COM" & Port & " is not open")
            Dim b() As Byte = chrx.GetBytes(dati)
            porta.Write(b, 0, b.Length)
            Dim limite As Integer = Environment.TickCount + TempoLinea(b.Length) + 1000
            Try
                Do While porta.BytesToWrite > 0 And Environment.TickCount < limite
                    Thread.Sleep(1)
                Loop
            Catch
            End Try
        End Sub

        ''' <summary>
        ''' Reads nbyte bytes into InputStreamString. It waits for the first byte as long as the
        ''' whole reply takes on the line plus Timeout, then Timeout between bytes; what arrived by
        ''' then is kept, as when the line hangs up (a read that gives no byte). Read(0) empties the
        ''' input buffer. Returns the number of bytes read.
        ''' </summary>
        Public Function Read(ByVal nbyte As Integer) As Integer
            ultimaLettura = ""
            If Not IsOpen Then Return 0
            If nbyte <= 0 Then
                porta.DiscardInBuffer()
                Return 0
            End If
            Dim buf(nbyte - 1) As Byte
            Dim letti As Integer = 0
            Dim attesa As Integer = TempoLinea(nbyte) + Timeout
            Do While letti < nbyte
                Try
                    porta.ReadTimeout = Math.Max(1, attesa)
                    Dim arrivati As Integer = porta.Read(buf, letti, nbyte - letti)
                    If arrivati <= 0 Then Exit Do
                    letti += arrivati
                Catch ex As TimeoutException
                    Exit Do
                End Try
                attesa = Timeout
            Loop
            ultimaLettura = chrx.GetString(buf, 0, letti)
            Return letti
        End Function

        Public Sub ClearInputBuffer()
            If IsOpen Then porta.DiscardInBuffer()
        End Sub

        Public Sub PurgeBuffer(ByVal buffer As PurgeBuffers)
            If Not IsOpen Then Exit Sub
            If buffer = PurgeBuffers.RXClear Then porta.DiscardInBuffer() Else porta.DiscardOutBuffer()
        End Sub

        ''' <summary>
        ''' Milliseconds that n bytes take on the line (10 bits each).
        ''' </summary>
        Private Function TempoLinea(ByVal n As Integer) As Integer
            If BaudRate <= 0 Then Return 0
            Return CInt(n * 10000L \ BaudRate)
        End Function

    End Class
End Namespace

''' <summary>
''' Reads datalogger captures in two text layouts into shared module state, writes a capture out as
''' a semicolon-separated or HTML table, prints a one-page ECU report, and declares three string
''' constants. Open_log and Open_csv each read a sample count and a sample rate from the header,
''' then the signal names into their own list. Each then clears Buffer and fills it with one
''' Object() per sample that holds only the signal values. Both openers write frequenza and Buffer,
''' so the last file opened wins. Export_as_csv and Export_as_html take the rows, rate and names as
''' parameters rather than reading Buffer, and stamp each row with a time built from the rate. Each
''' reader and writer shows any exception in a message box and returns without rethrowing.
''' </summary>
Friend Module DataloggerOutput
    ''' <summary>
    ''' Holds one Object() per sample, each with as many values as the opened file's name list. A
    ''' failure after the opener clears it leaves only the rows read so far, while a failure earlier
    ''' in the header leaves the previous contents.
    ''' </summary>
    Public Buffer As New ArrayList
    ''' <summary>
    ''' Sample rate in Hz, set by whichever opener ran last. As a Byte it holds 0 to 255, and a
    ''' larger header value throws inside the opener's Try.
    ''' </summary>
    Public frequenza As Byte
    Public num_acq, num_acq_da_log, num_acq_da_csv As Short
    ''' <summary>
    ''' Sec and Cent supply the recorded duration printed in the CSV header, and Export_as_csv only
    ''' reads them.
    ''' </summary>
    Public Sec As Short
    Public Cent As Byte
    ''' <summary>
    ''' As New gives each of the three names its own list; the _da_log and _da_csv lists are filled
    ''' by the matching opener.
    ''' </summary>
    Public lista_segnali, lista_segnali_da_log, lista_segnali_da_csv As New ArrayList
    Public segnali_da_acquisire As Short
    Public Sub Open_log(ByVal targetfile As String)

        Try
            Dim y As System.IO.StreamReader
            y = New System.IO.StreamReader(targetfile)

            Dim i, j As Short
            Dim num_segnali As Byte
            Dim stringa As String


            Dim vettore() As Object



            ' The first header line is skipped. The count and the rate come from the text after
            ' the first colon on lines two and three, so "Samples: 120" gives 120.
            y.ReadLine()
            stringa = y.ReadLine()
            vettore = stringa.Split(CChar(":"))
            num_acq_da_log = CShort(Trim(vettore(1)))
            stringa = y.ReadLine()
            vettore = stringa.Split(CChar(":"))
            frequenza = CByte(Trim(vettore(1)))
            ' Three more header lines are skipped before the first signal name, and the names
            ' follow one per line, stored untrimmed.
            y.ReadLine()
            y.ReadLine()
            y.ReadLine()

            stringa = y.ReadLine()

            lista_segnali_da_log.Clear()

            ' The name list ends at a line that is exactly one space; an empty line does not end
            ' it. A file that ends before that line stops the list, and the rows then fail.
            While stringa IsNot Nothing AndAlso stringa <> " "

                lista_segnali_da_log.Add(stringa)

                stringa = y.ReadLine()


            End While

            ' More than 255 names overflows CByte and ends the read through the Catch.
            num_segnali = CByte(lista_segnali_da_log.Count)

            Buffer.Clear()

            ' Exactly num_acq_da_log rows are read. If the file has fewer, ReadLine returns
            ' Nothing and Split then throws into the Catch.
            For i = 1 To num_acq_da_log
                stringa = y.ReadLine()

                ' Field 0, the text before the first asterisk, is dropped. With two signals, "12 *
                ' 3.4 * 5 " splits into "12 ", " 3.4 ", " 5 " and becomes the trimmed pair "3.4",
                ' "5". A row with fewer than num_segnali asterisks throws an index error.
                vettore = stringa.Split(CChar("*"))

                For j = 0 To num_segnali - 1
                    vettore(j) = Trim(vettore(j + 1))

                Next
                ' Cuts off any fields beyond the signal count, so every row has the same length as
                ' the name list.
                ReDim Preserve vettore(num_segnali - 1)

                Buffer.Add(vettore)
                stringa = ""
            Next

            y.Close()
        Catch ex As Exception

            MessageBox.Show(Languages.GetWord("incorrectfile"), "Logger info", MessageBoxButtons.OK, MessageBoxIcon.Error)


        End Try


    End Sub
    Public Sub Open_csv(ByVal targetfile As String)

        Try

            Dim num_segnali As Byte


            Dim y As System.IO.StreamReader
            y = New System.IO.StreamReader(targetfile)

            Dim i, j As Short
            Dim stringa As String


            Dim vettore() As Object


            ' The header layout matches Open_log but uses semicolons: lines two and three give the
            ' count and rate from their second field, then two lines are skipped before the name
            ' row.
            y.ReadLine()
            stringa = y.ReadLine()
            vettore = stringa.Split(CChar(";"))
            num_acq_da_csv = CShort(Trim(vettore(1)))
            stringa = y.ReadLine()
            vettore = stringa.Split(CChar(";"))
            frequenza = CByte(Trim(vettore(1)))

            y.ReadLine()

            y.ReadLine()
            stringa = y.ReadLine()
            ' The name row's trailing semicolon is cut before splitting, and its first field is
            ' not kept, so "TIME;RPM;TPS;" yields RPM and TPS. An empty name row makes Remove
            ' throw into the Catch.
            stringa = stringa.Remove(stringa.Length - 1, 1)
            vettore = stringa.Split(CChar(";"))
            lista_segnali_da_csv.Clear()
            For i = 1 To vettore.Length - 1

                lista_segnali_da_csv.Add(vettore(i))

            Next

            num_segnali = CByte(lista_segnali_da_csv.Count)


            Buffer.Clear()

            For i = 1 To num_acq_da_csv
                stringa = y.ReadLine()

                ' Each row loses its trailing semicolon and its first field the same way, and the
                ' values stay untrimmed: "0.25;1200;15;" becomes "1200", "15". A missing or short
                ' row throws into the Catch.
                stringa = stringa.Remove(stringa.Length - 1, 1)
                vettore = stringa.Split(CChar(";"))

                For j = 1 To num_segnali
                    vettore(j - 1) = vettore(j)

                Next
                ReDim Preserve vettore(num_segnali - 1)

                Buffer.Add(vettore)
                stringa = ""
            Next


            y.Close()
        Catch ex As Exception

            MessageBox.Show(Languages.GetWord("incorrectfile"), "Logger info", MessageBoxButtons.OK, MessageBoxIcon.Error)


        End Try


    End Sub
    ''' <summary>
    ''' Writes ECU details, machine and user names, build time, count, rate and duration, then a
    ''' heading row and one line per sample.
    ''' </summary>
    Public Sub Export_as_csv(ByVal FileName As String, ByVal Matrix As Object, ByVal Frequency As Integer, ByVal Signals As ArrayList, ByVal Samples As Integer)


        ' Any failure, including a Frequency of 0 or a non-array row, ends the export with the
        ' error's message.
        Try
            Dim doc_output As New System.IO.StreamWriter(FileName)
            doc_output.WriteLine("ECU : " & IntX.ECU.identita.valore)
            doc_output.WriteLine("Car : " & IntX.ECU.automobile.valore)
            doc_output.WriteLine("Fitting date : " & IntX.ECU.datainstallazione.valore)
            doc_output.WriteLine("System : " & My.Computer.Name & ", User :" & My.User.Name)
            doc_output.WriteLine("eXPlorer User :" & Variabili_applicazione.utente)

            doc_output.WriteLine(Languages.GetWord("filebuildday") & " " & Format(Now, "dd/MM/yyyy") & " " & Languages.GetWord("filebuildhour") & " " & Format(Now, "HH:mm.ss"))
            ' The semicolon after the label puts the count, and the rate below it, in the second
            ' column.
            doc_output.WriteLine(Languages.GetWord("nscan") & " : ;" & Samples)
            doc_output.WriteLine(Languages.GetWord("frq") & " (Hz) : ;" & Frequency)
            ' The duration comes from the module's Sec and Cent, not from the parameters: Sec 125
            ' and Cent 7 print "02: 05.07 sec".
            doc_output.WriteLine(Languages.GetWord("time") & " : " & Format(Int(Sec / 60), "00") & ": " & Format(CInt(Sec) Mod 60, "00") & "." & Format(Cent, "00") & " sec")
            doc_output.WriteLine(" ")
            Dim t As Byte
            Dim titolo As String
            Dim riga() As Object
            ' The heading has three fixed columns, then one upper-cased column per name, each
            ' ended by a semicolon.
            titolo = "TIME" & ";" & "LocalTime" & ";" & "Status" & ";"
            For t = 0 To CInt(Signals.Count - 1)
                titolo = titolo & UCase(Signals(t)) & ";"

            Next t

            doc_output.WriteLine(titolo)

            ' The first row is stamped one period in, not at zero, rounded to two decimals. Each
            ' later row adds one period and rounds again, so at 4 Hz the rows read 0.25, 0.50,
            ' 0.75, and at 3 Hz they read 0.33, 0.66, 0.99, 1.32.
            Dim orario As Decimal = CDec(Format(1 / Frequency, "0.00"))
            Dim i As Short
            Dim j As Byte

            ReDim riga(Signals.Count + 2)

            For i = 0 To Samples - 1

                ' Matrix is indexed by late binding, and each element must be an Object() row, or
                ' the cast throws into the Catch.
                riga = CType(Matrix(i), Object())

                ' Minutes, whole seconds and hundredths are split from the stamp, so 75.25 gives
                ' "01 Min 15 Sec 25 Cent ;".
                titolo = Format(Int((orario) / 60), "00") & " Min " & Format((Int(orario - (Int(orario / 60) * 60))), "00") & " Sec " & _
                                  Format((orario - Int(orario)) * 100, "00") & " Cent ;"

                ' Every element of the row is written, so a line lines up with the heading only
                ' when the row has Signals.Count + 2 values, the first two falling under LocalTime
                ' and Status.
                For j = 0 To riga.Length - 1

                    titolo = titolo & riga(j) & ";"

                Next
                doc_output.WriteLine(titolo)
                orario = CDec(Format(CDbl(orario) + (1 / Frequency), "0.00"))

                titolo = ""
            Next
            doc_output.Close()
            doc_output = Nothing

        Catch ex As Exception
            MessageBox.Show(ex.Message, "Logger info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try



    End Sub
    ''' <summary>
    ''' Writes the same details as Export_as_csv, each followed by &lt;br&gt;, then a table with the
    ''' same columns; there is no duration line, and values go into the markup as they are.
    ''' </summary>
    Public Sub Export_as_html(ByVal FileName As String, ByVal Matrix As Object, ByVal Frequency As Integer, ByVal Signals As ArrayList, ByVal Samples As Integer)

        Dim doc_output As System.IO.StreamWriter

        Try
            doc_output = New System.IO.StreamWriter(FileName)

            Dim t As Integer

            Dim riga() As Object

            doc_output.WriteLine(Languages.GetWord("filebuildday") & " " & Format(Now, "dd/MM/yyyy") & " " & Languages.GetWord("filebuildhour") & " " & Format(Now, "HH:mm.ss"))
            doc_output.WriteLine("<br>")
            doc_output.WriteLine("ECU : " & IntX.ECU.identita.valore)
            doc_output.WriteLine("<br>")
            doc_output.WriteLine("Car : " & IntX.ECU.automobile.valore)
            doc_output.WriteLine("<br>")
            doc_output.WriteLine("Fitting date : " & IntX.ECU.datainstallazione.valore)
            doc_output.WriteLine("<br>")
            doc_output.WriteLine("System : " & My.Computer.Name & ", User :" & My.User.Name)
            doc_output.WriteLine("<br>")
            doc_output.WriteLine("eXPlorer User :" & Variabili_applicazione.utente)
            doc_output.WriteLine("<br>")
            doc_output.WriteLine("<br>")
            doc_output.WriteLine(Languages.GetWord("nscan") & " : " & Samples)
            doc_output.WriteLine("<br>")
            doc_output.WriteLine(Languages.GetWord("frq") & " (Hz) : " & Frequency)
            doc_output.WriteLine("<br>")
            doc_output.WriteLine("<br>")
            doc_output.WriteLine("<table>")
            doc_output.WriteLine("<tr>")
            doc_output.WriteLine("<td>TIME</td>")
            doc_output.WriteLine("<td>LocalTime</td>")
            doc_output.WriteLine("<td>Status</td>")
            For t = 0 To CInt(Signals.Count - 1)
                doc_output.WriteLine("<td>" & UCase(Signals(t)) & "</td>")

            Next t

            doc_output.WriteLine("</tr>")

            ' Timestamps start one period in and advance with the same rounding as Export_as_csv.
            Dim orario As Decimal = CDec(Format(1 / Frequency, "0.00"))
            Dim i As Short
            Dim j As Integer
            Dim righe As String

            ReDim riga(Signals.Count + 2)

            For i = 0 To Samples - 1

                riga = CType(Matrix(i), Object())


                doc_output.WriteLine("<tr>")

                ' The split matches the CSV export, but 75.25 is written as 01:15.25, followed by
                ' five non-breaking spaces.
                righe = Format(Int((orario) / 60), "00") & ":" & Format((Int(orario - (Int(orario / 60) * 60))), "00") & "." & Format((orario - Int(orario)) * 100, "00") & "&nbsp;&nbsp;&nbsp;&nbsp;&nbsp;"
                doc_output.WriteLine("<td>" & righe & "</td>")

                ' Exactly Signals.Count + 2 cells are written per row, so each row needs at least
                ' that many elements. A shorter row throws, and the Catch ends the export with a
                ' message.
                For j = 0 To Signals.Count + 1
                    doc_output.WriteLine("<td>" & riga(j) & "</td>")

                Next

                doc_output.WriteLine("</tr>")
                orario = CDec(Format(CDbl(orario) + (1 / Frequency), "0.00"))

                righe = ""
            Next
            doc_output.WriteLine("</table>")
            doc_output.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Logger info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Sub
End Module
''' <summary>
''' Prints a single page: a three-line heading beside a logo, then two side-by-side columns holding
''' the link and label texts of XLCViewer.P1 through P15.
''' </summary>
Public Module DECPRINT
    ''' <summary>
    ''' Each call draws from offset + 1; LenSetup advances by the characters that fit and both are
    ''' set back to 0 once the page is drawn.
    ''' </summary>
    Private LenLink As Integer
    Private LenSetup As Integer
    ''' <summary>
    ''' Draws one page of PD. It never sets e.HasMorePages, so the job ends after this page.
    ''' </summary>
    Public Sub PrintReport(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal PD As System.Drawing.Printing.PrintDocument)
        Dim FontSetup As New Font("Verdana", 14)
        Dim FontLink As Font
        Dim FontData As Font
        Dim Settings As System.Drawing.Printing.PageSettings = PD.DefaultPageSettings
        Dim charsFitted, lineFilled As Integer
        Dim rectSetup, rectData, rectLink As RectangleF
        Dim Report As String
        Dim textFormat As StringFormat
        'Calculate the size of the page:
        Dim w, h, pageh, pagew As Integer
        ' The printable area is in hundredths of an inch: 850 by 1100 paper with margins of 100
        ' all round gives w 650 and h 900, drawn from origin (100, 100).
        h = Settings.PaperSize.Height - Settings.Margins.Top _
        - Settings.Margins.Bottom
        w = Settings.PaperSize.Width - Settings.Margins.Left - Settings.Margins.Right
        pagew = Settings.Margins.Left
        pageh = Settings.Margins.Top
        Settings = Nothing
        'When printing is a landscape mode, the dimensions are swapped:
        If PD.DefaultPageSettings.Landscape Then
            Dim temp As Integer
            temp = h
            h = w
            w = temp
        End If
        'Calculate how many lines of report will fit on a page:

        Dim LinesPerPage As Integer = CInt(h / FontSetup.Height)
        Dim paper As RectangleF
        paper = New RectangleF(pagew, pageh, w, h)
        ' LineLimit keeps partial lines out, so charsFitted counts only characters on whole lines.
        textFormat = New StringFormat(StringFormatFlags.LineLimit)
        Report = Variabili_applicazione.VarApp.nome_produttore & " - " & Variabili_applicazione.VarApp.nome_applicazione & " - " & Variabili_applicazione.VarApp.versione
        Report = Report & vbCrLf & "Report ECU"
        ' hh gives the 12-hour clock, with no AM/PM marker.
        Report = Report & vbCrLf & Format(Now(), "dd/MM/yyyy hh:mm.ss")


        e.Graphics.DrawImage(Variabili_applicazione.VarApp.LogoProd.Image, pagew, pageh)
        ' The heading sits 100 units right of the logo, and its width is reduced by the logo width
        ' plus that gap.
        rectSetup = New RectangleF(pagew + 100 + Variabili_applicazione.VarApp.LogoProd.Image.Width, pageh, w - Variabili_applicazione.VarApp.LogoProd.Image.Width - 100, h)

        e.Graphics.MeasureString(Mid(Report, LenSetup + 1), FontSetup, _
        New SizeF(w, h), textFormat, charsFitted, lineFilled)

        e.Graphics.DrawString(Mid(Report, LenSetup + 1), FontSetup, Brushes.Black, rectSetup, textFormat)
        ' LenSetup is reset before the method returns, so this sum is not carried into a later
        ' call.
        LenSetup += charsFitted

        'Generates the "data" part of the report.
        rectData = New RectangleF(pagew, _
                              pageh + Variabili_applicazione.VarApp.LogoProd.Image.Height + 30, _
                              w, _
                              h)

        FontLink = New Font("Verdana", 9, FontStyle.Bold)

        ' Four line breaks come before the first link, so it is drawn on the fifth line of the
        ' rectangle.
        Report = vbCrLf
        Report = Report & vbCrLf
        Report = Report & vbCrLf
        Report = Report & vbCrLf & XLCViewer.P1.Link.Text
        Report = Report & vbCrLf & XLCViewer.P2.Link.Text
        Report = Report & vbCrLf & XLCViewer.P3.Link.Text
        Report = Report & vbCrLf & XLCViewer.P4.Link.Text
        Report = Report & vbCrLf & XLCViewer.P5.Link.Text
        Report = Report & vbCrLf & XLCViewer.P6.Link.Text
        Report = Report & vbCrLf & XLCViewer.P7.Link.Text
        Report = Report & vbCrLf & XLCViewer.P8.Link.Text
        Report = Report & vbCrLf & XLCViewer.P9.Link.Text
        Report = Report & vbCrLf & XLCViewer.P10.Link.Text
        Report = Report & vbCrLf & XLCViewer.P11.Link.Text
        Report = Report & vbCrLf & XLCViewer.P12.Link.Text
        Report = Report & vbCrLf & XLCViewer.P13.Link.Text
        Report = Report & vbCrLf & XLCViewer.P14.Link.Text
        Report = Report & vbCrLf & XLCViewer.P15.Link.Text


        e.Graphics.MeasureString(Mid(Report, LenLink + 1), FontLink, _
        New SizeF(w, h), textFormat, charsFitted, lineFilled)

        ' Both columns read from LenLink + 1, so their lines pair up row by row.
        e.Graphics.DrawString(Mid(Report, LenLink + 1), FontLink, Brushes.Black, rectData, textFormat)


        ' Labels are drawn 300 units right of the links.
        rectLink = New RectangleF(pagew + 300, _
                                  pageh + Variabili_applicazione.VarApp.LogoProd.Image.Height + 30, _
                                  w, _
                                  h)

        Report = vbCrLf
        Report = Report & vbCrLf
        Report = Report & vbCrLf
        Report = Report & vbCrLf & XLCViewer.P1.Label.Text
        Report = Report & vbCrLf & XLCViewer.P2.Label.Text
        Report = Report & vbCrLf & XLCViewer.P3.Label.Text
        Report = Report & vbCrLf & XLCViewer.P4.Label.Text
        Report = Report & vbCrLf & XLCViewer.P5.Label.Text
        Report = Report & vbCrLf & XLCViewer.P6.Label.Text
        Report = Report & vbCrLf & XLCViewer.P7.Label.Text
        Report = Report & vbCrLf & XLCViewer.P8.Label.Text
        Report = Report & vbCrLf & XLCViewer.P9.Label.Text
        Report = Report & vbCrLf & XLCViewer.P10.Label.Text
        Report = Report & vbCrLf & XLCViewer.P11.Label.Text
        Report = Report & vbCrLf & XLCViewer.P12.Label.Text
        Report = Report & vbCrLf & XLCViewer.P13.Label.Text
        Report = Report & vbCrLf & XLCViewer.P14.Label.Text
        Report = Report & vbCrLf & XLCViewer.P15.Label.Text

        e.Graphics.MeasureString(Mid(Report, LenLink + 1), FontLink, _
        New SizeF(w, h), textFormat, charsFitted, lineFilled)

        e.Graphics.DrawString(Mid(Report, LenLink + 1), FontLink, Brushes.Black, rectLink, textFormat)


        ' Clearing both offsets makes every call start each text at its first character.
        LenLink = 0
        LenSetup = 0

        FontData = New Font("Verdana", 9, FontStyle.Regular)

        Report = ""

        Report = Report & vbCrLf
        Report = Report & vbCrLf

        e.Graphics.MeasureString(Mid(Report, LenLink + 1), FontData, _
                  New SizeF(w, h), textFormat, charsFitted, lineFilled)

        e.Graphics.DrawString(Mid(Report, LenLink + 1), FontData, Brushes.Black, rectData, textFormat)

        LenLink = LenLink + charsFitted

        LenLink = 0
        Report = ""

        Report = Report & vbCrLf
        Report = Report & vbCrLf

        rectSetup = New RectangleF(pagew + 300, _
                              pageh + Variabili_applicazione.VarApp.LogoProd.Image.Height + 30, _
                              w - 300, _
                              h)

        e.Graphics.MeasureString(Mid(Report, LenLink + 1), FontData, _
                  New SizeF(w, h), textFormat, charsFitted, lineFilled)

        e.Graphics.DrawString(Mid(Report, LenLink + 1), FontData, Brushes.Black, rectSetup, textFormat)

        LenLink = LenLink + charsFitted
        LenLink = 0

    End Sub
End Module
''' <summary>
''' Three public string constants, visible across the assembly through this Friend module.
''' </summary>
Friend Module KeysAndPassword
    Public Const MatrixIntPwd As String = "<matrix-int-password>"
    Public Const ProPwd As String = "<pro-password>"
    Public Const FullPwd As String = "<full-password>"
End Module

' Handles setup, default values, result display and log files for two kinds of test: a pressure
' sensor check and a USB connection check. A settings file named after the application, in the
' application folder, is read line by line. It fills the DataGridView1 limits, the serial prefix,
' TextBox10, the sensor type and three per-colour progressive counters. In DataGridView1, columns
' 2 and 3 hold limits, and column 4 holds an LED image whose Tag carries OK or FAIL. The TestLog
' methods copy those cells into a text file under a Test folder grouped by year and month, naming
' the unit by TextBox7 followed by TextBox8.
Imports System
Imports System.IO
Imports System.IO.File
Imports System.Threading.Thread
Imports System.GC
Imports System.Array
Imports System.Drawing.Color
Imports System.Int16
Imports System.Text.Encoding
Imports Microsoft.Win32
Imports ChartFX.WinForms
Imports System.Drawing.Drawing2D
Imports System.Convert
Imports Microsoft.VisualBasic
' Imports System.String: its String.Format hid VB's Format in this file, so dates, times and
' counters came out unformatted (a log name with / and :).
Imports Variabili_applicazione.VarApp
Partial Public Class TestPanel
    Inherits System.Windows.Forms.Form

    Friend WithEvents Parametro As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Valore As System.Windows.Forms.DataGridViewTextBoxColumn

    Public Sub aprisetuptest_senspress()
        Dim stringsetup As String
        Dim fileiniziale As String
        Dim mese_modificato As Boolean
        mese_modificato = False
        fileiniziale = My.Application.Info.DirectoryPath & "\" & VarApp.nome_applicazione & ".tsp"
        If File.Exists(fileiniziale) Then
            Dim fp1 As StreamReader
            fp1 = New StreamReader(fileiniziale)

            'leggo parametro Errore tolleranza pressione
            stringsetup = fp1.ReadLine
            stringsetup = fp1.ReadLine
            stringsetup = fp1.ReadLine
            stringsetup = fp1.ReadLine
            stringsetup = fp1.ReadLine
            Me.DataGridView1.Rows(0).Cells(2).Value = stringsetup

            'leggo parametro Allarme alta pressione
            stringsetup = fp1.ReadLine
            Me.DataGridView1.Rows(0).Cells(3).Value = stringsetup

            'leggo parametro Errore tolleranza temperatura
            stringsetup = fp1.ReadLine
            Me.DataGridView1.Rows(1).Cells(2).Value = stringsetup

            'leggo parametro Allarme bassa temperatura
            stringsetup = fp1.ReadLine
            Me.DataGridView1.Rows(1).Cells(3).Value = stringsetup

            stringsetup = fp1.ReadLine
            ' Position 4 is the character right after "SP ", which is where getmonthchar's result
            ' sits in the prefix built below; a different character means the month changed since
            ' the file was saved.
            If getmonthchar(Now.Month) <> Mid(stringsetup, 4, 1) Then
                mese_modificato = True
            End If
            ' The prefix is always rebuilt from the current month and two-digit year, so the saved
            ' prefix line serves only for the month comparison.
            Me.TextBox7.Text = "SP " & getmonthchar(Now.Month) & " " & Format(Now, "yy") & "-"

            stringsetup = fp1.ReadLine
            Me.TextBox10.Text = stringsetup

            stringsetup = fp1.ReadLine
            ' Only these three exact strings select a type; any other value leaves the radio
            ' buttons as they were.
            If stringsetup = "M6300 BLUE" Then Me.RadioButton1.Checked = True
            If stringsetup = "M6400 RED" Then Me.RadioButton2.Checked = True
            If stringsetup = "F400 GREEN" Then Me.RadioButton3.Checked = True

            stringsetup = fp1.ReadLine
            idpro_senspress_B = CInt(stringsetup)

            stringsetup = fp1.ReadLine
            idpro_senspress_R = CInt(stringsetup)

            stringsetup = fp1.ReadLine
            idpro_senspress_G = CInt(stringsetup)


            ' The counter shown is the one matching the checked type, padded to four digits, so 7
            ' becomes 0007; with no type checked, TextBox8 is left unchanged.
            If Me.RadioButton1.Checked = True Then
                Me.TextBox8.Text = Format(idpro_senspress_B, "0000")
            ElseIf Me.RadioButton2.Checked = True Then
                Me.TextBox8.Text = Format(idpro_senspress_R, "0000")
            ElseIf Me.RadioButton3.Checked = True Then
                Me.TextBox8.Text = Format(idpro_senspress_G, "0000")
            End If

            ' The reset changes only the in-memory counters and the display; nothing in this
            ' method writes them back to the file.
            If mese_modificato Then
                Dim myresult As MsgBoxResult
                myresult = MsgBox("E'stata rilevata una mensilità diversa da quella salvata nell'ultimo collaudo effettuato.Si desidera azzerare il contatore progressivo?", MsgBoxStyle.YesNo, "Azzeramento contatore")
                If myresult = MsgBoxResult.Yes Then
                    idpro_senspress_B = 0
                    idpro_senspress_R = 0
                    idpro_senspress_G = 0
                    Me.TextBox8.Text = Format(0, "0000")
                End If
            End If
            stringsetup = fp1.ReadLine
            ' Only the exact text 1 checks CheckBox1; anything else, including a missing line,
            ' clears it.
            If stringsetup = "1" Then
                Me.CheckBox1.Checked = True
            Else
                Me.CheckBox1.Checked = False
            End If
            fp1.Close()
        End If
    End Sub
    ''' <summary>
    ''' Fills the controls with defaults for the selected test kind. Only the pressure sensor branch
    ''' selects the blue type and puts limits 0.1 and 5 on both rows. With neither option checked,
    ''' TextBox7 is left as it was, while the counter, TextBox10 and CheckBox1 are reset in every
    ''' case.
    ''' </summary>
    Public Sub Carica_default_test()

        If Me.Rdbtn_senspg.Checked Then
            Me.TextBox7.Text = "SP " & getmonthchar(Now.Month) & " " & Format(Now, "yy") & "-"
            Me.RadioButton1.Checked = True

            Me.DataGridView1.Rows(0).Cells(2).Value = "0.1"
            Me.DataGridView1.Rows(0).Cells(3).Value = "5"

            Me.DataGridView1.Rows(1).Cells(2).Value = "0.1"
            Me.DataGridView1.Rows(1).Cells(3).Value = "5"

        ElseIf Me.Rdbtn_usb.Checked Then
            Me.TextBox7.Text = "USB " & getmonthchar(Now.Month) & " " & Format(Now, "yy") & "-"


        End If
        Me.TextBox8.Text = Format(0, "0000")

        Me.TextBox10.Text = ""
        Me.CheckBox1.Checked = True

    End Sub

    ''' <summary>
    ''' Writes one USB test report; fail only picks the word Fail or Collaudo at the start of the
    ''' file name. The folder is Test\USB plus the year and unpadded month, so month 3 ends in " 3",
    ''' and it is created if missing. The file name adds day, month, two-digit year and time to the
    ''' second, then the serial from TextBox7 and TextBox8.
    ''' </summary>
    Public Sub TestLog_usb(ByVal fail As Boolean)

        Dim Stato As String
        Dim fpathlog As StreamWriter
        Dim esito As String
        esito = ""

        If fail Then
            Stato = "Fail"
        Else
            Stato = "Collaudo"
        End If
        If Not (Directory.Exists(My.Application.Info.DirectoryPath & "\Test\USB\" & Now.Year & " " & Now.Month & "\")) Then
            MkDir(My.Application.Info.DirectoryPath & "\Test\USB\" & Now.Year & " " & Now.Month & "\")
        End If

        fpathlog = New StreamWriter(My.Application.Info.DirectoryPath & "\Test\USB\" & Now.Year & " " & Now.Month & "\" & Stato & " " & Format(Now, "ddMMyy_HHmmss") & " su " & Me.TextBox7.Text & Me.TextBox8.Text & ".txt")
        fpathlog.WriteLine(VarApp.nome_applicazione & " - Test Logs Generator")
        fpathlog.WriteLine(Format(Now, "dd/MM/yyyy"))
        fpathlog.WriteLine(Format(Now, "HH:mm:ss"))
        fpathlog.WriteLine("")
        fpathlog.WriteLine(Me.TextBox7.Text & Me.TextBox8.Text)
        fpathlog.WriteLine("")
        fpathlog.WriteLine("*************** Report ***************")
        ' USB mode uses only row 0. The last field is the cell's Tag, the OK or FAIL text set by
        ' AggiornaParametri_usb, not the LED image held as its Value.
        fpathlog.WriteLine(Me.DataGridView1.Rows(0).Cells(0).Value & vbTab & Me.DataGridView1.Rows(0).Cells(1).Value & vbTab & Me.DataGridView1.Rows(0).Cells(2).Value & vbTab & Me.DataGridView1.Rows(0).Cells(3).Value & vbTab & Me.DataGridView1.Rows(0).Cells(4).Tag)

        fpathlog.WriteLine("**************************************")
        fpathlog.Close()
        fpathlog = Nothing
    End Sub

    ''' <summary>
    ''' Produces the same report as TestLog_usb, filed under Test\Sensore Pressione. The sensor type
    ''' appears in both the file name and the header, and both grid rows are written.
    ''' </summary>
    Public Sub TestLog_senspress(ByVal fail As Boolean)

        Dim Stato As String
        Dim fpathlog As StreamWriter
        Dim tipo_sensore As String
        Dim esito As String
        esito = ""

        If fail Then
            Stato = "Fail"
        Else
            Stato = "Collaudo"
        End If
        If Not (Directory.Exists(My.Application.Info.DirectoryPath & "\Test\Sensore Pressione\" & Now.Year & " " & Now.Month & "\")) Then
            MkDir(My.Application.Info.DirectoryPath & "\Test\Sensore Pressione\" & Now.Year & " " & Now.Month & "\")
        End If

        ' These are the same three strings that aprisetuptest_senspress matches when reading the
        ' type line.
        If Me.RadioButton1.Checked = True Then
            tipo_sensore = "M6300 BLUE"
        ElseIf Me.RadioButton2.Checked = True Then
            tipo_sensore = "M6400 RED"
        ElseIf Me.RadioButton3.Checked = True Then
            tipo_sensore = "F400 GREEN"
        End If

        fpathlog = New StreamWriter(My.Application.Info.DirectoryPath & "\Test\Sensore Pressione\" & Now.Year & " " & Now.Month & "\" & Stato & " " & Format(Now, "ddMMyy_HHmmss") & " su sensore " & tipo_sensore & " " & Me.TextBox7.Text & Me.TextBox8.Text & ".txt")
        fpathlog.WriteLine(VarApp.nome_applicazione & " - Test Logs Generator")
        fpathlog.WriteLine(Format(Now, "dd/MM/yyyy"))
        fpathlog.WriteLine(Format(Now, "HH:mm:ss"))
        fpathlog.WriteLine("")
        fpathlog.WriteLine(tipo_sensore & " " & Me.TextBox7.Text & Me.TextBox8.Text)
        fpathlog.WriteLine("")
        fpathlog.WriteLine("*************** Report ***************")
        fpathlog.WriteLine(Me.DataGridView1.Rows(0).Cells(0).Value & vbTab & Me.DataGridView1.Rows(0).Cells(1).Value & vbTab & Me.DataGridView1.Rows(0).Cells(2).Value & vbTab & Me.DataGridView1.Rows(0).Cells(3).Value & vbTab & Me.DataGridView1.Rows(0).Cells(4).Tag)
        fpathlog.WriteLine(Me.DataGridView1.Rows(1).Cells(0).Value & vbTab & Me.DataGridView1.Rows(1).Cells(1).Value & vbTab & Me.DataGridView1.Rows(1).Cells(2).Value & vbTab & Me.DataGridView1.Rows(1).Cells(3).Value & vbTab & Me.DataGridView1.Rows(1).Cells(4).Tag)

        fpathlog.WriteLine("**************************************")
        fpathlog.Close()
        fpathlog = Nothing
    End Sub
    ''' <summary>
    ''' Refreshes the limits, TextBox10 and the displayed counter from the .tsp file, using the same
    ''' line layout as aprisetuptest_senspress. It discards the type line, skips the month check and
    ''' does not read the checkbox line. The counter shown follows whichever radio button is checked
    ''' at call time. Without the file, only the prefix is rebuilt and the counter shows 0000.
    ''' </summary>
    Public Sub aggiorna_idpro_senspress()
        Dim stringsetup As String
        Dim fileiniziale As String
        fileiniziale = My.Application.Info.DirectoryPath & "\" & VarApp.nome_applicazione & ".tsp"
        If Not File.Exists(fileiniziale) Then
            Me.TextBox7.Text = "SP " & getmonthchar(Now.Month) & " " & Format(Now, "yy") & "-"
            Me.TextBox8.Text = Format(0, "0000")
        Else
            Dim fp1 As StreamReader
            fp1 = New StreamReader(fileiniziale)

            'leggo parametro Errore tolleranza pressione
            stringsetup = fp1.ReadLine
            stringsetup = fp1.ReadLine
            stringsetup = fp1.ReadLine

            stringsetup = fp1.ReadLine
            stringsetup = fp1.ReadLine
            Me.DataGridView1.Rows(0).Cells(2).Value = stringsetup

            'leggo parametro Allarme alta pressione
            stringsetup = fp1.ReadLine
            Me.DataGridView1.Rows(0).Cells(3).Value = stringsetup

            'leggo parametro Errore tolleranza temperatura
            stringsetup = fp1.ReadLine
            Me.DataGridView1.Rows(1).Cells(2).Value = stringsetup

            'leggo parametro Allarme bassa temperatura
            stringsetup = fp1.ReadLine
            Me.DataGridView1.Rows(1).Cells(3).Value = stringsetup

            stringsetup = fp1.ReadLine
            ' As in aprisetuptest_senspress, the prefix comes from the current date rather than
            ' the saved line.
            Me.TextBox7.Text = "SP " & getmonthchar(Now.Month) & " " & Format(Now, "yy") & "-"

            stringsetup = fp1.ReadLine
            Me.TextBox10.Text = stringsetup

            ' The type line is read only to advance the reader, so the current radio selection is
            ' kept.
            stringsetup = fp1.ReadLine

            stringsetup = fp1.ReadLine
            idpro_senspress_B = CInt(stringsetup)

            stringsetup = fp1.ReadLine
            idpro_senspress_R = CInt(stringsetup)

            stringsetup = fp1.ReadLine
            idpro_senspress_G = CInt(stringsetup)


            If Me.RadioButton1.Checked = True Then
                Me.TextBox8.Text = Format(idpro_senspress_B, "0000")
            ElseIf Me.RadioButton2.Checked = True Then
                Me.TextBox8.Text = Format(idpro_senspress_R, "0000")
            ElseIf Me.RadioButton3.Checked = True Then
                Me.TextBox8.Text = Format(idpro_senspress_G, "0000")
            End If

            fp1.Close()
        End If
    End Sub
    ''' <summary>
    ''' Clearing first makes the label passed to PADD the grid's row 0, which is the row
    ''' AggiornaParametri_usb and TestLog_usb address.
    ''' </summary>
    Public Sub CaricaParametri_usb()

        Me.DataGridView1.Rows.Clear()
        Me.PADD("Stato connessione USB                     ", " ", " ")

    End Sub
    ''' <summary>
    ''' Shows the USB link state from IntX.rs232_connection in row 0 as text, colour, a small LED
    ''' image and a Tag of OK or FAIL, which TestLog_usb later writes. esito is not declared here,
    ''' so it is a class member; this method sets it before choosing the large LED in PictureBox1.
    ''' </summary>
    Public Sub AggiornaParametri_usb()

        If IntX.rs232_connection Then
            Me.DataGridView1.Rows(0).Cells(1).Value = "Connesso"
            Me.DataGridView1.Rows(0).Cells(0).Style.ForeColor = LimeGreen
            Me.DataGridView1.Rows(0).Cells(1).Style.ForeColor = LimeGreen
            Me.DataGridView1.Rows(0).Cells(4).Value = My.Resources.led_piccolo_verde
            Me.DataGridView1.Rows(0).Cells(4).Tag = "OK"
            esito = True
        Else
            Me.DataGridView1.Rows(0).Cells(1).Value = "Disconnesso"
            Me.DataGridView1.Rows(0).Cells(0).Style.ForeColor = Red
            Me.DataGridView1.Rows(0).Cells(1).Style.ForeColor = Red
            Me.DataGridView1.Rows(0).Cells(4).Value = My.Resources.led_piccolo_rosso
            Me.DataGridView1.Rows(0).Cells(4).Tag = "FAIL"
            esito = False
        End If

        If esito Then
            Me.PictureBox1.Image = My.Resources.led_medio_verde
        Else
            Me.PictureBox1.Image = My.Resources.led_medio_rosso
        End If

    End Sub
    ''' <summary>
    ''' Sets the grid column titles. With opt True, columns 2 and 3 are labelled minimum and
    ''' maximum, matching the limits the pressure sensor mode loads there; with False, those titles
    ''' are blanked.
    ''' </summary>
    Public Sub Header_default(ByVal opt As Boolean)

        Me.DataGridView1.Columns(0).HeaderText = "Parametro"
        Me.DataGridView1.Columns(1).HeaderText = "Valore Corrente"

        If opt Then
            Me.DataGridView1.Columns(2).HeaderText = "Valore Minimo"
            Me.DataGridView1.Columns(3).HeaderText = "Valore Massimo"
        Else
            Me.DataGridView1.Columns(2).HeaderText = ""
            Me.DataGridView1.Columns(3).HeaderText = ""
        End If
        Me.DataGridView1.Columns(4).HeaderText = "Esito Test"

    End Sub

End Class

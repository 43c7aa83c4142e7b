' Reads the settings page chosen by settarget from the unit through IntX into this form, and turns
' edited TabGrid values back into byte arrays. leggi_impostazioni is the entry point: it disables
' the form, switches IntX.modalita to "Idle" and dispatches to one loader per page. For the
' integrator tables it wraps LeggiIntegratore and RiconosciIntegratore between IntX.StartIntQuery
' and IntX.StopIntQuery. The two array builders go the other way, clamping each grid value to
' vmin..vmax and storing it as a byte, with 255 written for rows marked "P" on the RPMInt page.
Imports policy = Microsoft.Win32

Imports ChartFX.WinForms
Imports ChartFX
Imports ChartFX.WinForms.Annotation


Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' The form stays disabled and load_frame stays visible until the selected loader returns, so
    ''' the user cannot start a second load or edit half-filled controls.
    ''' </summary>
    Friend Sub leggi_impostazioni()

        ' avvisa che si sta caricando il target
        ' disabilita l'applicazione
        load_frame.Visible = True

        Label101.Text = ""
        Enabled = False

        ' disabilita pulsanti
        Dim b0 As Boolean, b1 As Boolean

        Dim alm As String

        ' blocca moduli
        If IntX.SOURCE = ("XLC") Then
            ' With IntX.SOURCE equal to "XLC" both buttons stay hidden after loading, because only
            ' their Enabled state is restored at the end.
            Button1.Visible = False
            Button2.Visible = False
        End If

        ' metti su IDLE per verificare la presenza dello strumento
        b0 = Button1.Enabled
        b1 = Button2.Enabled

        Button1.Enabled = False
        Button2.Enabled = False

        alm = IntX.modalita
        ' The previous mode is kept in alm and restored once the selected loader has returned.
        IntX.modalita = "Idle"


        ' sequenza di caricamento bandiere e tabelle di funzionamento
        Select Case settarget
            Case "diagnosi"
                CaricaCodiciErrore()

            Case "comm"
                get_comm_param()
            Case "ginj"
                'richiedi Parametri ECU ed iniettore
                get_injector_param()
            Case "livello"
                get_levels()
            Case "ecuparam"
                get_ecuparam()

            Case "acustico"
                get_sound()

            Case "canalizz"
                get_chann()

            Case "ridutt"
                get_reduc()

            Case "datinstall"
                get_fittingdata()

            Case "sens"
                GetSensor()

            Case "CPG"
                ' Each integrator page follows the same sequence: start the query, read the unit's
                ' table into its array, then match that array against files with the page's
                ' extension in Table_path and show the result in Label101.
                IntX.StartIntQuery("Reading GAS PRESS INT..", 8)
                LeggiIntegratore(IntX.iniettore_gas.TabellaCompensatorePressioneGas, array_IPG)

                Label101.Text = RiconosciIntegratore(Table_path, ".gpc", array_IPG)
                IntX.StopIntQuery()
                deseleziona_tab()

            Case "TempInt"

                IntX.StartIntQuery("Reading TEMP INT..", 8)
                LeggiIntegratore(IntX.iniettore_gas.TabellaIntegratoreTGAS, array_ITG)
                Label101.Text = RiconosciIntegratore(Table_path, ".gtc", array_ITG)
                IntX.StopIntQuery()

                deseleziona_tab()

            Case "MapInt"
                ' When the platform string matches and MatrixIntFlag is False, the table is
                ' rebuilt from the MatrixIntBK backup through the matrix form, not read from the
                ' unit; the grid is filled as 24 rows in mode "R" over -50..50.
                If IntX.platform = "Platform : oCtANe" And Not (MatrixIntFlag) Then
                    MatrixIntFrm.MatrixTrim1.IntMatrix = MatrixIntBK
                    GetVectorsByMatrixInt()
                    AggiornaTabellaDaArrayARG(24, "R", -50, 50, "I", array_IMAP)
                    Label101.Text = RiconosciIntegratore(Table_path, ".mpc", array_IMAP)
                Else
                    IntX.StartIntQuery("Reading MAP INT..", 8)
                    LeggiIntegratore(IntX.iniettore_gas.TabellaIntegratoreMAP, array_IMAP)
                    Label101.Text = RiconosciIntegratore(Table_path, ".mpc", array_IMAP)
                    IntX.StopIntQuery()
                End If
                deseleziona_tab()

            Case "RPMInt"
                If IntX.platform = "Platform : oCtANe" And Not (MatrixIntFlag) Then
                    MatrixIntFrm.MatrixTrim1.IntMatrix = MatrixIntBK
                    GetVectorsByMatrixInt()
                    AggiornaTabellaDaArrayARG(24, "R", -50, 50, "I", array_IRPM)
                    IntX.LeggiPSIRPM()
                    Label101.Text = RiconosciIntegratore(Table_path, ".rpmc", array_IRPM)
                Else
                    IntX.StartIntQuery("Reading RPM INT..", 8)
                    LeggiIntegratore(IntX.iniettore_gas.TabellaIntegratoreRPM, array_IRPM)
                    IntX.LeggiPSIRPM()
                    Label101.Text = RiconosciIntegratore(Table_path, ".rpmc", array_IRPM)
                End If
                deseleziona_tab()
                ' dopo aver letto la tabella si aggiorna il PSIRPM
                Try
                    ' A stored value below 11 is shown inverted, for example 3 gives 8 with irpmen
                    ' checked; 11 or more shows 0 with irpmen unchecked. Any exception while
                    ' reading it leaves the controls unchanged.
                    Dim i_psi As Integer = IntX.iniettore_gas.PSIRPM.valore
                    If i_psi < 11 Then
                        psirpm.Text = 11 - i_psi
                        irpmen.Checked = True
                    Else
                        psirpm.Minimum = 0
                        psirpm.Text = 0
                        irpmen.Checked = False
                    End If
                Catch
                End Try
                ' The query is stopped after the PSIRPM controls are updated, so the RPM table and
                ' PSIRPM are read in one query session.
                IntX.StopIntQuery()

        End Select

        ' AppSetup is handled after this point, so it runs with the previous mode back in place,
        ' not in "Idle".
        IntX.modalita = alm

        Select Case settarget

            Case "AppSetup"
                GetAppSetup()
        End Select


        Enabled = True

        Button1.Enabled = b0
        Button2.Enabled = b1
        load_frame.Visible = False

    End Sub


    ''' <summary>
    ''' Clears the selection left on the first 24 rows after a table load; the grid must have at
    ''' least 24 rows or Rows(i) throws.
    ''' </summary>
    Private Sub deseleziona_tab()
        Dim i As Int16
        For i = 0 To 23
            TabGrid.Rows(i).Selected = False
        Next i

    End Sub


    ''' <summary>
    ''' Refills the combo with the strings "1" to LENGHT and clears its text; a LENGHT of 0 leaves
    ''' it empty.
    ''' </summary>
    Public Sub COMBOINIT(ByVal COMBO As ComboBox, ByVal LENGHT As Byte)
        Dim Counter As Byte
        COMBO.Items.Clear()
        COMBO.Text = ""

        For Counter = 1 To LENGHT
            COMBO.Items.Add(Convert.ToString(Counter))
        Next Counter
    End Sub

    ''' <summary>
    ''' The combo is shown only while the check box is ticked.
    ''' </summary>
    Public Sub CheckToComboLink(ByVal combo As ComboBox, ByVal check As CheckBox)
        combo.Visible = check.Checked
    End Sub

    ''' <summary>
    ''' Each error list holds its count in element 0 and the codes in elements 1 to count, for
    ''' example a count of "2" shows elements 1 and 2.
    ''' </summary>
    Friend Sub CaricaCodiciErrore()

        Dim idx As Byte
        Dim errcor1, errcor2 As Byte
        Dim errfrz1 As Byte
        Dim msg As String()

        ' Without an RS232 connection no read is done, and the lists already held by IntX are
        ' shown.
        If IntX.rs232_connection = True Then IntX.LeggiCodiciErrore()
        lb.Items.Clear()
        ' The heading count comes from the first current list only, while codes from both current
        ' lists are listed under it.
        lb.Items.Add(Languages.GetWord("CurrentErrors") + " (" + (Val(IntX.ListaErroriCorrenti1(0))).ToString + ")")
        lb.Items.Add("")
        If Val(IntX.ListaErroriCorrenti1(0)) > 0 Then
            'visualizza
            For idx = 0 To Val(IntX.ListaErroriCorrenti1(0)) - 1
                lb.Items.Add(IntX.ListaErroriCorrenti1(idx + 1))
            Next
        End If
        If Val(IntX.ListaErroriCorrenti2(0)) > 0 Then
            'visualizza
            For idx = 0 To Val(IntX.ListaErroriCorrenti2(0)) - 1
                lb.Items.Add(IntX.ListaErroriCorrenti2(idx + 1))
            Next
        End If

        lb.Items.Add("")

        lb.Items.Add(Languages.GetWord("FrozenErrors") + " (" + (Val(IntX.ListaErroriCongelati1(0))).ToString + ")")
        lb.Items.Add("")
        ' Only the first frozen list is shown.
        If IntX.ListaErroriCongelati1(0) > 0 Then
            'visualizza
            For idx = 0 To Val(IntX.ListaErroriCongelati1(0) - 1)
                lb.Items.Add(IntX.ListaErroriCongelati1(idx + 1))
            Next
        End If

        eplab1.Visible = True

        ' The label repeats the two counts as read, one per line.
        msg = New String() {Languages.GetWord("CurrentErrors"), " : ", IntX.ListaErroriCorrenti1(0), vbCrLf, Languages.GetWord("FrozenErrors"), " : ", IntX.ListaErroriCongelati1(0)}
        eplab1.Text = String.Concat(msg)
    End Sub

    ' aggiorna il valore di un array in byte a partire da una tabella
    ' ' modalità 'A' prevede la corrispondenza di un primo (impar) element
    ' ' modalità 'R' prevede l'accoppiamento sul primo msb=0 sul secondo=128
    Public Sub AggiornaArrayIDaTabella(ByVal arr As Object, ByVal Startadd As Integer, ByVal nrw As Integer, ByVal modalità As Char, ByVal vmin As Object, ByVal vmax As Object, ByVal Proporzionalita As String)
        ' Writes nrw grid rows into arr from Startadd on. With Proporzionalita "D" row i-1 goes to
        ' arr(Startadd+i-1); otherwise the rows are reversed, so with nrw 24 row 23 goes to
        ' arr(Startadd). Values are converted with Val and clamped to vmin..vmax.
        Dim i As Integer

        Dim prop As Integer

        Select Case modalità
            ' caso lineare
            Case "A"
                For i = 1 To nrw
                    Try
                        ' On the RPMInt page a cell holding "P" is stored as 255, not as a number;
                        ' the row checked follows the same direct or reversed order as the values.
                        If TabGrid.Rows(If(Proporzionalita = "D", i - 1, nrw - i)).Cells(0).Value.ToString = "P" And settarget = "RPMInt" Then
                            arr(Startadd + i - 1) = 255 'oos
                        Else
                            If Proporzionalita = "D" Then prop = Val(TabGrid.Rows(i - 1).Cells(0).Value) Else prop = Val(TabGrid.Rows(nrw - i).Cells(0).Value)
                            If prop > vmax Then prop = vmax
                            If prop < vmin Then prop = vmin
                            arr(Startadd + i - 1) = prop
                        End If
                    Catch
                        ' An empty cell makes ToString throw, so in mode "A" that element is left
                        ' unchanged unless the row holds "P".
                        If CStr(TabGrid.Rows(i - 1).Cells(0).Value) = "P" And settarget = "RPMInt" Then
                            arr(Startadd + i - 1) = 255 'oos
                        End If
                    End Try
                Next
                ' caso reverse
            Case "R"
                ' In mode "R" the "P" check always looks at row nrw-i, while the value row still
                ' follows Proporzionalita.
                For i = 1 To nrw
                    Try
                        If TabGrid.Rows(nrw - i).Cells(0).Value.ToString = "P" And settarget = "RPMInt" Then
                            arr(Startadd + i - 1) = 255 'oos
                        Else
                            If Proporzionalita = "D" Then prop = Val(TabGrid.Rows(i - 1).Cells(0).Value) Else prop = Val(TabGrid.Rows(nrw - i).Cells(0).Value)
                            If prop > vmax Then prop = vmax
                            If prop < vmin Then prop = vmin
                            ' Values are stored offset by 128, so with -50..50 the value 10
                            ' becomes 138 and -60 is clamped to -50, giving 78; a failed read
                            ' stores 128, which is zero.
                            arr(Startadd + i - 1) = 128 + prop
                        End If
                    Catch
                        ' lo mette a zero
                        arr(Startadd + i - 1) = 128
                    End Try
                Next
        End Select
    End Sub

    ' aggiorna array in byte senza indirizzo su ottante else in caso di errori
    Public Sub AggiornaArrayDaTabella(ByVal Startadd As Integer, ByVal nrw As Integer, ByVal modalità As Char, ByVal vmin As Object, ByVal vmax As Object, ByVal Proporzionalita As String)
        ' Same conversion as AggiornaArrayIDaTabella, but the bytes go into the shared
        ' IntX.array_tabella.
        Dim i As Integer
        Dim prop As Integer

        Select Case modalità
            ' caso lineare
            Case "A"

                For i = 1 To nrw + 1
                    Try

                        ' Here the "P" check reads row nrw-i before the value, whatever
                        ' Proporzionalita is.
                        If settarget = "RPMInt" And TabGrid.Rows(nrw - i).Cells(0).Value.ToString = "P" Then
                            IntX.array_tabella(Startadd + i - 1) = 255
                        Else
                            If Proporzionalita = "D" Then prop = Val(TabGrid.Rows(i - 1).Cells(0).Value) Else prop = Val(TabGrid.Rows(nrw - i).Cells(0).Value)
                            If prop > vmax Then prop = vmax
                            If prop < vmin Then prop = vmin
                            IntX.array_tabella(Startadd + i - 1) = prop
                        End If
                    Catch
                        ' After an exception the value is read again, clamped and stored, and then
                        ' replaced with 255 if row i-1 holds "P" on the RPMInt page.
                        If Proporzionalita = "D" Then prop = Val(TabGrid.Rows(i - 1).Cells(0).Value) Else prop = Val(TabGrid.Rows(nrw - i).Cells(0).Value)
                        If prop > vmax Then prop = vmax
                        If prop < vmin Then prop = vmin
                        IntX.array_tabella(Startadd + i - 1) = prop

                        If CStr(TabGrid.Rows(i - 1).Cells(0).Value) = "P" And settarget = "RPMInt" Then
                            IntX.array_tabella(Startadd + i - 1) = 255
                        End If
                    End Try

                Next
                ' caso reverse
            Case "R"
                For i = 1 To nrw
                    Try

                        If TabGrid.Rows(nrw - i).Cells(0).Value.ToString = "P" And settarget = "RPMInt" Then
                            IntX.array_tabella(Startadd + i - 1) = 255
                        Else
                            If Proporzionalita = "D" Then prop = Val(TabGrid.Rows(i - 1).Cells(0).Value) Else prop = Val(TabGrid.Rows(nrw - i).Cells(0).Value)
                            If prop > vmax Then prop = vmax
                            If prop < vmin Then prop = vmin
                            ' Mode "R" uses the 128 offset here too, so a stored 128 means zero
                            ' and an empty cell falls back to 128.
                            IntX.array_tabella(Startadd + i - 1) = 128 + prop
                        End If
                    Catch
                        ' lo mette a zero
                        IntX.array_tabella(Startadd + i - 1) = 128
                    End Try
                Next
        End Select
    End Sub

End Class

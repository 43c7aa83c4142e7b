' Drives the real-time monitor window: a checkbox starts and stops live acquisition by switching
' IntX.modalita between "RealTime" and "Idle" together with Timer1, and the chart's series count
' is kept equal to the number of signals in CheckedListBox1. A second checkbox brackets a datalog
' session. Starting clears DatalogData and RECPOINT; stopping builds columns from the visible
' chart series and opens a save dialog whose FileOk handler exports the log as CSV or HTML. Label
' clicks that open other windows first stop the timer and set Idle, and ReactivateRTM restores
' live mode if the start checkbox is still checked.
Imports SysaVo.ChartFX

Partial Public Class RentaDex_RTMonitor
    Inherits System.Windows.Forms.Form

#Region "Chart Gestione eventi"

    ''' <summary>
    ''' Gives the chart one series per item in the signal list, refreshes series keys through
    ''' MonSerKeyItems, then redraws. Any exception is caught and ignored, so callers such as the
    ''' checkbox handlers never see it.
    ''' </summary>
    Public Sub CKLISTBOX_REFRESH()

        Try
            monitor_segnali.NSeries = CheckedListBox1.Items.Count
            MonSerKeyItems()
            monitor_segnali.Refresh()
        Catch
        End Try

    End Sub

#End Region

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        ' Preview prints the chart in landscape with its background drawn.
        monitor_segnali.Printer.DrawBackground = True
        monitor_segnali.Printer.Orientation = SysaVo.ChartFX.Orientation.Landscape
        monitor_segnali.Printer.PrintPreview()

    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        Call CKLISTBOX_REFRESH()
    End Sub


    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        ' The current mode and timer state are saved so they can be put back once the chart window
        ' has been shown.
        Dim modalita As String = IntX.modalita
        Dim enab As Boolean = Timer1.Enabled
        Timer1.Enabled = False
        'Fermiamo il datalogger
        IntX.modalita = "Idle"
        'Devo ricordare che da RTMonitor posso accedere solo alla mappa base
        tipo_grafico = "mappa_base"
        RentaDex_Chart.Show()
        Timer1.Enabled = enab
        IntX.modalita = modalita

    End Sub

    Private Sub CheckBox10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox10.CheckedChanged

        If CheckBox10.Checked = True Then

            If IntX.rs232_connection = True Then

                ' Start order: mark the link as busy, switch to RealTime, enable monitors, reset
                ' labels and chart, and only then enable Timer1.
                ComunicazioneImpegnata = True
                IntX.modalita = "RealTime"
                play = True
                Monitors(True)
                InitLabels()
                resetchart()
                aggiorna_interfaccia()
                Timer1.Enabled = True
                CheckBox10.Image = My.Resources.led_piccolo_verde
                CKLISTBOX_REFRESH()

            Else

                ' Without a serial connection the user is asked whether to connect. Answering No
                ' leaves acquisition stopped even though the box stays checked.
                Dim domanda As Boolean = MsgBox(Languages.GetWord("NoConnectionInitMsg"), MsgBoxStyle.YesNo, Languages.GetWord("NoConnectionInit")) = MsgBoxResult.Yes

                If domanda = True Then
                    'Avvio la connessione
                    RentaDex_Browser.ConnettiDisconnetti()

                    ComunicazioneImpegnata = True
                    IntX.modalita = "RealTime"
                    play = True
                    Monitors(True)
                    InitLabels()
                    resetchart()
                    aggiorna_interfaccia()
                    Timer1.Enabled = True
                    CheckBox10.Image = My.Resources.led_piccolo_verde

                End If

                ' If the connection is up after the prompt, RealTime mode and the timer are set
                ' again, repeating what the Yes branch already did.
                If IntX.rs232_connection = True Then

                    IntX.modalita = "RealTime"
                    Timer1.Enabled = True

                End If

            End If

        Else

            ' Unchecking stops everything: grey LED, Idle mode, monitors off, chart cleared, timer
            ' stopped and play cleared.
            CheckBox10.Image = My.Resources.led_piccolo_grigio
            IntX.modalita = "Idle"
            Monitors(False)

            resetchart()
            Timer1.Enabled = False
            play = False

        End If

        ' Runs in every branch, so the tools are refreshed whether acquisition started, was
        ' declined or stopped.
        ToolsRefreshSub()

    End Sub

    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click

        ' Live acquisition is halted before opening the chart and is not restarted here;
        ' ReactivateRTM does that.
        Timer1.Enabled = False
        IntX.modalita = "Idle"
        tipo_grafico = "mappa_base"
        RentaDex_Chart.Show()

    End Sub

    Private Sub Label10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label10.Click

        Timer1.Enabled = False
        IntX.modalita = "Idle"
        ' settarget tells RentaDex_Browser.setwinopen which window to open, here CPG.
        settarget = "CPG"
        RentaDex_Browser.setwinopen()

    End Sub

    Private Sub Label11_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label11.Click

        Timer1.Enabled = False
        IntX.modalita = "Idle"
        ' On the oCtANe platform with MatrixIntFlag set, the matrix form is shown directly instead
        ' of going through the browser with the MapInt target.
        If IntX.platform = "Platform : oCtANe" And MatrixIntFlag = True Then
            MatrixIntFrm.Show()
            MatrixIntFrm.BringToFront()
        Else
            settarget = "MapInt"
            RentaDex_Browser.setwinopen()
        End If

    End Sub

    Private Sub Label14_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label14.Click

        Timer1.Enabled = False
        IntX.modalita = "Idle"
        settarget = "TempInt"
        RentaDex_Browser.setwinopen()

    End Sub

    Private Sub CheckBox9_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox9.CheckedChanged

        ' Unchecked ends a recording. The signal list is unlocked and the table is rebuilt with
        ' Timestamp, Status and one column per visible series.
        If CheckBox9.Checked = False Then

            CheckedListBox1.Enabled = True

            K.Tables.Clear()
            K.Tables.Add(IntX.ECU.identita.valore + " " + Format(Now, "ddMMyyyy"))

            K.Tables(0).Columns.Add("Timestamp")
            K.Tables(0).Columns.Add("Status")

            Dim initialmonseries As Integer = 16

            ' Indices 0 to 16 cover 17 series on oCtANe, and 0 to 17 cover 18 on other platforms.
            ' Both the chart and the list must hold at least that many entries, or Series(i) or
            ' Items(i) throws.
            If IntX.platform <> "Platform : oCtANe" Then initialmonseries = 17

            Dim j As Integer = 0

            For i As Integer = 0 To initialmonseries Step 1

                If monitor_segnali.Series(i).Visible = True Then
                    K.Tables(0).Columns.Add(CheckedListBox1.Items(i))
                    j += 1
                End If

            Next i

            SaveFile.Filter = "CSV (*.csv)|*.csv|HTML (*.htm)|*.htm"
            ' The log folder is created when missing so the dialog can open in it.
            If Not System.IO.Directory.Exists(xlslog_path) Then MkDir(xlslog_path)
            SaveFile.InitialDirectory = xlslog_path
            SaveFile.FileName = IntX.ECU.identita.valore + "_Datalog_" + Format(Now, "ddMMyyyy") + "_" + Format(Now, "HHmmss")
            ' The export itself happens in SaveFile_FileOk, which fires only when the user
            ' confirms a file name.
            SaveFile.ShowDialog()

            CheckBox9.Image = My.Resources.led_piccolo_grigio

        Else

            CheckBox9.Image = My.Resources.led_piccolo_verde
            ' Checked starts a recording. RECPOINT restarts at zero, old samples are dropped and
            ' the signal list is locked so the set of columns cannot change mid-log.
            RECPOINT = 0
            DatalogData.Clear()
            CheckedListBox1.Enabled = False

        End If

    End Sub


    Public Sub Savexls(ByVal fname As String)

        Try
            ' The .xls extension is appended to fname, and any exception is reported to the user
            ' as an Excel error.
            RunExcelOutput(K, fname & ".xls")
        Catch
            MsgBox("Microsoft Excel error", MsgBoxStyle.Critical)
        End Try

    End Sub

    Public Sub RunExcelOutput(ByRef Dataset As DataSet, ByVal OutputFileName As String)

        Using MyData As DataSet = Dataset

            For CurrTable As Integer = 0 To MyData.Tables.Count - 1
                Dim CurrDataTable As DataTable = MyData.Tables(CurrTable)
                Try
                    For x As Integer = 1 To CurrDataTable.Columns.Count

                    Next
                    Console.WriteLine("Columns Added Starting Data Transfer (" & CurrDataTable.TableName.ToString & ") - " & OutputFileName & ".xls")
                    For i As Integer = 1 To CurrDataTable.Rows.Count
                        For j As Integer = 1 To CurrDataTable.Columns.Count
                        Next
                    Next
                Catch E As System.Runtime.InteropServices.COMException
                End Try
            Next
        End Using
    End Sub

    Private Sub Timer3_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call IntX.refreshdata2(True)
    End Sub

    Private Sub SaveFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFile.FileOk

        ' Series visibility is read again here, giving the export's header list in chart order;
        ' the same 16 or 17 upper bound applies.
        Dim num_dati_selezionati As Integer = 0

        Dim as_list As New ArrayList

        SaveFile.SupportMultiDottedExtensions = True

        Dim initialmonseries As Integer = 16
        If IntX.platform <> "Platform : oCtANe" Then initialmonseries = 17

        For i As Integer = 0 To initialmonseries Step 1
            If monitor_segnali.Series(i).Visible = True Then
                as_list.Add(CheckedListBox1.Items(i).ToString)
                num_dati_selezionati += 1
            End If
        Next i


        Dim F_name As String
        Dim Path_F As String

        ' FilterIndex is 1-based and follows the filter string set before ShowDialog: 1 is CSV, 2
        ' is HTML.
        Select Case SaveFile.FilterIndex
            Case 2
                Path_F = System.IO.Path.GetDirectoryName(SaveFile.FileName)
                ' The extension is added if absent, then the base name is taken and the extension
                ' added back, e.g. "run1" becomes "run1.htm".
                If Not Me.SaveFile.FileName.Contains(".htm") Then SaveFile.FileName = SaveFile.FileName & ".htm"
                F_name = System.IO.Path.GetFileNameWithoutExtension(SaveFile.FileName)
                ' The third argument is samples per second derived from the timer period, e.g. an
                ' Interval of 200 ms gives 1000 / 200 = 5. RECPOINT is passed as it stands after
                ' being reset to zero when recording started.
                Export_as_html(Path_F & "\" & F_name & ".htm", DatalogData, 1000 / Timer1.Interval, as_list, RECPOINT)
            Case 1
                Path_F = System.IO.Path.GetDirectoryName(SaveFile.FileName)
                If Not Me.SaveFile.FileName.Contains(".csv") Then SaveFile.FileName = SaveFile.FileName & ".csv"
                F_name = System.IO.Path.GetFileNameWithoutExtension(SaveFile.FileName)
                Export_as_csv(Path_F & "\" & F_name & ".csv", DatalogData, 1000 / Timer1.Interval, as_list, RECPOINT)
        End Select

    End Sub

    Private Sub Label17_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label17.Click

        Timer1.Enabled = False
        IntX.modalita = "Idle"
        settarget = "RPMInt"
        RentaDex_Browser.setwinopen()

    End Sub

    Public Sub ReactivateRTM()

        ' Only resumes when live monitoring is still checked; otherwise mode and timer stay as the
        ' label handlers left them.
        If CheckBox10.Checked Then
            Timer1.Enabled = True
            IntX.modalita = "RealTime"
        End If

    End Sub

    Private Sub barra_stato_PanelClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.StatusBarPanelClickEventArgs) Handles barra_stato.PanelClick

    End Sub

    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged

    End Sub

    Private Sub monitor_segnali_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles monitor_segnali.Load

    End Sub


    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub

    Private Sub load_frame_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles load_frame.Enter

    End Sub

End Class

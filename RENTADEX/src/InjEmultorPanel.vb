' Drives an injector-emulation panel that writes four byte signals to bank 3 of the device through
' IntX: on time, off time split into low and high bytes, and a MAP byte. Those values come from
' three track bars, moved by hand or by Timer1 replaying a CSV log. Open_csv_emu loads the log
' into RPM, TJ and MAP vectors whose element 0 holds the record count. RefPlayer copies one record
' into the track bars, and their ValueChanged events call update to transmit. get_chann and
' set_chann read and write the gas-injector channel masks shown in eight combo boxes, and Timer2
' polls petrol-injector presence bits into eight images. update, Button5 and GetInputStat share
' updatingflag to keep their exchanges apart.
Imports System.IO

Public Class InjEmultorPanel

    ''' <summary>
    ''' True while a loaded log is playing; only Button3 toggles it.
    ''' </summary>
    Private playerstat As Boolean = False
    ''' <summary>
    ''' Filled by Open_csv_emu; items 0, 1 and 2 are the RPM, TJ and MAP vectors, in that order.
    ''' </summary>
    Private DataBuff As New ArrayList
    Private ARRRPM As Array
    Private ARRTJ As Array
    Private ARRMAP As Array
    ''' <summary>
    ''' Index of the record on screen; it starts at 1 because element 0 of the RPM vector holds the
    ''' record count, not a sample.
    ''' </summary>
    Private RECCOUNTER As Integer = 1
    ''' <summary>
    ''' Addresses are assigned in Load; update and Button5_MouseDown write these four signals.
    ''' </summary>
    Private TONSIGN As New IntX.segnale, TOFFSIGNL As New IntX.segnale, TOFFSIGNH As New IntX.segnale, MAPSIGN As New IntX.segnale
    ''' <summary>
    ''' Set while a signal exchange is in progress; update waits on it, GetInputStat skips when it
    ''' is set.
    ''' </summary>
    Private updatingflag As Boolean = False

    ''' <summary>
    ''' The addresses are assigned before the track bars because a changed TrackBar value raises
    ''' ValueChanged, which calls update and writes to these signals.
    ''' </summary>
    Private Sub InjEmultorPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        TONSIGN.banco = 3
        TONSIGN.indirizzo = 89

        TOFFSIGNL.banco = 3
        TOFFSIGNL.indirizzo = 90

        TOFFSIGNH.banco = 3
        TOFFSIGNH.indirizzo = 91

        MAPSIGN.banco = 3
        MAPSIGN.indirizzo = 92
        TrackBar1.Value = 10
        TrackBar2.Value = 30
        get_chann()
    End Sub

    ''' <summary>
    ''' The counter advances after drawing, so the first tick shows record 1.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        RefPlayer()
        RECCOUNTER += 1
    End Sub

    Sub RefPlayer()
        ' Any failure here, such as arrays not loaded yet or a value outside a track bar's range,
        ' silently skips the rest of the refresh.
        Try
            Dim RPMpuls As Integer
            Dim Tjopen As Integer
            Dim MAPint As Integer
            ' ARRRPM(0) is the count n; samples live in 1 to n-1, so reaching n restarts at record
            ' 1.
            If RECCOUNTER = ARRRPM(0) Then
                RECCOUNTER = 1
            End If
            Tjopen = ARRTJ(RECCOUNTER)
            If Tjopen = 0 Then Tjopen = 1
            ' TJ is stored in tenths (file value ×10 in Open_csv_emu); update shows it back
            ' divided by 10 in Label4.
            TrackBar2.Value = Tjopen
            ' Hundreds of rpm, capped at 60: 3450 rpm gives 34.5, stored as 34 because Integer
            ' assignment rounds half to even. Label3 keeps the exact rpm, which update reads while
            ' playing.
            RPMpuls = ARRRPM(RECCOUNTER) / 100
            If RPMpuls > 60 Then RPMpuls = 60
            TrackBar1.Value = RPMpuls
            Label3.Text = ARRRPM(RECCOUNTER)
            ' MAP is stored ×100, so 1.05 in the file arrives here as 105.
            MAPint = ARRMAP(RECCOUNTER)
            If MAPint = 0 Then MAPint = 1
            If MAPint > 255 Then RPMpuls = 255
            TrackBar3.Value = MAPint

            TrackBar4.Value = RECCOUNTER
            ' The clock assumes ten records per second: record 25 shows 2.50 sec.
            Label2.Text = Format((RECCOUNTER / 10), "0.00") & " sec"
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Spins until no other exchange holds updatingflag, then holds it for the whole transmission
    ''' and releases it at the end.
    ''' </summary>
    Sub update()
        While updatingflag
        End While
        Dim NINJ As Integer
        Dim TON As Integer, TOFF As Integer
        Dim TOFFL As Integer, TOFFH As Integer
        Dim MAPPX As Integer
        updatingflag = True
        NINJ = Val(BCHEN.Text)
        If NINJ = 0 Then NINJ = 1
        ' The rpm comes from Label3, refreshed from TrackBar1 first while playback is stopped.
        If Timer1.Enabled = False Then
            Label3.Text = TrackBar1.Value * 100
        End If
        If Label3.Text > 0 Then
            ' Off time falls as rpm or injector count rise: 3000 rpm with 4 injectors gives
            ' 1200000 / 3000 = 400, then 400 / 4 = 100. With zero rpm the else branch sends off
            ' time 1 and on time 0.
            TOFF = (1200000 / Label3.Text) / NINJ
            TON = TrackBar2.Value
        Else
            TOFF = 1
            TON = 0
        End If
        Try

            TOFFL = (TOFF)
            ' Splits the off time into bytes, with 1 added to the high byte: 1000 gives high 3 + 1
            ' = 4 and low 1000 − 768 = 232; 100 gives high 1, low 100.
            TOFFH = Int(TOFFL / 256) + 1
            TOFFL = TOFFL - (Int(TOFFL / 256) * 256)

            ' Falls as TrackBar3 rises: 100 gives 256 + 0 − 100 + 5 = 161; 1 gives 269.9, rounded
            ' to 270 and clamped to 255.
            MAPPX = (256 + ((100 - TrackBar3.Value) / 10) - TrackBar3.Value + 5)
            If (MAPPX) > 255 Then MAPPX = 255
            If MAPPX < 0 Then MAPPX = 0
            ' The queue is cleared first so only these four writes go out in the single quick
            ' transmission.
            IntX.AzzeraListaSegnali()
            IntX.set_data(TONSIGN, TON, True, 1, 0, 1)

            IntX.set_data(TOFFSIGNL, TOFFL, True, 1, 0, 1)

            IntX.set_data(TOFFSIGNH, TOFFH, True, 1, 0, 1)

            IntX.set_data(MAPSIGN, MAPPX, True, 1, 0, 1)

            IntX.TrasmettiScrittureSegnaliQuick()
        Catch
        End Try
        Label4.Text = Format((TrackBar2.Value / 10), "0.0")
        ' MAP is shown in hundredths: 105 displays as 1.05.
        Label6.Text = Format((TrackBar3.Value / 100), "0.00")

        updatingflag = False
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        set_chann()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        get_chann()
    End Sub

    ''' <summary>
    ''' Stopping resets playback to record 1. Button5 is enabled only while stopped, when the player
    ''' is not moving the track bars.
    ''' </summary>
    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        playerstat = Not playerstat
        If playerstat = False Then
            Button3.Image = My.Resources.Resources.triangolo_grande_verde
            Timer1.Enabled = False
            Button5.Enabled = True
            RECCOUNTER = 1
        Else
            Button3.Image = My.Resources.Resources.quadrato_grande_rosso
            Timer1.Enabled = True
            Button5.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Loading happens in OpenFile_FileOk, which runs only when the user confirms a file.
    ''' </summary>
    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        OpenFile.InitialDirectory = Variabili_applicazione.xlslog_path
        OpenFile.Filter = "DEC CSV File (*.csv)|*.csv"
        OpenFile.CheckPathExists = True
        OpenFile.ShowDialog()
    End Sub

    Private Sub TrackBar_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar1.ValueChanged, TrackBar2.ValueChanged, TrackBar3.ValueChanged
        update()

    End Sub

    Private Sub InjEmultorPanel_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Closing this panel ends the whole application. Application.Exit closes this window again
        ' (reason ApplicationExitCall); under Mono it has no guard against being re-entered from here.
        If e.CloseReason <> CloseReason.ApplicationExitCall Then Application.Exit()
    End Sub

    ''' <summary>
    ''' Seeks to the chosen record and draws it; if Timer1 is running, playback continues from
    ''' there.
    ''' </summary>
    Private Sub TrackBar4_Scroll(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TrackBar4.Scroll
        Try

            RECCOUNTER = TrackBar4.Value
            RefPlayer()
        Catch
        End Try

    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        Try


            ' Interval is 1000 / (speed × 10) ms: speed 1 gives 100 ms per record, matching
            ' RefPlayer's ten-per-second clock, and speed 2 gives 50 ms. A zero or non-numeric
            ' speed fails the conversion and the catch keeps the old interval.
            Timer1.Interval = 1000 / (Val(ComboBox1.Text) * 10)
        Catch
        End Try
    End Sub

    Private Sub OpenFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk
        Dim chanoi As Integer = 0
        Try
            ' Open_csv_emu returns Nothing on failure, so indexing DataBuff throws and chanoi
            ' stays 0, the record count read from element 0.
            DataBuff = Open_csv_emu(OpenFile.FileName)

            ARRRPM = DataBuff(0)
            chanoi = ARRRPM(0)
        Catch
            chanoi = 0
        End Try
        If chanoi > 0 Then
            Button3.Enabled = True
            Label1.Text = Path.GetFileName(OpenFile.FileName)
            TrackBar4.Enabled = True
            Try
                ARRTJ = DataBuff(1)
                ARRMAP = DataBuff(2)
                RECCOUNTER = 1
                ' The vectors have count + 1 elements, so the maximum equals the record count.
                TrackBar4.Maximum = ARRRPM.Length - 1
                TrackBar4.Value = 1
            Catch
            End Try
        Else
            Button3.Enabled = False
            Label1.Text = "No such file"
            TrackBar4.Enabled = False
        End If
    End Sub


    ''' <summary>
    ''' Returns three vectors of count + 1 elements: RPM as Short with the count in element 0, TJ
    ''' ×10 and MAP ×100 as Byte. It also fills DataloggerOutput's signal-name list and row buffer.
    ''' It returns Nothing if no header appears in the first 21 lines, or after showing the error
    ''' message.
    ''' </summary>
    Function Open_csv_emu(ByVal targetfile As String) As ArrayList
        Open_csv_emu = Nothing
        Dim tjindex As Integer
        Dim MAPindex As Integer
        Dim RPMindex As Integer = tjindex = MAPindex = 255
        Dim returnvalue As New ArrayList
        Dim sr As StreamReader
        Dim Line As String
        Dim trovvalue1 As Boolean = False
        Dim DATATMP() As Object
        Dim DATATMP1() As Object
        Dim br As Short
        Dim numSeg As Short
        Dim vettST() As Short
        Dim vettTJmim() As Byte
        Dim vettMAP() As Byte
        Try


            sr = New StreamReader(targetfile)
            Dim IND As Short = 0
            ' Reads at most 21 lines (IND 0 to 20) looking for the header.
            Do
                Line = sr.ReadLine()
                ' The count line has no trailing separator, so it is split before the cut below.
                If Line.Contains("Numero scansioni") Then
                    DATATMP1 = Line.Split(";")
                    DataloggerOutput.num_acq_da_csv = Trim(DATATMP1(1))
                End If
                ' Drops the last character of each line; an empty line or end of file throws here
                ' and leads to the error message.
                Line = Line.Remove(Line.Length - 1, 1)
                DATATMP = Line.Split(";")

                ' The header is the first line containing RPM anywhere in its text.
                If Line.Contains("RPM") Then
                    trovvalue1 = True
                    Exit Do
                End If

                IND = IND + 1
            Loop While IND <= 20

            If trovvalue1 = True Then 'numero totale segnali da CSV
                DATATMP = Line.Split(";")
                DataloggerOutput.lista_segnali_da_csv.Clear()
                ' Column 0 (the time) is skipped as a signal name.
                For IND = 1 To DATATMP.Length - 1

                    DataloggerOutput.lista_segnali_da_csv.Add(DATATMP(IND))
                    ' Names match case-insensitively; if a name repeats, the last such column
                    ' wins.
                    If DATATMP(IND).ToString.ToUpper = "RPM" Then
                        RPMindex = IND

                    End If

                    If DATATMP(IND).ToString.ToUpper = "APERTURA BENZINA" Then
                        tjindex = IND

                    End If
                    If DATATMP(IND).ToString.ToUpper = "MAP" Then
                        MAPindex = IND

                    End If
                Next
                ' Equals the header's column count minus the time column.
                numSeg = DataloggerOutput.lista_segnali_da_csv.Count

                DataloggerOutput.Buffer.Clear()
                ' ReDim n gives elements 0 to n. The loop below reads n − 1 rows into 1 to n − 1,
                ' so slot n stays 0, and RefPlayer wraps before reaching it.
                ReDim vettST(DataloggerOutput.num_acq_da_csv)
                ReDim vettTJmim(DataloggerOutput.num_acq_da_csv)
                ReDim vettMAP(DataloggerOutput.num_acq_da_csv)
                vettST(0) = DataloggerOutput.num_acq_da_csv
                For IND = 1 To DataloggerOutput.num_acq_da_csv - 1
                    Line = sr.ReadLine()
                    Line = Line.Remove(Line.Length - 1, 1)
                    DATATMP = Line.Split(";")

                    For br = 1 To numSeg
                        ' Shifts each row one place left to drop the time column. DATATMP(br) is
                        ' read before the next step overwrites it, so the values extracted below
                        ' come from the original column br.
                        DATATMP(br - 1) = DATATMP(br)

                        If br = RPMindex Then vettST(IND) = DATATMP(br)
                        ' The result must fit a Byte: TJ 12.5 becomes 125, and MAP 1.05 becomes
                        ' 105. TJ above 25.5, MAP above 2.55, or any negative value throws, and
                        ' the whole load fails with the message.
                        If br = tjindex Then vettTJmim(IND) = DATATMP(br) * 10
                        If br = MAPindex Then vettMAP(IND) = DATATMP(br) * 100
                    Next

                    ' Drops the last element, left over from the shift, so each buffered row lines
                    ' up with lista_segnali_da_csv.
                    ReDim Preserve DATATMP(numSeg - 1)

                    DataloggerOutput.Buffer.Add(DATATMP)
                    Line = ""
                Next
                sr.Close()
                returnvalue.Add(vettST)
                returnvalue.Add(vettTJmim)
                returnvalue.Add(vettMAP)
                Open_csv_emu = returnvalue

            End If

        Catch err As Exception
            ' Only reports the error; the function result stays Nothing.
            MessageBox.Show("incorrectfile", "Logger info", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try

    End Function

    ''' <summary>
    ''' Hides all 16 combo boxes and labels, then reads the ECU identity and channel setup with 100
    ''' ms pauses. It shows the first N combos filled with 1 to N and selects in each the channel
    ''' decoded from its gas-injector mask.
    ''' </summary>
    Sub get_chann()
        Dim matri As New ArrayList
        Dim matri1 As New ArrayList
        matri1.Add(BCHG1)
        matri1.Add(BCHG2)
        matri1.Add(BCHG3)
        matri1.Add(BCHG4)
        matri1.Add(BCHG5)
        matri1.Add(BCHG6)
        matri1.Add(BCHG7)
        matri1.Add(BCHG8)

        matri1.Add(LCHG1)
        matri1.Add(LCHG2)
        matri1.Add(LCHG3)
        matri1.Add(LCHG4)
        matri1.Add(LCHG5)
        matri1.Add(LCHG6)
        matri1.Add(LCHG7)
        matri1.Add(LCHG8)


        Matrici(matri, False)
        Matrici(matri1, False)

        RENTADEX.IntX.get_ecu_identity()
        RENTADEX.IntX.attendi(100)
        RENTADEX.IntX.LeggiSetupCanali()
        RENTADEX.IntX.attendi(100)
        ' Cleared first because SelectedText inserts at the selection; without this the count
        ' would be added to the old text.
        BCHEN.Text = ""
        Try
            ' Capped at 8 because there are only eight combo boxes; configured channels are then
            ' capped to the channel count.
            If RENTADEX.IntX.ECU.numero_canali.valore > 8 Then
                RENTADEX.IntX.ECU.numero_canali.valore = 8
            End If
        Catch
        End Try
        If RENTADEX.IntX.ECU.canali_impostati.valore > RENTADEX.IntX.ECU.numero_canali.valore Then RENTADEX.IntX.ECU.canali_impostati.valore = RENTADEX.IntX.ECU.numero_canali.valore
        BCHEN.SelectedText = RENTADEX.IntX.ECU.canali_impostati.valore
        If RENTADEX.IntX.ECU.canali_impostati.valore > 0 Then
            COMBOINIT(BCHG1, RENTADEX.IntX.ECU.canali_impostati.valore)
            BCHG1.Visible = True
            LCHG1.Visible = True
        End If
        If RENTADEX.IntX.ECU.canali_impostati.valore > 1 Then
            COMBOINIT(BCHG2, RENTADEX.IntX.ECU.canali_impostati.valore)
            BCHG2.Visible = True
            LCHG2.Visible = True
        End If
        If RENTADEX.IntX.ECU.canali_impostati.valore > 2 Then
            COMBOINIT(BCHG3, RENTADEX.IntX.ECU.canali_impostati.valore)
            BCHG3.Visible = True
            LCHG3.Visible = True
        End If
        If RENTADEX.IntX.ECU.canali_impostati.valore > 3 Then
            COMBOINIT(BCHG4, RENTADEX.IntX.ECU.canali_impostati.valore)
            BCHG4.Visible = True
            LCHG4.Visible = True
        End If
        If RENTADEX.IntX.ECU.canali_impostati.valore > 4 Then
            COMBOINIT(BCHG5, RENTADEX.IntX.ECU.canali_impostati.valore)
            BCHG5.Visible = True
            LCHG5.Visible = True
        End If
        If RENTADEX.IntX.ECU.canali_impostati.valore > 5 Then
            COMBOINIT(BCHG6, RENTADEX.IntX.ECU.canali_impostati.valore)
            BCHG6.Visible = True
            LCHG6.Visible = True
        End If
        If RENTADEX.IntX.ECU.canali_impostati.valore > 6 Then
            COMBOINIT(BCHG7, RENTADEX.IntX.ECU.canali_impostati.valore)
            BCHG7.Visible = True
            LCHG7.Visible = True
        End If
        If RENTADEX.IntX.ECU.canali_impostati.valore > 7 Then
            COMBOINIT(BCHG8, RENTADEX.IntX.ECU.canali_impostati.valore)
            BCHG8.Visible = True
            LCHG8.Visible = True
        End If
        BCHG1.Text = get_ch_number_gasb(RENTADEX.IntX.iniettore_gas.Canale1.valore, 1)
        BCHG2.Text = get_ch_number_gasb(RENTADEX.IntX.iniettore_gas.Canale2.valore, 1)
        BCHG3.Text = get_ch_number_gasb(RENTADEX.IntX.iniettore_gas.Canale3.valore, 1)
        BCHG4.Text = get_ch_number_gasb(RENTADEX.IntX.iniettore_gas.Canale4.valore, 1)
        BCHG5.Text = get_ch_number_gasb(RENTADEX.IntX.iniettore_gas.Canale5.valore, 1)
        BCHG6.Text = get_ch_number_gasb(RENTADEX.IntX.iniettore_gas.Canale6.valore, 1)
        BCHG7.Text = get_ch_number_gasb(RENTADEX.IntX.iniettore_gas.Canale7.valore, 1)
        BCHG8.Text = get_ch_number_gasb(RENTADEX.IntX.iniettore_gas.Canale8.valore, 1)

    End Sub

    ''' <summary>
    ''' Fills the items "1" to LENGHT; a length of 0 adds none. The text is emptied so get_chann's
    ''' later assignment sets the shown value.
    ''' </summary>
    Sub COMBOINIT(ByVal COMBO As ComboBox, ByVal LENGHT As Byte)
        Dim b As Byte
        COMBO.Items.Clear()
        COMBO.Text = ""

        For b = 1 To LENGHT
            COMBO.Items.Add(Convert.ToString(b))
        Next

    End Sub


    ''' <summary>
    ''' Sets Visible on each ComboBox, Label or Button in the list; other element types are ignored.
    ''' </summary>
    Sub Matrici(ByVal matrice As Object, ByVal visibilità As Boolean)
        Dim el

        For Each el In matrice
            If TypeOf el Is ComboBox Then
                Dim v_cmb As ComboBox = DirectCast(el, ComboBox)
                v_cmb.Visible = visibilità
            End If
            If TypeOf el Is Label Then
                Dim v_lbl As Label = DirectCast(el, Label)
                v_lbl.Visible = visibilità
            End If
            If TypeOf el Is Button Then
                Dim v_btn As Button = DirectCast(el, Button)
                v_btn.Visible = visibilità
            End If

        Next
    End Sub

    ''' <summary>
    ''' Returns the 1-based position of the highest set bit, scanning from 128 down: 4 gives 3, and
    ''' 40 (32 + 8) gives 6. Zero skips the loop and returns 0.
    ''' </summary>
    Function get_ch_number_gasb(ByVal value As Byte, ByVal ch As Byte) As Byte
        Dim QREF As Integer = 128
        Dim QIND As Byte = 8

        While value

            If value >= QREF Then
                value -= QREF
                Select Case QREF
                    Case 1
                        get_ch_number_gasb = 1

                        Exit Function
                    Case 2
                        get_ch_number_gasb = 2

                        Exit Function
                    Case 4
                        get_ch_number_gasb = 3

                        Exit Function
                    Case 8
                        get_ch_number_gasb = 4

                        Exit Function
                    Case 16
                        get_ch_number_gasb = 5

                        Exit Function
                    Case 32
                        get_ch_number_gasb = 6

                        Exit Function
                    Case 64
                        get_ch_number_gasb = 7

                        Exit Function
                    Case 128
                        get_ch_number_gasb = 8

                        Exit Function
                End Select
            End If
            QIND -= 1
            QREF = QREF / 2
        End While
    End Function
    ''' <summary>
    ''' Writes ch into every combo whose bit is set: 5 (1 + 4) sets BCHG1 and BCHG3. The loop ends
    ''' once all set bits are subtracted.
    ''' </summary>
    Sub get_ch_number_gas(ByVal value As Byte, ByVal ch As Byte)
        Dim QREF As Integer = 128
        Dim QIND As Byte = 8

        While value

            If value >= QREF Then
                value -= QREF
                Select Case QREF
                    Case 1
                        BCHG1.SelectedText = ch
                    Case 2
                        BCHG2.SelectedText = ch
                    Case 4
                        BCHG3.SelectedText = ch
                    Case 8
                        BCHG4.SelectedText = ch
                    Case 16
                        BCHG5.SelectedText = ch
                    Case 32
                        BCHG6.SelectedText = ch
                    Case 64
                        BCHG7.SelectedText = ch
                    Case 128
                        BCHG8.SelectedText = ch
                End Select
            End If
            QIND -= 1
            QREF = QREF / 2
        End While
    End Sub

    Sub get_ch_number_pet(ByVal value As Byte, ByVal ch As Byte)
        Try


            Dim QREF As Integer = 128
            Dim QIND As Byte = 8

            While value

                If value >= QREF Then
                    value -= QREF
                Else

                End If
                QIND -= 1
                QREF = QREF / 2
            End While
        Catch

        End Try
    End Sub


    ''' <summary>
    ''' Each combo's channel n becomes the one-bit mask 2^(n−1): "3" gives 4 and "8" gives 128. "X"
    ''' stores 255 \ 4, which is 63 by integer division. After writing and a 200 ms pause, get_chann
    ''' rereads the setup so the panel shows what the ECU reports.
    ''' </summary>
    Sub set_chann()
        If BCHG1.Text <> "X" Then
            RENTADEX.IntX.iniettore_gas.Canale1.valore = 2 ^ (Val(BCHG1.Text) - 1)
        Else
            RENTADEX.IntX.iniettore_gas.Canale1.valore = 255 \ 4
        End If
        If BCHG2.Text <> "X" Then
            RENTADEX.IntX.iniettore_gas.Canale2.valore = 2 ^ (Val(BCHG2.Text) - 1)
        Else
            RENTADEX.IntX.iniettore_gas.Canale2.valore = 255 \ 4
        End If
        If BCHG3.Text <> "X" Then
            RENTADEX.IntX.iniettore_gas.Canale3.valore = 2 ^ (Val(BCHG3.Text) - 1)
        Else
            RENTADEX.IntX.iniettore_gas.Canale3.valore = 255 \ 4
        End If
        If BCHG4.Text <> "X" Then
            RENTADEX.IntX.iniettore_gas.Canale4.valore = 2 ^ (Val(BCHG4.Text) - 1)
        Else
            RENTADEX.IntX.iniettore_gas.Canale4.valore = 255 \ 4
        End If
        If BCHG5.Text <> "X" Then
            RENTADEX.IntX.iniettore_gas.Canale5.valore = 2 ^ (Val(BCHG5.Text) - 1)
        Else
            RENTADEX.IntX.iniettore_gas.Canale5.valore = 255 \ 4
        End If
        If BCHG6.Text <> "X" Then
            RENTADEX.IntX.iniettore_gas.Canale6.valore = 2 ^ (Val(BCHG6.Text) - 1)
        Else
            RENTADEX.IntX.iniettore_gas.Canale6.valore = 255 \ 4
        End If
        If BCHG7.Text <> "X" Then
            RENTADEX.IntX.iniettore_gas.Canale7.valore = 2 ^ (Val(BCHG7.Text) - 1)
        Else
            RENTADEX.IntX.iniettore_gas.Canale7.valore = 255 \ 4
        End If
        If BCHG8.Text <> "X" Then
            RENTADEX.IntX.iniettore_gas.Canale8.valore = 2 ^ (Val(BCHG8.Text) - 1)
        Else
            RENTADEX.IntX.iniettore_gas.Canale8.valore = 255 \ 4
        End If

        RENTADEX.IntX.ScriviSetupCanali(BCHEN.Text)
        RENTADEX.IntX.attendi(200)
        get_chann()
        RENTADEX.IntX.comando_out = 55
    End Sub

    Function get_chsetgas(ByVal ch As Byte) As Byte
        get_chsetgas = 0
        ' Builds a mask of the combos showing ch: ch 2 on BCHG1 and BCHG3 gives 1 + 4 = 5. The
        ' empty-text test comes first because comparing "" with a number would try to convert the
        ' text and throw.
        If BCHG1.Text <> "" Then If BCHG1.Text = ch Then get_chsetgas += 2 ^ 0
        If BCHG2.Text <> "" Then If BCHG2.Text = ch Then get_chsetgas += 2 ^ 1
        If BCHG3.Text <> "" Then If BCHG3.Text = ch Then get_chsetgas += 2 ^ 2
        If BCHG4.Text <> "" Then If BCHG4.Text = ch Then get_chsetgas += 2 ^ 3
        If BCHG5.Text <> "" Then If BCHG5.Text = ch Then get_chsetgas += 2 ^ 4
        If BCHG6.Text <> "" Then If BCHG6.Text = ch Then get_chsetgas += 2 ^ 5
        If BCHG7.Text <> "" Then If BCHG7.Text = ch Then get_chsetgas += 2 ^ 6
        If BCHG8.Text <> "" Then If BCHG8.Text = ch Then get_chsetgas += 2 ^ 7
    End Function

    ''' <summary>
    ''' Reads the 1-based character 9 − i of the binary text of the presence value, so i = 0 reads
    ''' position 9 and i = 7 reads position 2; "1" shows the OK image. Only reg 0 is handled, and x
    ''' is late-bound, so it must expose BackgroundImage.
    ''' </summary>
    Sub getpinjstat(ByVal x As Object, ByVal i As Int16, ByVal reg As Int16)
        Select Case reg
            Case 0
                If Mid(RENTADEX.IntX.ToBinary(RENTADEX.IntX.iniettore_benzina.presenza.valore), 3 + (6 - i), 1) = 1 Then
                    x.backgroundimage = My.Resources.Resources.OK1
                Else
                    x.backgroundimage = My.Resources.grafica_bottoni.decline
                End If
        End Select

    End Sub

    Friend Sub StatoIniettoriBenzina()
        getpinjstat(p1, 0, 0)
        getpinjstat(p2, 1, 0)
        getpinjstat(p3, 2, 0)
        getpinjstat(p4, 3, 0)
        getpinjstat(p5, 4, 0)
        getpinjstat(p6, 5, 0)
        getpinjstat(p7, 6, 0)
        getpinjstat(p8, 7, 0)
    End Sub


    ''' <summary>
    ''' Does nothing while updatingflag is set, so a poll that lands during update is dropped and
    ''' the previous presence value stays on screen. RefreshTimer is paused for the exchange and
    ''' re-enabled afterwards.
    ''' </summary>
    Sub GetInputStat()
        If updatingflag = False Then
            updatingflag = True
            RENTADEX.IntX.recjump = True
            RENTADEX.IntX.Busy = True

            If RENTADEX.IntX.DebugMode Then Me.Visible = True
            RENTADEX.IntX.RefreshTimer.Enabled = False
            If RENTADEX.IntX.DebugMode Then Label1.Text = " - Reducer Settings Getting.."
            If RENTADEX.IntX.rs232_connection Then

                Me.Refresh()

                RENTADEX.IntX.commbusy = True 'disabilito recovery
                RENTADEX.IntX.AzzeraListaSegnali()
                RENTADEX.IntX.get_data(RENTADEX.IntX.iniettore_benzina.presenza, True, 1, 0, 1)
                RENTADEX.IntX.TrasmettiRichiesteSegnali()
                RENTADEX.IntX.commbusy = False 'abilito recovery
                ' After a 20 ms pause, the reply is taken from the receive buffer, which refreshes
                ' iniettore_benzina.presenza.
                RENTADEX.IntX.attendinoev(20)
                RENTADEX.IntX.RecuperoDatiDaBufferRX()
            End If
            If RENTADEX.IntX.DebugMode Then Me.Visible = False
            If RENTADEX.IntX.DebugMode Then Label1.Text = ""
            RENTADEX.IntX.RefreshTimer.Enabled = True

            RENTADEX.IntX.Busy = False

            updatingflag = False
        End If
    End Sub

    ''' <summary>
    ''' Reads before drawing so the images use the value just received.
    ''' </summary>
    Sub InputRef()
        GetInputStat()

        StatoIniettoriBenzina()
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        InputRef()

    End Sub

    Private Sub Button5_MouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseClick
        update()

    End Sub

    ''' <summary>
    ''' While the button is held, sends fixed values: on time 0, off-time bytes 232 and 3, MAP 20.
    ''' Releasing it raises MouseClick, whose update call resends the track-bar values. Unlike
    ''' update, this handler takes updatingflag without waiting for it.
    ''' </summary>
    Private Sub Button5_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseDown
        updatingflag = True
        RENTADEX.IntX.AzzeraListaSegnali()

        RENTADEX.IntX.set_data(TONSIGN, 0, True, 1, 0, 1)

        RENTADEX.IntX.set_data(TOFFSIGNL, 232, True, 1, 0, 1)

        RENTADEX.IntX.set_data(TOFFSIGNH, 3, True, 1, 0, 1)

        RENTADEX.IntX.set_data(MAPSIGN, 20, True, 1, 0, 1)

        RENTADEX.IntX.TrasmettiScrittureSegnaliQuick()
        updatingflag = False
    End Sub

    Private Sub Button5_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button5.MouseUp

    End Sub
End Class

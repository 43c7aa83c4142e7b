' Windows Forms code that moves ECU settings between the shared IntX object and this form's
' controls. Most setting groups come in get and set pairs. Each set method copies control values
' into IntX, calls the matching write routine and then calls its get partner. That call re-reads
' the ECU, so the form always ends up showing the device's stored values rather than what was
' typed. Numbers are scaled between display units and raw integers with fixed factors, and each
' set method applies the inverse of its get method's conversion.
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Annotation
Imports System.Drawing.Printing


Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    Friend Sub get_levels()
        Dim C, C1, C2, C3
        ' The ECU type must be known before the Select below picks two decimals for type 0 and one
        ' decimal otherwise.
        IntX.get_ecutype()

        IntX.attendinoev(50)
        IntX.LeggiSoglieLivello()
        ' Thresholds are stored multiplied by 1000, so a raw value of 2500 shows as "2.50" for
        ' type 0 and "2.5" for other types.
        C = array_levels(0) / 1000
        C1 = array_levels(1) / 1000
        C2 = array_levels(2) / 1000
        C3 = array_levels(3) / 1000

        Select Case IntX.ECU.ECU_type.valore
            Case 0 'EUROX
                Sliv1.Text = VB.Format(C, "0.00")
                Sliv2.Text = VB.Format(C1, "0.00")
                Sliv3.Text = VB.Format(C2, "0.00")
                Sliv4.Text = VB.Format(C3, "0.00")
                Labelsl1.Text = "1/4 > " & VB.Format(C, "0.00")
                Labelsl2.Text = "2/4 > " & VB.Format(C1, "0.00")
                Labelsl3.Text = "3/4 > " & VB.Format(C2, "0.00")
                Labelsl4.Text = "4/4 > " & VB.Format(C3, "0.00")
            Case Else
                Sliv1.Text = VB.Format(C, "0.0")
                Sliv2.Text = VB.Format(C1, "0.0")
                Sliv3.Text = VB.Format(C2, "0.0")
                Sliv4.Text = VB.Format(C3, "0.0")
                Labelsl1.Text = "1/4 > " & VB.Format(C, "0.0")
                Labelsl2.Text = "2/4 > " & VB.Format(C1, "0.0")
                Labelsl3.Text = "3/4 > " & VB.Format(C2, "0.0")
                Labelsl4.Text = "4/4 > " & VB.Format(C3, "0.0")
        End Select

        If IntX.platform = "Platform : oCtANe" Then
            Try
                ' The control shows 6 minus the stored speed, so a stored 2 shows as 4; set_levels
                ' applies the same 6-minus step to write it back. If the assignment throws, the
                ' control keeps its previous value.
                velox_sign.Value = CDec(6 - IntX.commutatore.levelspeed.valore)
            Catch
            End Try
        Else
            Try
                velox_sign.Value = CDec(6 - IntX.commutatore.levelspeed.valore)
            Catch
            End Try
        End If

        ' The two radio buttons always mirror SLPu100 as opposites, and AggiornaRpullup runs only
        ' after both are set.
        Centpu.Checked = IntX.commutatore.SLPu100
        Normpu.Checked = Not IntX.commutatore.SLPu100
        AggiornaRpullup()
        ComboSliv.SelectedIndex = -1
        ' The flag is True only while ComboSliv is rebuilt and given the detected sensor name, so
        ' code reading it in that window sees the change as coming from here and not from the
        ' user.
        slivcombochbypg = True
        Call check_signals()
        ComboSliv.Text = RiconosciSensore()
        slivcombochbypg = False
    End Sub
    Friend Sub set_levels()

        IntX.commutatore.SLPu100 = Centpu.Checked
        ' Every box must be non-empty and numeric before anything is written; otherwise a message
        ' box is shown and the ECU is untouched.
        If Sliv1.Text <> "" And Sliv2.Text <> "" And Sliv3.Text <> "" And Sliv4.Text <> "" Then
            If IsNumeric(Sliv1.Text) And IsNumeric(Sliv2.Text) And IsNumeric(Sliv3.Text) And IsNumeric(Sliv4.Text) Then

                ' A text of "2.5" becomes 2500, the inverse of the /1000 in get_levels.
                IntX.ScriviSoglieLivello(Val(Sliv1.Text * 1000), Val(Sliv2.Text * 1000), Val(Sliv3.Text * 1000), Val(Sliv4.Text * 1000), 6 - Val(velox_sign.Value))
                'scrive la parte comune dei parametri nella ecu
                IntX.send_comm(55) 'inserita su 5.1.5
                ' Re-reading replaces the typed text with the values the ECU actually stored.
                Call get_levels()
            Else
                MsgBox("Non tutti i parametri inseriti sono corretti,verificarne la correttezza", 0, "Input Error")
            End If
        Else
            MsgBox("Non tutti i parametri richiesti sono stati inseriti,verificarne la presenza", 0, "Input Error")
        End If

    End Sub
    Friend Sub check_signals()
        Dim file() As String
        Dim dataregbyte As Integer
        Dim i As Integer
        Dim dataregpath As String = Variabili_applicazione.path_sliv
        ComboSliv.Items.Clear()

        Try
            ' Directory creation is attempted only if the first listing throws; the Finally block
            ' then lists again.
            file = System.IO.Directory.GetFiles(dataregpath, "*.dls")
        Catch
            VB.FileSystem.MkDir(path_sliv)
        Finally
            file = System.IO.Directory.GetFiles(dataregpath, "*.dls")
            Dim x As String

            ' Each name loses the directory prefix and the four-character ".dls" suffix. With a
            ' path of "C:\sl\" (length 6), "C:\sl\abc.dls" (length 13) gives Mid(x, 7, 3), which
            ' is "abc".
            i = Len(dataregpath)
            For Each x In file
                dataregbyte = Len(x)
                ComboSliv.Items.Add(VB.Mid(x, i + 1, dataregbyte - (i + 4)))
            Next
        End Try
    End Sub

    Friend Sub get_comm_param()
        Dim param As Integer

        IntX.LeggiSetupCommutatore()

        If IntX.commutatore.TestTempCommutaz Then
            Tcomm_f.Checked = True
            tcomm.Text = IntX.commutatore.tcomm.valore
            Labeltmin4gas.Text = ">" & IntX.commutatore.tcomm.valore & IntX.commutatore.tcomm.unita
        Else
            Labeltmin4gas.Text = "<>" & IntX.commutatore.tcomm.unita
            Tcomm_f.Checked = False
        End If
        If IntX.commutatore.TestTempCongelamento Then
            tacomm_f.Checked = True
            tacomm.Text = IntX.commutatore.tacomm.valore
            Labeltmin.Text = "<" & IntX.commutatore.tacomm.valore & IntX.commutatore.tacomm.unita
        Else
            Labeltmin.Text = "<>" & IntX.commutatore.tacomm.unita
            tacomm_f.Checked = False
        End If

        If IntX.commutatore.TestPressCommutazAcc Then
            pcommup_f.Checked = True
            ' Pressures are stored in hundredths, so a raw 150 shows as 1.5.
            pcommup.Text = IntX.commutatore.pcommup.valore / 100
            labelmapgas.Text = "Map >" & IntX.commutatore.pcommup.valore / 100 & IntX.commutatore.pcommup.unita
        Else
            pcommup_f.Checked = False
            labelmapgas.Text = "Map <>" & IntX.commutatore.pcommup.unita
        End If
        If IntX.commutatore.TestPressCommutazDec Then
            pcommdo_f.Checked = True
            pcommdo.Text = IntX.commutatore.pcommdo.valore / 100
            ' labelmapgas shows whichever of the accel and decel tests is set; with neither, "<>".
            labelmapgas.Text = "Map <" & IntX.commutatore.pcommdo.valore / 100 & IntX.commutatore.pcommup.unita
        Else
            pcommdo_f.Checked = False
            ' The "<>" text is written only when the accel test is also off, so an accel label set
            ' above is not overwritten.
            If Not IntX.commutatore.TestPressCommutazAcc Then labelmapgas.Text = "Map <>" & IntX.commutatore.pcommup.unita
        End If
        If IntX.commutatore.TestPressAutoCommutaz Then
            param = IntX.commutatore.lowpcomm.valore
            acommpress_f.Checked = True
            ' The stored value is an offset from 128. A raw 28 shows as (128 - 28) / 100, which is
            ' 1; set_comm_param reverses this at the pmingasintero step.
            pmingas.Text = Convert.ToString((128 - param) / 100)
            labelpmin.Text = "<" & (128 - IntX.commutatore.lowpcomm.valore) / 100 & IntX.commutatore.lowpcomm.unita
        Else
            labelpmin.Text = "<>" & IntX.commutatore.lowpcomm.unita
            acommpress_f.Checked = False
        End If
        ComboF1.Text = "-"
        ComboF2.Text = "-"
        ComboF3.Text = "-"
        ComboF4.Text = "-"
        ' F values are stored as tenths plus one, so a raw 31 shows as 3.
        ComboF1.Text = (IntX.commutatore.F1.valore - 1) / 10
        ComboF2.Text = (IntX.commutatore.F2.valore - 1) / 10
        ComboF3.Text = (IntX.commutatore.F3.valore - 1) / 10
        ComboF4.Text = (IntX.commutatore.F4.valore - 1) / 10
        CheckBox15.Checked = IntX.commutatore.PressComContr
    End Sub
    Friend Sub set_comm_param()
        Dim Comp As Short
        Dim tcom As Short
        Dim tcomp As Short
        Dim pmingasintero As Short
        Dim F1simb, F2simb, F3simb, F4simb As Byte
        Try

            If pmingas.Text = "" Then
                ' An empty pmingas gets item 1 selected, so the multiplication computing
                ' pmingasintero has a number to work on.
                pmingas.SelectedIndex = 1
            End If

            tcom = Val(tcomm.Text)
            tcomp = Val(tacomm.Text)
            ' This is the inverse of get_comm_param: a text of "1" gives 128 - 100 = 28.
            pmingasintero = (128 - pmingas.Text * 100) / 1
            Try
                ' A Byte holds 0 to 255, so non-numeric text or a product outside that range
                ' throws. The fallback is 1, which is sent as 2 and reads back as 0.1.
                F1simb = ComboF1.Text * 10
            Catch
                F1simb = 1
            End Try
            Try
                F2simb = ComboF2.Text * 10
            Catch
                F2simb = 1
            End Try
            Try
                F3simb = ComboF3.Text * 10
            Catch
                F3simb = 1
            End Try
            Try
                F4simb = ComboF4.Text * 10
            Catch
                F4simb = 1
            End Try


            ' With the "Frontgas" version, the automatic pressure test is forced on whatever the
            ' user chose.
            If Variabili_applicazione.VarApp.versione = "Frontgas" Then acommpress_f.Checked = True

            If Tcomm_f.Checked = True Then IntX.commutatore.TestTempCommutaz = True Else IntX.commutatore.TestTempCommutaz = False
            If tacomm_f.Checked = True Then IntX.commutatore.TestTempCongelamento = True Else IntX.commutatore.TestTempCongelamento = False

            ' Comp carries a single pressure. If both tests are checked, the decel value on the
            ' next line overwrites the accel one; if neither is checked, Comp stays 0.
            If pcommup_f.Checked = True Then IntX.commutatore.TestPressCommutazAcc = True : Comp = pcommup.Text * 100 Else IntX.commutatore.TestPressCommutazAcc = False
            If pcommdo_f.Checked = True Then IntX.commutatore.TestPressCommutazDec = True : Comp = pcommdo.Text * 100 Else IntX.commutatore.TestPressCommutazDec = False
            If acommpress_f.Checked = True Then IntX.commutatore.TestPressAutoCommutaz = True Else IntX.commutatore.TestPressAutoCommutaz = False
            IntX.commutatore.PressComContr = CheckBox15.Checked
            'scrive la parte comune dei parametri nella ecu
            IntX.ScriviSetupCommutatore(Val(tcom), Val(tcomp), Val(Comp), Val(pmingasintero), F1simb + 1, F2simb + 1, F3simb + 1, F4simb + 1)
            IntX.send_comm(55) 'inserita su 5.1.5
            Call get_comm_param()
        Catch
            MsgBox("Errore Generico", MsgBoxStyle.Critical)
        End Try
    End Sub

    Friend Sub aggiorna_set_commutat()
        If Tcomm_f.Checked = True Then
            tcomm.Visible = True
            tempunit1.Visible = True
        Else
            tcomm.Visible = False
            tempunit1.Visible = False
        End If
        If tacomm_f.Checked = True Then
            tacomm.Visible = True
            tempunit2.Visible = True
        Else
            tacomm.Visible = False
            tempunit2.Visible = False
        End If
        If pcommup_f.Checked = True Then
            pcommup.Visible = True
            pressunit1.Visible = True
            ' Checking a test box resets its combo to item 1, replacing any earlier value.
            ' Unchecking it sets the text to 0, so set_comm_param reads 0 for hidden fields.
            pcommup.SelectedIndex = 1
        Else
            pcommup.Visible = False
            pressunit1.Visible = False
            pcommup.Text = 0
        End If
        If pcommdo_f.Checked = True Then
            pressunit2.Visible = True
            pcommdo.Visible = True
            pcommdo.SelectedIndex = 1

        Else
            pcommdo.Visible = False
            pressunit2.Visible = False
            pcommdo.Text = 0
        End If
        If (acommpress_f.Checked = True) Then
            pmingas.Visible = True
            pressunit3.Visible = True
        Else
            pmingas.Visible = False
            pressunit3.Visible = False
            pmingas.Text = 0
            pmingas.SelectedIndex = 1
        End If

    End Sub

    Friend Sub set_ecuparam()
        ' The form stays disabled while the ECU is written, so no further input arrives
        ' mid-exchange.
        Me.Enabled = False
        IntX.ECU.identita.valore = TextBox1.Text
        IntX.ECU.datacollaudo.valore = TextBox2.Text
        IntX.ECU.collaudatore.valore = TextBox3.Text
        IntX.ECU.versioneEE.valore = TextBox4.Text
        IntX.ECU.datainstallazione.valore = TextBox5.Text
        IntX.ECU.installatore.valore = TextBox6.Text
        IntX.set_ecuparam()
        Me.Enabled = True
        ' Re-reading shows the identity data as the ECU now holds it.
        Call get_ecuparam()
    End Sub

    Friend Sub get_ecuparam()
        Dim gg As Long
        Dim mm As Long
        Dim t1, t2 As Long
        Dim t3 As Long
        Dim pettcod4showP As Integer
        Dim pettcod4showG As Integer


        Me.Enabled = False
        IntX.get_ecu_identity()
        IntX.LeggiTimerVita()
        TextBox1.Text = IntX.ECU.identita.valore
        TextBox2.Text = IntX.ECU.datacollaudo.valore
        TextBox3.Text = IntX.ECU.collaudatore.valore
        TextBox4.Text = IntX.ECU.versioneEE.valore
        TextBox5.Text = IntX.ECU.datainstallazione.valore
        TextBox6.Text = IntX.ECU.installatore.valore

        eplab1.Text = IntX.ECU.identita.valore
        ' Dates are shown as three two-character groups joined by slashes, so "010203" becomes
        ' "01/02/03".
        eplab2.Text = Languages.GetWord("datacoll") & ": " & Mid(IntX.ECU.datacollaudo.valore, 1, 2) & "/" & Mid(IntX.ECU.datacollaudo.valore, 3, 2) & "/" & Mid(IntX.ECU.datacollaudo.valore, 5, 2)
        eplab3.Text = Languages.GetWord("collaudat") & ": " & IntX.ECU.collaudatore.valore
        eplab4.Text = Languages.GetWord("vers") & ": " & IntX.ECU.versioneEE.valore
        eplab5.Text = Languages.GetWord("fittdata") & ": " & Mid(IntX.ECU.datainstallazione.valore, 1, 2) & "/" & Mid(IntX.ECU.datainstallazione.valore, 3, 2) & "/" & Mid(IntX.ECU.datainstallazione.valore, 5, 2)
        eplab6.Text = Languages.GetWord("Fitter") & ": " & IntX.ECU.installatore.valore
        eplab7.Text = Languages.GetWord("PresChann") & IntX.ECU.numero_canali.valore & "  " & Languages.GetWord("ActChann") & IntX.ECU.canali_impostati.valore

        Try
            ' t1 is the total life time in seconds and t3 is the gas time in seconds; their
            ' difference is the petrol time.
            t1 = IntX.ECU.TimerVitaHou.valore * 3600 + IntX.ECU.TimerVitaMin.valore * 60 + IntX.ECU.TimerVitaSec.valore
            t3 = IntX.ECU.TimerVitaHouGas.valore * 3600 + IntX.ECU.TimerVitaMinGas.valore * 60 + IntX.ECU.TimerVitaSecGas.valore

            ' With t1 = 7384 and t3 = 3600, the difference is 3784 seconds. That gives gg = 1, mm
            ' = 63 - 60 = 3 and t2 = 3784 - 180 - 3600 = 4, shown as "1:03.04".
            gg = VB.Int((t1 - t3) / (3600))
            mm = VB.Int((t1 - t3) / (60)) - gg * 60
            t2 = t1 - t3 - mm * 60 - gg * 3600
            ' Continuing the example, the percentages are 3784 / 73.84 ≈ 51.2 → 51 and 3600 /
            ' 73.84 ≈ 48.75 → 49. Each result is rounded separately on conversion to Integer. If
            ' t1 is 0, the conversion throws, the Catch swallows it and eplab8 keeps its previous
            ' text.
            pettcod4showP = (t1 - t3) / (t1 / 100)
            pettcod4showG = t3 / (t1 / 100)
            eplab8.Text = "Boot : " & IntX.ECU.numero_pow_up.valore & " - Life Time : " & IntX.ECU.TimerVitaHou.valore & ":" & VB.Format(IntX.ECU.TimerVitaMin.valore, "00") & "." & VB.Format(IntX.ECU.TimerVitaSec.valore, "00") & vbCrLf & _
            "(Gas : " & IntX.ECU.TimerVitaHouGas.valore & ":" & VB.Format(IntX.ECU.TimerVitaMinGas.valore, "00") & "." & VB.Format(IntX.ECU.TimerVitaSecGas.valore, "00") & ") (Pet : " & gg & ":" & VB.Format(mm, "00") & "." & VB.Format(t2, "00") & ")" & vbCrLf & "(Pet:" & pettcod4showP & "% Gas" & pettcod4showG & "%)"
        Catch
        End Try
        Me.Enabled = True
        Me.Show()
    End Sub

    Public Sub get_fittingdata()

        Me.Enabled = False
        ' The identity read comes first because the date and installer labels below come from it;
        ' the fitting record is read afterwards.
        IntX.get_ecu_identity()
        eplab1.Text = IntX.ECU.identita.valore
        eplab2.Text = Languages.GetWord("fittdata") & ": " & Mid(IntX.ECU.datainstallazione.valore, 1, 2) & "/" & Mid(IntX.ECU.datainstallazione.valore, 3, 2) & "/" & Mid(IntX.ECU.datainstallazione.valore, 5, 2)
        eplab3.Text = Languages.GetWord("Fitter") & ": " & IntX.ECU.installatore.valore
        IntX.get_ecu_fittdata()
        TextBox7.Text = IntX.ECU.automobile.valore
        TextBox8.Text = IntX.ECU.targa.valore
        TextBox9.Text = IntX.ECU.sistemautilizz.valore
        TextBox10.Text = IntX.ECU.installatore.valore
        TextBox11.Text = IntX.ECU.datainstallazione.valore
        TextBox13.Text = IntX.ECU.note.valore
        Me.Enabled = True
        Me.Show()
    End Sub
    Public Sub set_fittingdata()
        Me.Enabled = False
        ' Only four fields are copied into IntX. Edits in TextBox10 and TextBox11 are not written
        ' and are overwritten by the re-read that follows.
        IntX.ECU.automobile.valore = TextBox7.Text
        IntX.ECU.targa.valore = TextBox8.Text
        IntX.ECU.sistemautilizz.valore = TextBox9.Text
        IntX.ECU.note.valore = TextBox13.Text
        IntX.set_ecu_fittdata()
        Me.Enabled = True
        Call get_fittingdata()
    End Sub

    ''' <summary>
    ''' Has the sender/EventArgs signature so it can be wired to a control event, and forwards to
    ''' the parameterless overload.
    ''' </summary>
    Public Sub AggiornaEventiAcustici(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call AggiornaEventiAcustici()
    End Sub

End Class

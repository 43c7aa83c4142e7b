' Part of a settings form. Closing resets the mode flags and the load flag, and help opens a
' document chosen by settarget. Combo changes reload definition files, ports are listed from the
' registry, and five combo selections are saved and restored through a small file. setwinstart is
' the entry sequence: it builds combos, refreshes text, lists ports, waits, then reads settings
' while the loading frame is shown. CUSTOMSETWRITE and CUSTOMSETLOAD share one layout of one
' character per combo, in the same fixed order.
Imports System.IO
Imports System.Threading
Imports Microsoft.Win32
Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    Private Sub I6PCS_Setwin_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub

    ''' <summary>
    ''' Clearing setwinload and the modes lets a later setwinstart begin from a known state. The
    ''' monitor's Timer1 is re-enabled only when its CheckBox10 is ticked.
    ''' </summary>
    Private Sub I6PCS_Setwin_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        CheckBox13.Checked = False
        Timer2.Enabled = False
        wizardmode = False
        EasySens = False
        setwinload = False
        If RentaDex_RTMonitor.CheckBox10.Checked Then
            RentaDex_RTMonitor.Timer1.Enabled = True
        End If
    End Sub

    Private Sub I6PCS_Setwin_HelpButtonClicked(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.HelpButtonClicked
        helphand()
    End Sub

    Private Sub Comboinj_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Comboinj.SelectedIndexChanged

        ' While ICBEventLocker is set, a selection change loads nothing, but the three fields
        ' below are still reset to white.
        If ICBEventLocker = False Then
            ' No separator is inserted here, unlike the ComboSliv path, so path_injtype must
            ' already end with one.
            OpenFile.FileName = path_injtype & "" & Comboinj.SelectedItem & ".dit"
            apriiniett()
        End If

        trop.BackColor = Color.White
        rmn.BackColor = Color.White
        rmx.BackColor = Color.White


    End Sub

    Private Sub ComboSliv_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ComboSliv.SelectedIndexChanged

        ' While slivcombochbypg is set, changing the selection loads no file at all.
        If slivcombochbypg Then
            Exit Sub
        End If
        OpenFile.FileName = path_sliv & "\" & ComboSliv.SelectedItem & ".dls"
        aprisl()
    End Sub

    Private Sub inj_PWM_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles inj_PWM.CheckedChanged
        FRQ.Enabled = inj_PWM.Checked
        DC.Enabled = inj_PWM.Checked
        TSU.Enabled = inj_PWM.Checked
        ' Unticking disables the three fields and zeroes them, so a disabled field always reads
        ' back as "0".
        If inj_PWM.Checked = False Then
            FRQ.Text = "0"
            DC.Text = "0"
            TSU.Text = "0"
        End If
    End Sub
    Sub helphand()
        ' Any target not listed falls through to document 1.
        Select Case settarget
            Case "ridutt"
                RentaDex_Browser.OpenPDFfile(6)
            Case "ginj"
                RentaDex_Browser.OpenPDFfile(5)
            Case "comm"
                RentaDex_Browser.OpenPDFfile(4)
            Case "firmware"
                RentaDex_Browser.OpenPDFfile(15)
            Case "canalizz"
                RentaDex_Browser.OpenPDFfile(2)
            Case "livello"
                RentaDex_Browser.OpenPDFfile(10)

            Case Else
                RentaDex_Browser.OpenPDFfile(1)
        End Select
    End Sub

    Sub RicercaPorteFU()

        Try


            Dim porta_letta As String
            Dim appsub As Microsoft.Win32.RegistryKey
            Dim n As Integer
            ' The key is opened read-only. If it is absent, appsub is Nothing, the next access
            ' throws, and the empty Catch leaves the list holding only "AUTO".
            appsub = Registry.LocalMachine.OpenSubKey("HARDWARE\DEVICEMAP\SERIALCOMM", False)
            ComboBox2.Items.Clear()
            ComboBox2.Items.Add("AUTO")
            ComboBox2.SelectedIndex = 0
            Dim nstart As Integer = 0
            For n = nstart To appsub.ValueCount - 1 Step 1
                ' Dropping the first eight characters of the value name leaves the rest as the
                ' label shown in brackets.
                Dim z As String = Mid(appsub.GetValueNames.GetValue(n), 9)
                Dim porta As String = appsub.GetValue(appsub.GetValueNames.GetValue(n))
                ' The two characters after "COM" give the number: "COM12" yields 12, "COM3" yields
                ' 3, and text that isn't numeric yields 0.
                Dim ncom As Integer = Val(Mid(porta, 4, 2))
                ' Two-digit ports get three spaces and one-digit ports get five, so the bracketed
                ' labels line up.
                If ncom > 9 Then
                    porta_letta = "COM" & ncom & "   " & "(" & z & ")"
                Else
                    porta_letta = "COM" & ncom & "     " & "(" & z & ")"
                End If
                ComboBox2.Items.Add(porta_letta)

                ' Entry n here corresponds to combo item n+1, because "AUTO" occupies item 0.
                intx.listaporte(n) = ncom
            Next
            appsub.Close()
        Catch
        End Try


    End Sub
    Sub click_set_commutat(ByVal sender As Object, ByVal e As System.EventArgs) Handles tacomm_f.CheckedChanged, Tcomm_f.CheckedChanged, acommpress_f.CheckedChanged, pcommdo_f.CheckedChanged, pcommup_f.CheckedChanged

        ' Ticking one pressure direction unticks the other, so at most one stays checked. The
        ' untick re-enters this handler, and every pass ends in aggiorna_set_commutat.
        Select Case sender.name
            Case "pcommup_f"
                If pcommup_f.Checked Then
                    pcommdo_f.Checked = False
                End If
            Case "pcommdo_f"
                If pcommdo_f.Checked Then
                    pcommup_f.Checked = False
                End If
        End Select

        aggiorna_set_commutat()


    End Sub
    Sub setwinstart()
        Me.Icon = VarApp.Icon
        LogoBox.Image = VarApp.LogoProd.Image
        ' setwinload stays True after loading; only FormClosing clears it.
        load_frame.visible = True
        setwinload = True
        '*******creazione delle combo dei parametri
        inizializza_form_set()

        Languages.RefreshForm(Me, ToolTip1)

        'ricerca porte
        RicercaPorteFU()

        If wizardmode Then
            RentaDex_Wizard.Refresh()
        End If


        ' Without an RS232 connection the polling timer is stopped; with one, the code only waits
        ' before continuing.
        If IntX.rs232_connection = False Then
            CheckBox13.Checked = False
            Timer2.Enabled = False
        Else
            IntX.attendinoev(50)
        End If



        ' The form is repainted and given 200 before settings are read, while the loading frame is
        ' still visible.
        Me.Refresh()
        IntX.attendi(200)

        '*****init ui***
        leggi_impostazioni()

        load_frame.Visible = False
        Me.BringToFront()


    End Sub


    Private Sub Directorysetbutton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click, Directorysetbutton.Click

        FolderBrowserDialog1.ShowDialog()

    End Sub
    Sub setload()

        ' Tcomm's upper bound is the literal 80 rather than a named limit; both pressure combos
        ' pass 100 where the temperature combos pass 1.
        loadcombo(Tcomm, 80, Temp_comm_min, tempinterval, 1, False)
        loadcombo(tacomm, Temp_acomm_max, Temp_acomm_min, tempinterval, 1, False)

        loadcombo(pcommup, Press_comm_up_mx, Press_comm_up_mn, pressinterval, 100, False)
        loadcombo(pcommdo, Press_comm_do_mx, Press_comm_do_mn, pressinterval, 100, False)

    End Sub
    Sub CUSTOMSETLOAD()

        ' An error at any step jumps to the handler, keeping selections already assigned and
        ' skipping the rest.
        On Error GoTo correggi_errore

        Dim objReader As New System.IO.StreamReader(My.Application.Info.DirectoryPath & "\customset.dll")
        ' Read the entire file into a string. 
        Dim ottavino As String = objReader.ReadToEnd

        ' Character i of the file restores the selected index of the i-th combo, matching the
        ' order CUSTOMSETWRITE writes.
        Tcomm.SelectedIndex = intx.myasc(Mid(ottavino, 1, 1))
        tacomm.SelectedIndex = intx.myasc(Mid(ottavino, 2, 1))
        pcommup.SelectedIndex = intx.myasc(Mid(ottavino, 3, 1))
        pcommdo.SelectedIndex = intx.myasc(Mid(ottavino, 4, 1))
        pmingas.SelectedIndex = intx.myasc(Mid(ottavino, 5, 1))

        objReader.Close()
        objReader = Nothing

        Exit Sub

correggi_errore:
        If objReader IsNot Nothing Then objReader.Close()

    End Sub
    Sub CUSTOMSETWRITE()

        On Error GoTo correggi_errore

        ' All five characters are built before the file is opened, so an error while building
        ' leaves the existing file unchanged.
        Dim ottavino As String = ""

        ottavino = ottavino + Chr(Tcomm.SelectedIndex)
        ottavino = ottavino + Chr(tacomm.SelectedIndex)
        ottavino = ottavino + Chr(pcommup.SelectedIndex)
        ottavino = ottavino + Chr(pcommdo.SelectedIndex)
        ottavino = ottavino + Chr(pmingas.SelectedIndex)
        Dim objWriter2 As New System.IO.StreamWriter(My.Application.Info.DirectoryPath & "\customset.dll")


        ' WriteLine adds a line break after the five characters; the loader ignores it because it
        ' reads only positions 1 to 5.
        objWriter2.WriteLine(ottavino)

        objWriter2.Close()
        objWriter2 = Nothing

        Exit Sub

correggi_errore:

    End Sub

End Class

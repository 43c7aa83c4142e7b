' Polls CAN values through IntX on a timer and writes each enabled reading into a RichTextBox as
' fixed-width digits; a reading whose checkbox is cleared shows a dim placeholder of eights
' instead. Format_lbl overwrites the box character by character, so it depends on Disable having
' left text of the same width. Sending copies eight hex text boxes into IntX's transmit bytes
' before the frame write.
Partial Public Class RentaDex_CANInt
    Inherits System.Windows.Forms.Form
    Private Sub Send()
        Dim j(1) As String

        ' Each box is read as hex through the "&H" prefix, so "1F" gives 31. The bytes must be
        ' stored before CANTXMSETWR, which is passed only the pair from Id_Msk_Builder and the
        ' length.
        IntX.obd.CAN_TXBYTE0.valore = CLng("&H" & TextBox1.Text)
        IntX.obd.CAN_TXBYTE1.valore = CLng("&H" & TextBox2.Text)
        IntX.obd.CAN_TXBYTE2.valore = CLng("&H" & TextBox3.Text)
        IntX.obd.CAN_TXBYTE3.valore = CLng("&H" & TextBox4.Text)
        IntX.obd.CAN_TXBYTE4.valore = CLng("&H" & TextBox5.Text)
        IntX.obd.CAN_TXBYTE5.valore = CLng("&H" & TextBox6.Text)
        IntX.obd.CAN_TXBYTE6.valore = CLng("&H" & TextBox7.Text)
        IntX.obd.CAN_TXBYTE7.valore = CLng("&H" & TextBox8.Text)
        j = Id_Msk_Builder(Mask_dec_tx.Text)
        IntX.CANTXMSETWR(j(0), j(1), Cmb_len.Text)
    End Sub
    Private Sub Chb_timer_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Chb_timer.CheckedChanged
        ' Apply runs before send, and both handlers are called with Nothing as event args.
        Btn_send.Enabled = Not Chb_timer.Checked
        Call Btn_apply_Click(Me, Nothing)
        Call Btn_send_Click(Me, Nothing)
    End Sub
    Private Sub Cmb_freq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_freq.SelectedIndexChanged
        ' Timer.Interval is in milliseconds, and the text is converted to an integer. TextChanged
        ' handles the same conversion for typed values, and keeps the last interval while the
        ' text is not a number above 0.
        ContSend.Interval = Cmb_freq.Text
    End Sub
    Private Sub Cmb_freq_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_freq.TextChanged
        If IsNumeric(Cmb_freq.Text) AndAlso Cmb_freq.Text > 0 Then ContSend.Interval = Cmb_freq.Text
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox8.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox1.SelectedIndexChanged

        Dim d As System.Windows.Forms.ComboBox
        Dim str As String, nm As String
        d = sender
        str = d.Text
        nm = d.Name
        ' Only one combo in GroupBox3 may hold AH, BH, AL or BL at a time, so picking one clears
        ' it from the others. The cleared text is empty and is not one of the four, so no further
        ' clearing follows.
        If d.Text = "AH" Or d.Text = "BH" Or d.Text = "AL" Or d.Text = "BL" Then
            For Each c As Control In GroupBox3.Controls
                If TypeOf c Is ComboBox And c.Text = str And c.Name <> nm Then
                    c.Text = ""
                End If
            Next
        End If
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Call IntX.refreshdataCAN(True, 0)
        If Chb1.Checked = True Then
            Format_lbl(Lbl_RPM, IntX.obd.CAN_RPM.valore, 5, 0)
        Else
            Disable(Lbl_RPM, "88888")
        End If
        If Chb2.Checked = True Then
            Format_lbl(Lbl_temp, IntX.obd.CAN_TEMP.valore, 4, 0)
        Else
            Disable(Lbl_temp, "8888")
        End If
        If Chb3.Checked = True Then
            ' Load is scaled from 0-255 to percent: 255 gives 100.0 and 128 gives 50.2.
            Format_lbl(Lbl_carico, (IntX.obd.CAN_LOAD.valore * 100) / 255, 4, 1, True)
        Else
            Disable(Lbl_carico, "+8888.8")
        End If
        If Chb4.Checked = True Then
            Format_lbl(Lbl_conf, IntX.obd.CAN_CONF.valore, 4, 0)
        Else
            Disable(Lbl_conf, "8888")
        End If
        If Chb5.Checked = True Then
            ' Trimmers are centred on 128: 128 shows "+   0.0", and 0 gives -99.84, shown as "-
            ' 99.8".
            Format_lbl(Lbl_corr1_vel, 0.78 * (IntX.obd.CAN_TRIMMER_VEL1.valore - 128), 4, 1, True)
        Else
            Disable(Lbl_corr1_vel, "+8888.8")
        End If
        If Chb6.Checked = True Then
            Format_lbl(Lbl_corr1_len, 0.78 * (IntX.obd.CAN_TRIMMER_LEN1.valore - 128), 4, 1, True)
        Else
            Disable(Lbl_corr1_len, "+8888.8")
        End If
        If Chb7.Checked = True Then
            Format_lbl(Lbl_sys, IntX.obd.CAN_SYSTEM.valore, 4, 0)
        Else
            Disable(Lbl_sys, "8888")
        End If
        If Chb8.Checked = True Then
            Format_lbl(Lbl_vel, IntX.obd.CAN_SPEED.valore, 4, 0)
        Else
            Disable(Lbl_vel, "8888")
        End If

    End Sub
    Private Sub Disable(ByVal rtb As RichTextBox, ByVal txt As String)
        ' Placeholder widths match Format_lbl's output, such as "+8888.8" for four integer digits,
        ' one decimal and a sign, because Format_lbl writes into existing characters by position.
        rtb.ForeColor = Drawing.Color.FromArgb(255, 0, 110, 0)
        rtb.SelectAll()
        rtb.SelectedText = txt
        rtb.SelectionAlignment = HorizontalAlignment.Center
    End Sub
    Sub Format_lbl(ByVal lbl As RichTextBox, ByVal number As Decimal, ByVal len_part_int As Byte, ByVal len_part_dec As Byte, Optional ByVal sign As Boolean = False) '104.3456
        Dim s As String = ""
        Dim f As String = ""
        Dim tronc As String = ""
        Dim forma As String

        For ind As Byte = 1 To len_part_int
            s = s & "0"
        Next

        ' With widths 4 and 1 the pattern is "0000.0", so 12.3 becomes "0012.3". Invariant culture
        ' keeps the dot on any locale.
        If len_part_dec > 0 Then
            For ind As Byte = 1 To len_part_dec
                f = f & "0"
            Next
            forma = s & "." & f
            tronc = number.ToString(forma, Globalization.CultureInfo.InvariantCulture)
        Else
            tronc = number.ToString(s, Globalization.CultureInfo.InvariantCulture)
        End If
        ' Zero counts as positive. Adding "+" aligns tronc with the box positions: for 12.3,
        ' position 0 gets "+", positions 1-2 replace leading zeros with spaces (4 minus 2 digits),
        ' and 3-6 copy "12.3", giving "+  12.3".
        If (Math.Sign(number) = 1 Or Math.Sign(number) = 0) And sign Then
            tronc = "+" & tronc
            lbl.ForeColor = Drawing.Color.Lime
            lbl.Select(0, 1)
            lbl.SelectedText = "+"
            For ind As Byte = 1 To len_part_int - Len(Fix(number).ToString)
                lbl.Select(ind, 1)
                lbl.SelectedText = " "
            Next
            For ind As Byte = len_part_int - Len(Fix(number).ToString) + 1 To tronc.Length - 1
                lbl.Select(ind, 1)
                lbl.SelectedText = tronc(ind)
            Next
            lbl.SelectionAlignment = HorizontalAlignment.Center

        ElseIf Math.Sign(number) = -1 And sign Then
            lbl.ForeColor = Drawing.Color.Lime
            lbl.Select(0, 1)
            lbl.SelectedText = "-"
            For ind As Byte = 1 To len_part_int - Len(Fix(Math.Abs(number)).ToString)
                lbl.Select(ind, 1)
                lbl.SelectedText = " "
            Next
            For ind As Byte = len_part_int - Len(Fix(Math.Abs(number)).ToString) + 1 To tronc.Length - 1
                lbl.Select(ind, 1)
                lbl.SelectedText = tronc(ind)
            Next
            lbl.SelectionAlignment = HorizontalAlignment.Center
        Else

            ' Unsigned values start at position 0: 850 with five digits formats as "00850", and
            ' the box becomes "  850".
            lbl.ForeColor = Drawing.Color.Lime
            For ind As Integer = 0 To len_part_int - Len(Fix(number).ToString) - 1
                lbl.Select(ind, 1)
                lbl.SelectedText = " "
            Next
            For ind As Byte = len_part_int - Len(Fix(number).ToString) To tronc.Length - 1
                lbl.Select(ind, 1)
                lbl.SelectedText = tronc(ind)
            Next
            lbl.SelectionAlignment = HorizontalAlignment.Center
        End If
    End Sub
End Class

' Drives a CAN monitoring form. On each ContSend timer tick it refreshes data through IntX and
' writes each received byte, the received ID, the DLC and eight buffered IDs into labels as
' "decimal / 0xhex" text. It then derives the scaled values A and B by parsing that label text
' back. CAN IDs move between plain numbers and the two-byte form IntX reads and writes through
' Id_Msk_Builder and Id_Msk_Reader, which in effect shift the ID five bits left or right. Mask
' text boxes come in decimal/hex pairs that their LostFocus handlers keep in step after
' Check_format, and Load supplies the default texts every tick parses.
Partial Public Class RentaDex_CANInt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' IntX.refreshdataCAN is called first and only then are the IntX.obd values read, so the
    ''' labels show what that call leaves behind. The byte labels must be written before
    ''' ValueBuilder_Ref runs, because it parses their "decimal / 0xhex" text instead of reading
    ''' IntX.obd again.
    ''' </summary>
    Private Sub ContSend_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ContSend.Tick
        ' Cmb_len.Text is converted to Byte implicitly, so the tick relies on it holding a number,
        ' which Load sets to "8".
        Dim dlc As Byte = Cmb_len.Text
        ' With Chb_timer unchecked the length passed to refreshdataCAN is 0 whatever Cmb_len
        ' shows.
        If Chb_timer.Checked = False Then
            dlc = 0
        End If
        IntX.refreshdataCAN(True, dlc)
        Label1.Text = IntX.obd.CAN_RXBYTE0.valore & " / 0x" & Hex(IntX.obd.CAN_RXBYTE0.valore)
        Label2.Text = IntX.obd.CAN_RXBYTE1.valore & " / 0x" & Hex(IntX.obd.CAN_RXBYTE1.valore)
        Label3.Text = IntX.obd.CAN_RXBYTE2.valore & " / 0x" & Hex(IntX.obd.CAN_RXBYTE2.valore)
        Label4.Text = IntX.obd.CAN_RXBYTE3.valore & " / 0x" & Hex(IntX.obd.CAN_RXBYTE3.valore)
        Label5.Text = IntX.obd.CAN_RXBYTE4.valore & " / 0x" & Hex(IntX.obd.CAN_RXBYTE4.valore)
        Label6.Text = IntX.obd.CAN_RXBYTE5.valore & " / 0x" & Hex(IntX.obd.CAN_RXBYTE5.valore)
        Label7.Text = IntX.obd.CAN_RXBYTE6.valore & " / 0x" & Hex(IntX.obd.CAN_RXBYTE6.valore)
        Label8.Text = IntX.obd.CAN_RXBYTE7.valore & " / 0x" & Hex(IntX.obd.CAN_RXBYTE7.valore)
        ' The received ID bytes are decoded with Id_Msk_Reader and shown in both bases, for
        ' example "2024 / 0x7E8".
        Rx_mask.Text = Id_Msk_Reader(IntX.obd.CAN_RXID_L.valore, IntX.obd.CAN_RXID_H.valore) & " / 0x" & Hex(Id_Msk_Reader(IntX.obd.CAN_RXID_L.valore, IntX.obd.CAN_RXID_H.valore))
        ' Changing this text raises Lbl_len_TextChanged, so the byte columns are re-shown or
        ' hidden only when the received DLC differs from the previous one, not on every tick.
        Lbl_len.Text = IntX.obd.CAN_RXDLC.valore
        ValueBuilder_Ref()
        Msg_ID_Stk_Ref()
    End Sub

    ''' <summary>
    ''' For each of A and B, the combo box tagged "AH"/"AL" (or "BH"/"BL") picks which of Label1 to
    ''' Label8 supplies the high and low byte, and the number before "/" in that label is used. The
    ''' value is (H * 256 + L) * factor, and the offset text's first character then chooses +, -, /
    ''' or * with the rest as operand. A failure inside a Try blanks that value's outputs. Examples
    ''' are no combo box carrying the tag (index 0, so no Label0 is found), an empty offset box, or
    ''' a non-numeric factor.
    ''' </summary>
    Private Sub ValueBuilder_Ref()
        Dim dispA_dec As Double
        Dim dispA_L_hex As String
        Try
            dispA_L_hex = CType(GroupBox3.Controls.Item("Label" & GetComboBoxIndex("AH")), Label).Text
            Dim Val_H_A() As String = Split(dispA_L_hex, "/")
            Dim DispA_L_hex_str As String
            DispA_L_hex_str = CType(GroupBox3.Controls.Item("Label" & GetComboBoxIndex("AL")), Label).Text
            Dim Val_L_A() As String = Split(DispA_L_hex_str, "/")
            Dim OffsetA_Sign As Char = Mid(Txt_offsetA.Text, 1, 1)
            Dim OffsetA_Val As String = Mid(Txt_offsetA.Text, 2, Txt_offsetA.Text.Length - 1)
            ' An offset whose first character is none of the four operators leaves dispA_dec at 0,
            ' so the output reads "0 / 0x00".
            Select Case OffsetA_Sign
                Case "+"
                    ' Example: high label "3 / 0x3", low label "232 / 0xE8", factor 1 and offset
                    ' "+0" give (3 * 256 + 232) * 1 + 0 = 1000.
                    dispA_dec = ((CDbl(Val_H_A(0)) * 256) + CDbl(Val_L_A(0))) * CDbl(VBAcb.Text) + CDbl(OffsetA_Val)
                Case "-"
                    dispA_dec = ((CDbl(Val_H_A(0)) * 256) + CDbl(Val_L_A(0))) * CDbl(VBAcb.Text) - CDbl(OffsetA_Val)
                Case "/"
                    ' A zero divisor does not throw here because the arithmetic is Double and
                    ' yields infinity; the later Hex conversion is what fails into the Catch.
                    dispA_dec = ((CDbl(Val_H_A(0)) * 256) + CDbl(Val_L_A(0))) * CDbl(VBAcb.Text) / CDbl(OffsetA_Val)
                Case "*"
                    dispA_dec = ((CDbl(Val_H_A(0)) * 256) + CDbl(Val_L_A(0))) * CDbl(VBAcb.Text) * CDbl(OffsetA_Val)
            End Select
            Dim Disp_H_val As String
            Dim Disp_L_val As String
            ' The value is split back into a high part and a remainder below 256 for the hex text:
            ' 1000 gives Hex(3) = "3" and Hex(232) = "E8", shown as "1000 / 0x3E8".
            Disp_H_val = Hex(Int(dispA_dec / 256))
            Disp_L_val = Hex(dispA_dec - (Int(dispA_dec / 256) * 256))
            VBAlbl.Text = dispA_dec & " / 0x" & Disp_H_val & Disp_L_val
            dispA.Text = dispA_dec
        Catch
            VBAlbl.Text = ""
            dispA.Text = ""
        End Try
        ' B repeats A's computation with the "BH"/"BL" tags, VBBcb as factor and Txt_offsetB as
        ' offset, in its own Try so a failure in A does not stop B.
        Dim dispB_dec As Double
        Dim DispB_H_hex As String
        Try
            DispB_H_hex = CType(GroupBox3.Controls.Item("Label" & GetComboBoxIndex("BH")), Label).Text
            Dim Val_H_B() As String = Split(DispB_H_hex, "/")
            Dim DispB_L_hex_str As String
            DispB_L_hex_str = CType(GroupBox3.Controls.Item("Label" & GetComboBoxIndex("BL")), Label).Text
            Dim Val_L_B() As String = Split(DispB_L_hex_str, "/")
            Dim OffsetB_Sign As Char = Mid(Txt_offsetB.Text, 1, 1)
            Dim OffsetB_Val As String = Mid(Txt_offsetB.Text, 2, Txt_offsetB.Text.Length - 1)
            Select Case OffsetB_Sign
                Case "+"
                    dispB_dec = ((CDbl(Val_H_B(0)) * 256) + CDbl(Val_L_B(0))) * CDbl(VBBcb.Text) + CDbl(OffsetB_Val)
                Case "-"
                    dispB_dec = ((CDbl(Val_H_B(0)) * 256) + CDbl(Val_L_B(0))) * CDbl(VBBcb.Text) - CDbl(OffsetB_Val)
                Case "/"
                    dispB_dec = ((CDbl(Val_H_B(0)) * 256) + CDbl(Val_L_B(0))) * CDbl(VBBcb.Text) / CDbl(OffsetB_Val)
                Case "*"
                    dispB_dec = ((CDbl(Val_H_B(0)) * 256) + CDbl(Val_L_B(0))) * CDbl(VBBcb.Text) * CDbl(OffsetB_Val)
            End Select
            Dim DispB_H_val, DispB_L_val As String
            DispB_H_val = Hex(Int(dispB_dec / 256))
            DispB_L_val = Hex(dispB_dec - (Int(dispB_dec / 256) * 256))
            VBBlbl.Text = dispB_dec & " / 0x" & DispB_H_val & DispB_L_val
            dispB.Text = dispB_dec
        Catch
            VBBlbl.Text = ""
            dispB.Text = ""
        End Try
    End Sub

    ''' <summary>
    ''' The eight buffered IDs are shown in reverse order: buffer 7 goes to Label12 and buffer 0 to
    ''' Label19, each decoded with Id_Msk_Reader.
    ''' </summary>
    Private Sub Msg_ID_Stk_Ref()
        Label12.Text = Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L7.valore, IntX.obd.CAN_MSGIDBUFF_H7.valore) & " / 0x" & Hex(Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L7.valore, IntX.obd.CAN_MSGIDBUFF_H7.valore))
        Label13.Text = Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L6.valore, IntX.obd.CAN_MSGIDBUFF_H6.valore) & " / 0x" & Hex(Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L6.valore, IntX.obd.CAN_MSGIDBUFF_H6.valore))
        Label14.Text = Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L5.valore, IntX.obd.CAN_MSGIDBUFF_H5.valore) & " / 0x" & Hex(Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L5.valore, IntX.obd.CAN_MSGIDBUFF_H5.valore))
        Label15.Text = Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L4.valore, IntX.obd.CAN_MSGIDBUFF_H4.valore) & " / 0x" & Hex(Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L4.valore, IntX.obd.CAN_MSGIDBUFF_H4.valore))
        Label16.Text = Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L3.valore, IntX.obd.CAN_MSGIDBUFF_H3.valore) & " / 0x" & Hex(Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L3.valore, IntX.obd.CAN_MSGIDBUFF_H3.valore))
        Label17.Text = Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L2.valore, IntX.obd.CAN_MSGIDBUFF_H2.valore) & " / 0x" & Hex(Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L2.valore, IntX.obd.CAN_MSGIDBUFF_H2.valore))
        Label18.Text = Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L1.valore, IntX.obd.CAN_MSGIDBUFF_H1.valore) & " / 0x" & Hex(Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L1.valore, IntX.obd.CAN_MSGIDBUFF_H1.valore))
        Label19.Text = Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L0.valore, IntX.obd.CAN_MSGIDBUFF_H0.valore) & " / 0x" & Hex(Id_Msk_Reader(IntX.obd.CAN_MSGIDBUFF_L0.valore, IntX.obd.CAN_MSGIDBUFF_H0.valore))
    End Sub

    ''' <summary>
    ''' Returns n (1 to 8) of the first ComboboxN in GroupBox3 whose text equals VI. If two combo
    ''' boxes carry the same tag the lower number wins; if none matches, the Integer default 0 is
    ''' returned.
    ''' </summary>
    Private Function GetComboBoxIndex(ByVal VI As String) As Integer
        Dim Index As Integer
        For n = 1 To 8
            Dim VICmb = CType(GroupBox3.Controls.Item("Combobox" & n), ComboBox)
            If VICmb.Text = VI Then
                Index = n
                Exit For
            End If
        Next
        Return Index
    End Function

    ''' <summary>
    ''' Mask_dec_rx.Text is converted to Integer implicitly, so it must hold a whole number;
    ''' Id_Msk_Builder turns it into the two register values written through IntX.CANCONSETWR.
    ''' </summary>
    Private Sub Btn_apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_apply.Click
        Dim Id_msk_val(1) As String
        Id_msk_val = Id_Msk_Builder(Mask_dec_rx.Text)
        IntX.CANCONSETWR(Id_msk_val(0), Id_msk_val(1))
    End Sub

    ''' <summary>
    ''' Ticked enables the mask controls in GroupBox2 and sets CAN_MOD to "Filter". Unticked writes
    ''' 0, 0 as the mask (which Id_Msk_Reader reads back as ID 0), enables Msg_ID_stk and sets
    ''' CAN_MOD to "Analyzer".
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        If CheckBox1.Checked = True Then
            GroupBox2.Enabled = True
            CAN_MOD = "Filter"
        Else
            GroupBox2.Enabled = False
            IntX.CANCONSETWR(0, 0)
            Msg_ID_stk.Enabled = True
            CAN_MOD = "Analyzer"
        End If
    End Sub

    ''' <summary>
    ''' Returns True only for text acceptable in the given base and shows a warning box on bad text.
    ''' In "dec" mode empty text returns False silently. In "hex" mode empty text skips the digit
    ''' loop and returns True, which is why each caller also tests the length. Any other base
    ''' returns False.
    ''' </summary>
    Private Function Check_format(ByVal txt As TextBox, ByVal base As String) As Boolean
        Dim Good As Boolean
        Const Digit As String = "0123456789ABCDEFabcdef"
        Dim i As Byte
        Dim GoodToGo As Boolean = True
        If base = "dec" Then
            If txt.Text.Length > 0 Then
                If IsNumeric(txt.Text) = True Then
                    Good = True
                Else
                    MessageBox.Show("Formato non corretto per un numero in decimale!", "RentaDex_CANInt", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Good = False
                End If
            Else
            End If
        ElseIf base = "hex" Then
            ' Text that IsNumeric accepts as a hex number (with "&H" in front) skips the
            ' per-character hex digit check.
            If IsNumeric("&H" & txt.Text) = True Then
                Good = True
            Else
                If txt.Text.Length > 0 Then
                    ' The first character not in the hex digit list shows a single warning and
                    ' stops the loop, so "7G8" is rejected at "G".
                    For i = 0 To txt.Text.Length - 1
                        If Digit.Contains(txt.Text(i).ToString) = False Then
                            MessageBox.Show("Formato non corretto per un numero in esadecimale!", "RentaDex_CANInt", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                            GoodToGo = False
                            Exit For
                        End If
                    Next
                End If
                Good = GoodToGo
            End If
        Else
        End If
        Return Good
    End Function

    ''' <summary>
    ''' Keeps the last three hex digits of dec_val, multiplies them by 32 and splits the product
    ''' into bytes: the upper part goes to res(0) and the remainder below 256 to res(1), both as
    ''' decimal strings. Example: 2024 is "7E8"; "E8" is 232, and 232 * 32 = 7424, while 7 * 32 =
    ''' 224. The carry Int(7424 / 256) = 29 gives res(0) = 253 and res(1) = 0, which
    ''' Id_Msk_Reader(0, 253) turns back into 2024.
    ''' </summary>
    Private Function Id_Msk_Builder(ByVal dec_val As Integer) As String()
        Dim hex_val As String
        Dim res(1), ret(1) As String
        Dim ID_MSK_L, ID_MSK_H As String
        ' Right(..., 3) keeps only 12 bits, so values of 0x1000 or more lose their upper digits;
        ' up to 0x7FF res(0) stays within 0 to 255, while 0xFFF gives 511.
        hex_val = Microsoft.VisualBasic.Right("000" & Hex(dec_val), 3)
        ID_MSK_H = CLng("&H" & Mid(hex_val, 2, 2)) * 32
        ID_MSK_L = CLng("&H" & Mid(hex_val, 1, 1)) * 32
        ID_MSK_L = ID_MSK_L + Int(ID_MSK_H / 256)
        ID_MSK_H = ID_MSK_H - (Int(ID_MSK_H / 256) * 256)
        ret(0) = Hex(ID_MSK_L)
        ret(1) = Hex(ID_MSK_H)
        res(0) = ID_MSK_L
        res(1) = ID_MSK_H
        Return res
    End Function

    ''' <summary>
    ''' The inverse of Id_Msk_Builder: the ID is Id_Msk_H * 8 + Id_Msk_L \ 32, joined from its upper
    ''' and lower byte. Example: Id_Msk_L = 0 and Id_Msk_H = 253 give 7 * 256 + 232 = 2024 (0x7E8).
    ''' </summary>
    Private Function Id_Msk_Reader(ByVal Id_Msk_L As Integer, ByVal Id_Msk_H As Integer) As Integer
        Dim RXMsk_high_byte, RXMsk_low_byte As String
        RXMsk_high_byte = Hex(Id_Msk_H \ 32)
        ' The low byte takes Id_Msk_H's lower five bits shifted up by three plus Id_Msk_L's top
        ' three bits. The low five bits of Id_Msk_L are ignored, so Id_Msk_L values 0 and 31
        ' decode alike.
        RXMsk_low_byte = Hex((Id_Msk_H Mod 32) * 8 + Id_Msk_L \ 32)
        Return CLng("&H" & RXMsk_high_byte) * 256 + CLng("&H" & RXMsk_low_byte)
    End Function

    ''' <summary>
    ''' Reads the current CAN settings and shows the RX mask they hold, then fills the defaults that
    ''' ContSend_Tick and ValueBuilder_Ref parse (factor "1", offset "+0", length "8") and starts
    ''' the timer.
    ''' </summary>
    Private Sub RentaDex_CANInt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CAN_MOD = "Filter"
        IntX.CANCONSETRD()
        Mask_hex_rx.Text = Hex(Id_Msk_Reader(IntX.obd.CAN_RXFMSK_L.valore, IntX.obd.CAN_RXFMSK_H.valore))
        Mask_dec_rx.Text = Id_Msk_Reader(IntX.obd.CAN_RXFMSK_L.valore, IntX.obd.CAN_RXFMSK_H.valore)
        IntX.attendi(100)
        VBAcb.Text = "1"
        VBBcb.Text = "1"
        Cmb_freq.Text = "100"
        Cmb_len.Text = "8"
        Cmb_speed.Text = "500"
        Txt_offsetA.Text = "+0"
        Txt_offsetB.Text = "+0"
        ContSend.Enabled = True
        ' The mask just read is then replaced by 7E8 for RX and 7DF for TX. Setting Text does not
        ' raise LostFocus, so the handlers are called directly to fill the decimal boxes with 2024
        ' and 2015.
        Mask_hex_rx.Text = "7E8"
        Mask_hex_tx.Text = "7DF"
        Mask_hex_rx_LostFocus(Me, Nothing)
        Mask_hex_tx_LostFocus(Me, Nothing)
        ' Only RichTextBoxes placed directly on TabPage2 are centred; controls nested inside
        ' containers are not visited.
        For Each ctrl As Control In TabPage2.Controls
            If TypeOf (ctrl) Is RichTextBox Then
                Dim rich As RichTextBox = CType(ctrl, RichTextBox)
                rich.SelectionAlignment = HorizontalAlignment.Center
            End If
        Next
    End Sub
    ''' <summary>
    ''' Joins two bytes, e.g. Byte_L = 232 and Byte_H = 3 give 1000. The parameters are untyped, so
    ''' they arrive as Object and the arithmetic is resolved at run time.
    ''' </summary>
    Private Function Two_Bytes_val(ByVal Byte_L, ByVal Byte_H) As Integer
        Return Byte_H * 256 + Byte_L
    End Function
    ''' <summary>
    ''' Shows the byte label, value label and tag combo box for positions 1 up to the received DLC
    ''' and hides the rest up to 8. A DLC of 8 makes the second loop empty, and a DLC of 0 hides all
    ''' eight.
    ''' </summary>
    Private Sub Refresh_watch()
        Dim Cmb_box As ComboBox
        Dim Lbl_B As Label
        Dim Lbl_box As Label
        For i As Byte = 1 To Lbl_len.Text
            Lbl_B = CType(GroupBox3.Controls.Item("Lbl_B" & i), Label)
            Lbl_B.Visible = True
            Lbl_box = CType(GroupBox3.Controls.Item("Label" & i), Label)
            Lbl_box.Visible = True
            Cmb_box = CType(GroupBox3.Controls.Item("Combobox" & i), ComboBox)
            Cmb_box.Visible = True
        Next
        For i As Byte = Lbl_len.Text + 1 To 8
            Lbl_B = CType(GroupBox3.Controls.Item("Lbl_B" & i), Label)
            Lbl_B.Visible = False
            Lbl_box = CType(GroupBox3.Controls.Item("Label" & i), Label)
            Lbl_box.Visible = False
            Cmb_box = CType(GroupBox3.Controls.Item("Combobox" & i), ComboBox)
            Cmb_box.Visible = False
        Next
    End Sub
    Private Sub Lbl_len_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Lbl_len.TextChanged
        Refresh_watch()
    End Sub

    Private Sub Mask_dec_rx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mask_dec_rx.LostFocus
        ' And does not short-circuit, so Check_format runs and may warn before the length test;
        ' only non-empty valid decimal text is copied over, e.g. 2024 becomes 7E8.
        If Check_format(Mask_dec_rx, "dec") And Mask_dec_rx.Text.Length > 0 Then
            Mask_hex_rx.Text = Hex(Mask_dec_rx.Text)
        End If
    End Sub

    Private Sub Mask_hex_rx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mask_hex_rx.LostFocus
        ' The length test keeps empty text, which Check_format accepts in hex mode, away from
        ' CLng; valid text is copied back as decimal, e.g. 7E8 becomes 2024.
        If Check_format(Mask_hex_rx, "hex") And Mask_hex_rx.Text.Length > 0 Then
            Mask_dec_rx.Text = CLng("&H" & Mask_hex_rx.Text)
        End If
    End Sub

    Private Sub Cmb_len_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cmb_len.SelectedIndexChanged
        ComboHideShow(Cmb_len.SelectedIndex)
    End Sub

    Private Sub Mask_dec_tx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mask_dec_tx.LostFocus
        ' Same check and copy as the RX pair, for the TX mask boxes.
        If Check_format(Mask_dec_tx, "dec") And Mask_dec_tx.Text.Length > 0 Then
            Mask_hex_tx.Text = Hex(Mask_dec_tx.Text)
        End If
    End Sub

    Private Sub Mask_hex_tx_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mask_hex_tx.LostFocus
        ' Same as the RX hex handler: 7DF becomes 2015 in Mask_dec_tx.
        If Check_format(Mask_hex_tx, "hex") And Mask_hex_tx.Text.Length > 0 Then
            Mask_dec_tx.Text = CLng("&H" & Mask_hex_tx.Text)
        End If
    End Sub

    ''' <summary>
    ''' Hides all eight boxes, then shows TextBox1 through TextBox(n + 1), so index 2 shows three.
    ''' Any n above 6, or a SelectedIndex of -1, falls to Case Else and shows all eight.
    ''' </summary>
    Private Sub ComboHideShow(ByVal n As Integer)
        TextBox1.Visible = False
        TextBox2.Visible = False
        TextBox3.Visible = False
        TextBox4.Visible = False
        TextBox5.Visible = False
        TextBox6.Visible = False
        TextBox7.Visible = False
        TextBox8.Visible = False
        Select Case n
            Case 0
                TextBox1.Visible = True
            Case 1
                TextBox2.Visible = True
                TextBox1.Visible = True
            Case 2
                TextBox3.Visible = True
                TextBox2.Visible = True
                TextBox1.Visible = True
            Case 3
                TextBox4.Visible = True
                TextBox3.Visible = True
                TextBox2.Visible = True
                TextBox1.Visible = True
            Case 4
                TextBox5.Visible = True
                TextBox4.Visible = True
                TextBox3.Visible = True
                TextBox2.Visible = True
                TextBox1.Visible = True
            Case 5
                TextBox6.Visible = True
                TextBox5.Visible = True
                TextBox4.Visible = True
                TextBox3.Visible = True
                TextBox2.Visible = True
                TextBox1.Visible = True
            Case 6
                TextBox7.Visible = True
                TextBox6.Visible = True
                TextBox5.Visible = True
                TextBox4.Visible = True
                TextBox3.Visible = True
                TextBox2.Visible = True
                TextBox1.Visible = True
            Case Else
                TextBox8.Visible = True
                TextBox7.Visible = True
                TextBox6.Visible = True
                TextBox5.Visible = True
                TextBox4.Visible = True
                TextBox3.Visible = True
                TextBox2.Visible = True
                TextBox1.Visible = True
        End Select
    End Sub

    Private Sub Btn_send_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_send.Click
        Send()
    End Sub

End Class

' Modal input dialog that collects one value plus up to four numbers and returns them through
' public fields. Labels follow the visibility of their text boxes, and the first visible box gets
' focus. Typing is limited to digits, minus and the letter P. Enter parses every box into RetVal,
' x0, x1, y0 and y1 and closes with OK, while Esc closes with Cancel. Unless settarget is one of
' five excluded values, focusing TextBox2 to TextBox5 paints a corner of the selection in the
' Mappa grid on MatrixIntFrm red, and leaving the box restores it.
Imports VarApp.Variabili_applicazione
Public Class ParInputFrm
    ''' <summary>
    ''' These fields have no declared type, so they are Object. RetVal holds either the number
    ''' parsed from TextBox1 or the string "P", and the caller reads all five after an OK result.
    ''' </summary>
    Public RetVal = 0, x0 = 0, x1 = 0, y0 = 0, y1 = 0

    Private Sub ParInputFrm_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Every close passes through here and writes Cancel, including a close started from the
        ' KeyPress handler, so OK must be assigned afterwards.
        Me.DialogResult = DialogResult.Cancel
    End Sub

    Private Sub ParInputFrm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Labels copy their text box's visibility, so the caller hides a parameter by hiding only
        ' its TextBox before showing the form.
        Label2.Visible = TextBox2.Visible
        Label3.Visible = TextBox3.Visible
        Label4.Visible = TextBox4.Visible
        Label5.Visible = TextBox5.Visible

        If TextBox1.Visible Then
            TextBox1.Select()
        Else
            TextBox2.Select()
        End If
        ' The coordinates are zeroed at each load so a cancelled dialog does not expose values
        ' from an earlier run; RetVal is not reset.
        x0 = 0
        x1 = 0
        y0 = 0
        y1 = 0
    End Sub

    Function KeyAscii(ByVal UserKeyArgument As System.Windows.Forms.KeyPressEventArgs) As Short
        ' Asc returns the character code, for example 13 for Enter and 27 for Esc, narrowed here
        ' to Short.
        Return Asc(UserKeyArgument.KeyChar)
    End Function

    ''' <summary>
    ''' This handler and AllowNumbersOnly both handle KeyPress on all five boxes. AllowNumbersOnly
    ''' marks Enter and Esc handled, but this handler tests KeyChar directly, so both keys still
    ''' act.
    ''' </summary>
    Private Sub TextBox1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress
        If (KeyAscii(e) = 13) Then
            ' Val reads only the leading number, so "-12" gives -12, "5P" gives 5 and an empty box
            ' gives 0. A lone "P" gives 0 here and is then replaced by the string "P".
            RetVal = Val(TextBox1.Text)
            If ((TextBox1.Text = "P") Or (TextBox1.Text = "p")) Then RetVal = "P"
            x0 = Val(TextBox2.Text)
            x1 = Val(TextBox3.Text)
            y0 = Val(TextBox4.Text)
            y1 = Val(TextBox5.Text)
            Me.Close()
            ' This is written after Close, so it is the last value assigned, following the Cancel
            ' set by the FormClosing handler.
            Me.DialogResult = DialogResult.OK
        End If
        If (KeyAscii(e) = 27) Then
            Me.Close()
            Me.DialogResult = DialogResult.Cancel
        End If

    End Sub

    Private Sub TextBox2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.TextChanged

    End Sub

    Private Sub TextBox4_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.TextChanged
        Dim strValue As [String] = TextBox4.Text
    End Sub

    Private Sub ParInputFrm_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Repeats the Load logic once the form is displayed, so labels and focus reflect the text
        ' box visibility at that moment.
        Label2.Visible = TextBox2.Visible
        Label3.Visible = TextBox3.Visible
        Label4.Visible = TextBox4.Visible
        Label5.Visible = TextBox5.Visible

        If TextBox1.Visible Then
            TextBox1.Select()
        Else
            TextBox2.Select()
        End If

    End Sub

    Private Sub AllowNumbersOnly(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TextBox1.KeyPress, TextBox2.KeyPress, TextBox3.KeyPress, TextBox4.KeyPress, TextBox5.KeyPress
        ' Only allow numbers in the TextBox, Backspace, negative value and P.
        If Not Char.IsDigit(e.KeyChar) And e.KeyChar <> ControlChars.Back And e.KeyChar <> "-" And e.KeyChar <> "P" And e.KeyChar <> "p" Then
            ' The decimal point is rejected, so only whole numbers can be typed.
            e.Handled = True
        End If
    End Sub

    Private Sub TextBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.TextChanged


    End Sub

    Private Sub TextBox2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        ' The five listed settarget values skip the grid entirely. For any other value, Mappa must
        ' have at least one selected cell, otherwise indexing SelectedCells at Nelement - 1 or 0
        ' throws.
        If (settarget <> "CPG") And (settarget <> "TempInt") And (settarget <> "MapInt") And (settarget <> "RPMInt") And (settarget <> "sens") Then

            Dim Nelement As Integer
            Nelement = MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Count
            ' TextBox2 (x0) marks the cell at both the column and the row of the last entry in
            ' SelectedCells.
            MatrixIntFrm.MatrixTrim1.Mappa.Item(MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(Nelement - 1).ColumnIndex, MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(Nelement - 1).RowIndex).Style.SelectionBackColor = Color.Red
            TextBox2.BackColor = Color.Red
        End If
    End Sub

    Private Sub TextBox3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        If (settarget <> "CPG") And (settarget <> "TempInt") And (settarget <> "MapInt") And (settarget <> "RPMInt") And (settarget <> "sens") Then
            Dim Nelement As Integer

            Nelement = MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Count
            ' TextBox3 (x1) combines the first entry's column with the last entry's row. If the
            ' first entry is at column 2, row 3 and the last is at column 5, row 7, the red cell
            ' is column 2, row 7.
            MatrixIntFrm.MatrixTrim1.Mappa.Item(MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(0).ColumnIndex, MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(Nelement - 1).RowIndex).Style.SelectionBackColor = Color.Red
            TextBox3.BackColor = Color.Red
        End If
    End Sub

    Private Sub TextBox4_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.GotFocus
        If (settarget <> "CPG") And (settarget <> "TempInt") And (settarget <> "MapInt") And (settarget <> "RPMInt") And (settarget <> "sens") Then
            Dim Nelement As Integer
            Nelement = MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Count
            ' TextBox4 (y0) takes the last entry's column and the first entry's row, which gives
            ' column 5, row 3 in the same example.
            MatrixIntFrm.MatrixTrim1.Mappa.Item(MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(Nelement - 1).ColumnIndex, MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(0).RowIndex).Style.SelectionBackColor = Color.Red
            TextBox4.BackColor = Color.Red
        End If
    End Sub

    Private Sub TextBox5_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.GotFocus
        If (settarget <> "CPG") And (settarget <> "TempInt") And (settarget <> "MapInt") And (settarget <> "RPMInt") And (settarget <> "sens") Then

            ' TextBox5 (y1) uses only the first entry, column 2, row 3 in the example, so no count
            ' is needed.
            MatrixIntFrm.MatrixTrim1.Mappa.Item(MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(0).ColumnIndex, MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(0).RowIndex).Style.SelectionBackColor = Color.Red
            TextBox5.BackColor = Color.Red
        End If
    End Sub

    Private Sub TextBox2_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.LostFocus
        If (settarget <> "CPG") And (settarget <> "TempInt") And (settarget <> "MapInt") And (settarget <> "RPMInt") And (settarget <> "sens") Then
            Dim Nelement As Integer
            Nelement = MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Count
            ' Each LostFocus handler recomputes the cell its GotFocus partner chose from the
            ' current selection and sets it back to DodgerBlue. The two must use the same index
            ' mapping, or a red cell stays behind.
            MatrixIntFrm.MatrixTrim1.Mappa.Item(MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(Nelement - 1).ColumnIndex, MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(Nelement - 1).RowIndex).Style.SelectionBackColor = Color.DodgerBlue
            TextBox2.BackColor = Color.White
        End If
    End Sub

    Private Sub TextBox3_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.LostFocus
        If (settarget <> "CPG") And (settarget <> "TempInt") And (settarget <> "MapInt") And (settarget <> "RPMInt") And (settarget <> "sens") Then
            Dim Nelement As Integer
            Nelement = MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Count
            MatrixIntFrm.MatrixTrim1.Mappa.Item(MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(0).ColumnIndex, MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(Nelement - 1).RowIndex).Style.SelectionBackColor = Color.DodgerBlue
            TextBox3.BackColor = Color.White
        End If
    End Sub

    Private Sub TextBox4_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox4.LostFocus
        If (settarget <> "CPG") And (settarget <> "TempInt") And (settarget <> "MapInt") And (settarget <> "RPMInt") And (settarget <> "sens") Then
            Dim Nelement As Integer
            Nelement = MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Count
            MatrixIntFrm.MatrixTrim1.Mappa.Item(MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(Nelement - 1).ColumnIndex, MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(0).RowIndex).Style.SelectionBackColor = Color.DodgerBlue
            TextBox4.BackColor = Color.White
        End If
    End Sub

    Private Sub TextBox5_LostFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox5.LostFocus
        If (settarget <> "CPG") And (settarget <> "TempInt") And (settarget <> "MapInt") And (settarget <> "RPMInt") And (settarget <> "sens") Then
            ' Mirrors TextBox5_GotFocus, restoring the first entry's cell.
            MatrixIntFrm.MatrixTrim1.Mappa.Item(MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(0).ColumnIndex, MatrixIntFrm.MatrixTrim1.Mappa.SelectedCells.Item(0).RowIndex).Style.SelectionBackColor = Color.DodgerBlue
            TextBox5.BackColor = Color.White
        End If
    End Sub

End Class

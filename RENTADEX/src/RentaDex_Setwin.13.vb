Imports System
Imports System.IO
Imports System.Math
Imports System.Drawing
Imports System.Array
Imports System.Environment


Imports ChartFX.WinForms

Imports Microsoft.Win32
Imports System.Data.OleDb


Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the grid column back into IntX.array_tabella from Startadd. "A" splits each value
    ''' into one byte per call, chosen by byteSign. "R" stores signed bytes with a 128 offset. Any
    ''' other mode changes nothing.
    ''' </summary>
    Sub AggiornaArrayDaTabella(ByVal Startadd As Integer, ByVal nrw As Integer, ByVal modalità As Char, ByVal vmin As Object, ByVal vmax As Object, ByVal Proporzionalita As String, ByVal byteSign As String)

        Dim ValReso As Integer
        Dim data_
        'modalità inc

        Select Case modalità

            Case "A" 'Acending

                For ct = 1 To nrw + 1

                    Try
                        'verifico se sono in modalità speciale
                        If TabGrid.Rows(ct - 1).Cells(0).Value.ToString = "P" And settarget = "RPMInt" Then
                            'se cosi assegnerò per ul valore 255 ctrl+ ALT + M in check zone map
                            'leggo l'ultimo valore e lo trascrivo nella cella
                            IntX.array_tabella(Startadd + ct - 1) = 255

                        Else
                            'read and write
                            'write la zona tabella
                            'leggo quanto scritto
                            If Proporzionalita = "D" And byteSign = "H" Then
                                'caso double of byte and H significant byte
                                ValReso = Int(Val(TabGrid.Rows(ct - 1).Cells(0).Value) / 256)

                            End If

                            ' Low byte of a double-byte value. 1000 gives 1000 - 3 * 256 = 232,
                            ' and the high-byte branch above gives 3.
                            If Proporzionalita = "D" And byteSign = "L" Then
                                'caso double of byte and L significant byte
                                ValReso = Val(TabGrid.Rows(ct - 1).Cells(0).Value) - Int(Val(TabGrid.Rows(ct - 1).Cells(0).Value) / 256) * 256

                            End If

                            ' Clamping applies to the split byte, not to the grid value. If
                            ' neither branch matched, ValReso still holds the previous row's
                            ' value, or 0 on the first row.
                            If ValReso > vmax Then ValReso = vmax
                            If ValReso < vmin Then ValReso = vmin

                            IntX.array_tabella(Startadd + ct - 1) = ValReso

                        End If

                    Catch

                        If Proporzionalita = "D" And byteSign = "H" Then
                            'caso double of byte and H significant byte
                            ValReso = Int(Val(TabGrid.Rows(ct - 1).Cells(0).Value) / 256)
                        End If

                        If Proporzionalita = "D" And byteSign = "L" Then
                            'caso double of byte and L significant byte
                            ValReso = Val(TabGrid.Rows(ct - 1).Cells(0).Value) - Int(Val(TabGrid.Rows(ct - 1).Cells(0).Value) / 256) * 256
                        End If

                        If ValReso > vmax Then ValReso = vmax
                        If ValReso < vmin Then ValReso = vmin

                        IntX.array_tabella(Startadd + ct - 1) = ValReso

                        Dim st = Convert.ToString(TabGrid.Rows(ct - 1).Cells(0).Value)
                        If st.ToString = "P" And settarget = "RPMInt" Then
                            IntX.array_tabella(Startadd + ct - 1) = 255
                        End If

                    End Try
                Next

            Case "R" 'Reverse
                For ct = 1 To nrw
                    Try
                        'verifico se sono in modalità speciale
                        If TabGrid.Rows(nrw - ct).Cells(0).Value.ToString = "P" And settarget = "RPMInt" Then
                            'se cosi assegnerò per ul valore 255 ctrl+ ALT + M in check zone map
                            'leggo l'ultimo valore e lo trascrivo nella cella
                            IntX.array_tabella(Startadd + ct - 1) = 255

                        Else
                            'read and write
                            If Proporzionalita = "D" And byteSign = "H" Then
                                'caso double of byte and H significant byte
                                ValReso = Val(TabGrid.Rows(ct - 1).Cells(0).Value)
                            Else
                                ValReso = Int(Val(TabGrid.Rows(nrw - ct).Cells(0).Value) / 256)
                            End If

                            If Proporzionalita = "D" And byteSign = "L" Then
                                'caso double of byte and L significant byte
                                ValReso = Val(TabGrid.Rows(ct - 1).Cells(0).Value)
                            ElseIf Not (Proporzionalita = "D" And byteSign = "H") Then

                                ValReso = Val(TabGrid.Rows(nrw - ct).Cells(0).Value) - Int(Val(TabGrid.Rows(nrw - ct).Cells(0).Value) / 256)


                            End If
                            If ValReso > vmax Then ValReso = vmax
                            If ValReso < vmin Then ValReso = vmin

                            ' Signed values are stored with a 128 offset, so -20 is written as 108
                            ' and 0 as 128.
                            IntX.array_tabella(Startadd + ct - 1) = ValReso + 128   ' sommo offset bi-direzionale

                        End If

                    Catch

                        ' A row that fails to read is written as 128, which reads back as 0.
                        IntX.array_tabella(Startadd + ct - 1) = 128

                    End Try
                Next

            Case Else

                'nada


        End Select

        data_ = IntX.array_tabella
    End Sub


    ''' <summary>
    ''' Same as AggiornaArrayDaTabella, but writes the whole cell value into the given array instead
    ''' of splitting it into bytes.
    ''' </summary>
    Sub AggiornaArrayDaTabellaARG(ByVal Startadd As Integer, ByVal nrw As Integer, ByVal modalità As Char, ByVal vmin As Object, ByVal vmax As Object, ByVal Proporzionalita As String, ByVal arr As Array)

        Dim ValReso As Integer
        'modalità inc

        Select Case modalità

            Case "A" 'Acending

                For ct = 1 To nrw

                    Try
                        'verifico se sono in modalità speciale
                        If settarget = "RPMInt" AndAlso TabGrid.Rows(ct - 1).Cells(0).Value.ToString = "P" Then
                            'se cosi assegnerò per ul valore 255 ctrl+ ALT + M in check zone map
                            arr(Startadd + ct - 1) = 255
                        Else

                            'read and write
                            'write la zona tabella
                            'leggo quanto scritto
                            If Proporzionalita = "D" Then
                                'caso double of byte and H significant byte
                                ValReso = Val(TabGrid.Rows(ct - 1).Cells(0).Value)
                            End If

                            ' If Proporzionalita is not "D", ValReso keeps the previous row's
                            ' value, or 0 on the first row.
                            If ValReso > vmax Then ValReso = vmax
                            If ValReso < vmin Then ValReso = vmin

                            arr(Startadd + ct - 1) = ValReso
                        End If

                    Catch

                        If TabGrid.Rows(ct - 1).Cells(0).Value.ToString = "P" And settarget = "RPMInt" Then
                            'nell'intestazione la prima riga e' la seconda che parte da sotto. passa da 0 cella a 1. La prima è l'intestazione
                            arr(Startadd + ct - 1) = 255
                        End If

                    End Try
                Next

            Case "R" 'Reverse
                For ct = 1 To nrw
                    Try
                        'verifico se sono in modalità speciale
                        If TabGrid.Rows(nrw - ct).Cells(0).Value.ToString = "P" And settarget = "RPMInt" Then
                            'se cosi assegnerò per ul valore 255 ctrl+ ALT + M in check zone map
                            arr(Startadd + ct - 1) = 255

                        Else
                            'read and write
                            If Proporzionalita = "D" Then
                                'caso double of byte and H significant byte
                                ValReso = Val(TabGrid.Rows(ct - 1).Cells(0).Value)
                            End If

                            If ValReso > vmax Then ValReso = vmax
                            If ValReso < vmin Then ValReso = vmin

                            arr(Startadd + ct - 1) = ValReso + 128   ' sommo offset bi-direzionale

                        End If

                    Catch

                        arr(Startadd + ct - 1) = 128

                    End Try
                Next

            Case Else

                'nada


        End Select

    End Sub


    ''' <summary>
    ''' Copies the 24 elements targetarray(0..23) into array_tabella starting at Startadd. A shorter
    ''' source leaves the rest unchanged.
    ''' </summary>
    Sub AggiornaArrayDaPag(ByVal Startadd As Integer, ByVal targetarray As Object)
        'targetarray ë l'oggetto che contiene da cui travasare
        'Startadd ë il punto da cui inizia l'array su array_tabella
        '0-10 punti cui parte la tabella
        Dim contavalpw As Integer = 0
        ' Valreso is a Byte, so a source value outside 0..255 or not numeric throws. That element
        ' is skipped and keeps its old content.
        Dim Valreso As Byte
        'scandisco la colonna
        For ct = 0 To 23
            Try
                'aggiorno l'elemento della tabella  array
                Valreso = targetarray(contavalpw)
                IntX.array_tabella(Startadd + contavalpw) = Valreso

            Catch
            End Try
            ' The counter advances even after a failed element, so source and destination stay
            ' aligned.
            contavalpw = contavalpw + 1
        Next
    End Sub

    ''' <summary>
    ''' Fills the grid from IntX.array_tabella. With "D" the rows are read in array order; otherwise
    ''' they are read reversed from index nrw - 1. Values are clamped to vmin..vmax. A row that
    ''' throws is left unchanged.
    ''' </summary>
    Sub AggiornaTabellaDaArray(ByVal nrw As Integer, ByVal modalità As Char, ByVal vmin As Object, ByVal vmax As Object, ByVal Proporzionalita As String)

        Dim ValReso
        'modalità inc
        Select Case modalità

            Case "A" 'Acending

                'riscrive la tabella
                For ct = 1 To TabGrid.Rows.Count

                    Try
                        'verifico se sono in modalità speciale
                        If Proporzionalita = "D" Then
                            'caso double of byte and H significant byte

                            ValReso = Int(IntX.array_tabella(ct - 1))
                        Else
                            'traduttore naturale
                            ValReso = Int(IntX.array_tabella(nrw - ct))

                        End If

                        ' Only a value of 255 shows as "P". Any other value is clamped and shown
                        ' as a whole number.
                        If ValReso = &HFF And settarget = "RPMInt" Then
                            'se cosi assegnerò per ul valore 255 ctrl+ ALT + M in check zone map
                            TabGrid.Rows(ct - 1).Cells(0).Value = "P"
                        Else
                            'read and write
                            'write la zona tabella
                            'leggo quanto scritto
                            If ValReso > vmax Then ValReso = vmax
                            If ValReso < vmin Then ValReso = vmin
                            TabGrid.Rows(ct - 1).Cells(0).Value = Format(ValReso, "0")
                        End If

                    Catch
                    End Try
                Next

            Case "R" 'Reverse
                For ct = 1 To TabGrid.Rows.Count
                    Try
                        'verifico se sono in modalità speciale
                        If Proporzionalita = "D" Then
                            ' This removes the 128 write offset. A stored 255, the special-cell
                            ' mark, becomes 127 and so shows as "P".
                            ValReso = Int(IntX.array_tabella(ct - 1)) - 128
                        Else
                            ValReso = Int(IntX.array_tabella(nrw - ct)) - 128
                        End If
                        If ValReso = &H7F And settarget = "RPMInt" Then
                            'se cosi assegnerò per ul valore 255 ctrl+ ALT + M in check zone map
                            TabGrid.Rows(ct - 1).Cells(0).Value = "P"
                        Else
                            'read and write
                            If ValReso > vmax Then ValReso = vmax
                            If ValReso < vmin Then ValReso = vmin
                            TabGrid.Rows(ct - 1).Cells(0).Value = Format(ValReso, "0")
                        End If

                    Catch
                    End Try
                Next

            Case Else

                'nada

        End Select

        ' The grid is shown and recoloured only after every cell is written.
        TabGrid.Visible = True

        REFGRIDCOLORBYVECT()

    End Sub

    ''' <summary>
    ''' Same as AggiornaTabellaDaArray, but reads from the given array TA.
    ''' </summary>
    Sub AggiornaTabellaDaArrayARG(ByVal nrw As Integer, ByVal modalità As Char, ByVal vmin As Object, ByVal vmax As Object, ByVal Proporzionalita As String, ByVal TA As Array)

        Dim ValReso
        'modalità inc
        Select Case modalità

            Case "A" 'Acending

                'riscrive la tabella
                For ct = 1 To TabGrid.Rows.Count

                    Try
                        'verifico se sono in modalità speciale
                        If Proporzionalita = "D" Then
                            'caso double of byte and H significant byte
                            ValReso = Int(TA(ct - 1))
                        Else
                            'traduttore naturale
                            ValReso = Int(TA(nrw - ct))

                        End If

                        If ValReso = &H7F And settarget = "RPMInt" Then
                            'se cosi assegnerò per ul valore 255 ctrl+ ALT + M in check zone map
                            TabGrid.Rows(ct - 1).Cells(0).Value = "P"
                        Else
                            'read and write
                            'write la zona tabella
                            'leggo quanto scritto
                            If ValReso > vmax Then ValReso = vmax
                            If ValReso < vmin Then ValReso = vmin
                            TabGrid.Rows(ct - 1).Cells(0).Value = Format(ValReso, "0")
                        End If

                    Catch
                    End Try
                Next

            Case "R" 'Reverse
                For ct = 1 To TabGrid.Rows.Count
                    Try
                        'verifico se sono in modalità speciale
                        If Proporzionalita = "D" Then
                            ' This removes the 128 write offset, so a stored 108 shows as -20.
                            ValReso = Int(TA(ct - 1)) - 128
                        Else
                            ValReso = Int(TA(nrw - ct)) - 128
                        End If
                        If ValReso = &H7F And settarget = "RPMInt" Then
                            'se cosi assegnerò per ul valore 255 ctrl+ ALT + M in check zone map
                            TabGrid.Rows(ct - 1).Cells(0).Value = "P"
                        Else
                            'read and write
                            If ValReso > vmax Then ValReso = vmax
                            If ValReso < vmin Then ValReso = vmin
                            TabGrid.Rows(ct - 1).Cells(0).Value = Format(ValReso, "0")
                        End If

                    Catch
                    End Try
                Next

            Case Else

                'nada

        End Select

        TabGrid.Visible = True

        REFGRIDCOLORBYVECT()

    End Sub

    Sub REFGRIDCOLORBYVECT()

        Try
            ' colore is reset for each row, so a row holding 0 stays white.
            Dim colore As Color = Color.White
            'refresh griglia
            For ctr = 0 To TabGrid.RowCount - 1
                colore = Color.White
                ' Only a 24-row grid is shaded. Any other row count leaves every cell white.
                If TabGrid.RowCount = 24 Then
                    ' Cell values are compared late-bound, so a "P" cell cannot be compared with
                    ' 0. The exception skips only that row, which stays white.
                    Try
                    If TabGrid.Rows(ctr).Cells(0).Value > 0 Then
                        ' Positive values shade toward red by lowering green and blue to 255 - (3v
                        ' + 40). For example, 10 gives 185. Above 71 the component is held at 0.
                        colore = Color.FromArgb(255, 255, Max(0, 255 - (TabGrid.Rows(ctr).Cells(0).Value * 3 + 40)), Max(0, 255 - (TabGrid.Rows(ctr).Cells(0).Value * 3 + 40)))
                    End If
                    If TabGrid.Rows(ctr).Cells(0).Value < 0 Then
                        ' Negative values lower only blue to 255 + v - 80. For example, -20 gives
                        ' 155. Below -175 it goes negative and that row stays white.
                        colore = Color.FromArgb(255, 255, 255, 255 + (TabGrid.Rows(ctr).Cells(0).Value - 80))
                    End If
                    Catch
                        colore = Color.White
                    End Try
                End If
                TabGrid.Rows(ctr).Cells(0).Style.BackColor = colore
            Next
        Catch : End Try

    End Sub


    ''' <summary>
    ''' Loads injector settings from OpenFile.FileName. The first four lines are skipped, and each
    ''' of the first eight characters of the rest holds one setting. Any failure leaves the
    ''' remaining controls unchanged without notice.
    ''' </summary>
    Friend Sub apriiniett()
        Dim objX As System.IO.StreamReader = Nothing
        Try
            Dim cardstate As Boolean
            objX = New System.IO.StreamReader(OpenFile.FileName)
            Dim stringa = objX.ReadLine
            stringa = objX.ReadLine
            stringa = objX.ReadLine
            stringa = objX.ReadLine
            stringa = objX.ReadToEnd
            'lezione
            FRQ.Text = IntX.myasc(Mid(stringa, 1, 1))
            DC.Text = IntX.myasc(Mid(stringa, 2, 1))
            ' Dividing by 10 gives one decimal place, so 25 shows as 2.5.
            TSU.Text = IntX.myasc(Mid(stringa, 3, 1)) / 10
            ' Only 255 turns PWM on; any other value turns it off.
            If IntX.myasc(Mid(stringa, 4, 1)) = 255 Then cardstate = True Else cardstate = False
            inj_PWM.Checked = cardstate


            offset.Text = IntX.myasc(Mid(stringa, 5, 1)) / 10
            rmn.Text = IntX.myasc(Mid(stringa, 6, 1)) / 10
            rmx.Text = IntX.myasc(Mid(stringa, 7, 1)) / 10
            trop.Text = IntX.myasc(Mid(stringa, 8, 1)) / 10


            Dim nomefile As String
            ' The last four characters are dropped, which assumes a three-letter extension after a
            ' dot.
            nomefile = Mid(Path.GetFileName(OpenFile.FileName), 1, Len(Path.GetFileName(OpenFile.FileName)) - 4)
            Comboinj.Text = nomefile
            objX.Close()
            objX = Nothing
            Exit Sub
        Catch
        Finally
            If objX IsNot Nothing Then objX.Close()
        End Try
    End Sub

End Class

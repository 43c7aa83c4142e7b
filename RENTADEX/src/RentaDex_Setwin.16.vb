' Lets the user assign injector channels, trimmers and RPM settings, then writes them to the
' device through the shared IntX object. get_ch_number_gas and get_ch_number_pet turn a bitmask
' into channel numbers shown in the BCHG and BCHP boxes. set_chann runs the other way: it gathers
' the channel choices through get_chsetpet and get_chsetgas and reads the trimmer, XPtres and RPM
' controls. It fills IntX.iniettore_benzina and IntX.iniettore_gas, then calls IntX's write
' routines in a fixed order. Finally it reloads the values with get_chann. Matrici shows or hides
' groups of controls.
Partial Public Class RentaDex_Setwin
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sets Visible on every ComboBox, Label or Button found in matrice; items of any other type
    ''' are skipped without error.
    ''' </summary>
    Public Sub Matrici(ByVal matrice As Object, ByVal visibilità As Boolean)
        Dim oggetto As Object

        ' matrice is typed Object, so the loop is late-bound and works with any enumerable
        ' collection of controls. An object that cannot be enumerated fails at run time, not at
        ' compile time.
        For Each oggetto In matrice
            If TypeOf oggetto Is ComboBox Then
                Dim comboboxItem As ComboBox
                comboboxItem = CType(oggetto, ComboBox)
                comboboxItem.Visible = visibilità
            End If
            If TypeOf oggetto Is Label Then
                Dim labelItem As Label
                labelItem = CType(oggetto, Label)
                labelItem.Visible = visibilità
            End If
            If TypeOf oggetto Is Button Then
                Dim buttonItem As Button
                buttonItem = CType(oggetto, Button)
                buttonItem.Visible = visibilità
            End If
        Next
    End Sub

    ''' <summary>
    ''' Writes ch into the gas channel box for each set bit of value, with bit 0 going to BCHG1 and
    ''' bit 7 to BCHG8; boxes for clear bits keep their old text. Example: value 5 (binary 00000101)
    ''' with ch 3 skips v = 128 down to 8. At v = 4 it leaves value 1 and writes 3 to BCHG3, and at
    ''' v = 1 it leaves value 0 and writes 3 to BCHG1.
    ''' </summary>
    Public Sub get_ch_number_gas(ByVal value As Byte, ByVal ch As Byte)
        Dim v As Integer = 128
        Dim i As Byte = 8
        ' The loop stops as soon as every set bit has been removed, so a value of 0 writes
        ' nothing.
        While (value <> 0)
            ' Testing from the highest weight down works because value stays below 2*v at each
            ' step. Once value is at least v, bit v must be set.
            If (value >= v) Then
                value -= v
                Select Case v
                    Case 1 : BCHG1.Text = ch
                    Case 2 : BCHG2.Text = ch
                    Case 4 : BCHG3.Text = ch
                    Case 8 : BCHG4.Text = ch
                    Case 16 : BCHG5.Text = ch
                    Case 32 : BCHG6.Text = ch
                    Case 64 : BCHG7.Text = ch
                    Case 128 : BCHG8.Text = ch
                End Select
            End If
            i -= 1
            ' v is an Integer, so halving runs 128, 64 and so on down to 1. By the time 1 is
            ' halved, value has already reached 0, so the loop ends before v = 0 matters.
            v /= 2
        End While
    End Sub

    ''' <summary>
    ''' Same bit-to-box mapping as get_ch_number_gas, but it writes the petrol boxes BCHP1 to BCHP8.
    ''' </summary>
    Public Sub get_ch_number_pet(ByVal value As Byte, ByVal ch As Byte)
        ' Any exception is caught and dropped. A failure partway through can leave some BCHP boxes
        ' updated and others not, with no error reported to the caller.
        Try
            Dim v As Integer = 128
            Dim i As Byte = 8
            While (value <> 0)
                If (value >= v) Then
                    value -= v
                    ' Either branch of this platform test maps bit k to BCHP(k+1) in the same way.
                    If IntX.platform = "Platform : oCtANe" Then
                        Select Case v
                            Case 1 : BCHP1.Text = ch
                            Case 2 : BCHP2.Text = ch
                            Case 4 : BCHP3.Text = ch
                            Case 8 : BCHP4.Text = ch
                            Case 16 : BCHP5.Text = ch
                            Case 32 : BCHP6.Text = ch
                            Case 64 : BCHP7.Text = ch
                            Case 128 : BCHP8.Text = ch
                        End Select
                    Else
                        Select Case v
                            Case 1 : BCHP1.Text = ch
                            Case 2 : BCHP2.Text = ch
                            Case 4 : BCHP3.Text = ch
                            Case 8 : BCHP4.Text = ch
                            Case 16 : BCHP5.Text = ch
                            Case 32 : BCHP6.Text = ch
                            Case 64 : BCHP7.Text = ch
                            Case 128 : BCHP8.Text = ch
                        End Select
                    End If
                End If
                i -= 1
                v /= 2
            End While
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' Copies the on-screen setup into IntX and then sends it. Every field is assigned before
    ''' ScriviSetupRPM is called, so the write calls see the complete new set.
    ''' </summary>
    Public Sub set_chann()
        If IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 8 Then 'ottano a 8 iniettori
            ' With 8 channels set on this platform, all eight channels come from the form, the
            ' same as the final Else branch.
            IntX.iniettore_benzina.Canale1.valore = Me.get_chsetpet(1)
            IntX.iniettore_benzina.Canale2.valore = Me.get_chsetpet(2)
            IntX.iniettore_benzina.Canale3.valore = Me.get_chsetpet(3)
            IntX.iniettore_benzina.Canale4.valore = Me.get_chsetpet(4)
            IntX.iniettore_benzina.Canale5.valore = Me.get_chsetpet(5)
            IntX.iniettore_benzina.Canale6.valore = Me.get_chsetpet(6)
            IntX.iniettore_benzina.Canale7.valore = Me.get_chsetpet(7)
            IntX.iniettore_benzina.Canale8.valore = Me.get_chsetpet(8)

            IntX.iniettore_gas.Canale1.valore = Me.get_chsetgas(1)
            IntX.iniettore_gas.Canale2.valore = Me.get_chsetgas(2)
            IntX.iniettore_gas.Canale3.valore = Me.get_chsetgas(3)
            IntX.iniettore_gas.Canale4.valore = Me.get_chsetgas(4)
            IntX.iniettore_gas.Canale5.valore = Me.get_chsetgas(5)
            IntX.iniettore_gas.Canale6.valore = Me.get_chsetgas(6)
            IntX.iniettore_gas.Canale7.valore = Me.get_chsetgas(7)
            IntX.iniettore_gas.Canale8.valore = Me.get_chsetgas(8)

        ElseIf IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 6 Then 'ottano a 6 iniettori
            IntX.iniettore_benzina.Canale1.valore = Me.get_chsetpet(1)
            IntX.iniettore_benzina.Canale2.valore = Me.get_chsetpet(2)
            IntX.iniettore_benzina.Canale3.valore = Me.get_chsetpet(3)
            IntX.iniettore_benzina.Canale4.valore = Me.get_chsetpet(4)
            IntX.iniettore_benzina.Canale5.valore = Me.get_chsetpet(5)
            IntX.iniettore_benzina.Canale6.valore = Me.get_chsetpet(6)
            ' Channels above the configured count are forced to 0, whatever the form shows for
            ' them.
            IntX.iniettore_benzina.Canale7.valore = 0
            IntX.iniettore_benzina.Canale8.valore = 0

            IntX.iniettore_gas.Canale1.valore = Me.get_chsetgas(1)
            IntX.iniettore_gas.Canale2.valore = Me.get_chsetgas(2)
            IntX.iniettore_gas.Canale3.valore = Me.get_chsetgas(3)
            IntX.iniettore_gas.Canale4.valore = Me.get_chsetgas(4)
            IntX.iniettore_gas.Canale5.valore = Me.get_chsetgas(5)
            IntX.iniettore_gas.Canale6.valore = Me.get_chsetgas(6)
            IntX.iniettore_gas.Canale7.valore = 0
            IntX.iniettore_gas.Canale8.valore = 0

        ElseIf IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 5 Then 'ottano a 5 iniettori
            IntX.iniettore_benzina.Canale1.valore = Me.get_chsetpet(1)
            IntX.iniettore_benzina.Canale2.valore = Me.get_chsetpet(2)
            IntX.iniettore_benzina.Canale3.valore = Me.get_chsetpet(3)
            IntX.iniettore_benzina.Canale4.valore = Me.get_chsetpet(4)
            IntX.iniettore_benzina.Canale5.valore = Me.get_chsetpet(5)
            IntX.iniettore_benzina.Canale6.valore = 0
            IntX.iniettore_benzina.Canale7.valore = 0
            IntX.iniettore_benzina.Canale8.valore = 0

            IntX.iniettore_gas.Canale1.valore = Me.get_chsetgas(1)
            IntX.iniettore_gas.Canale2.valore = Me.get_chsetgas(2)
            IntX.iniettore_gas.Canale3.valore = Me.get_chsetgas(3)
            IntX.iniettore_gas.Canale4.valore = Me.get_chsetgas(4)
            IntX.iniettore_gas.Canale5.valore = Me.get_chsetgas(5)
            IntX.iniettore_gas.Canale6.valore = 0
            IntX.iniettore_gas.Canale7.valore = 0
            IntX.iniettore_gas.Canale8.valore = 0

        ElseIf IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 4 Then 'ottano a 4 iniettori
            IntX.iniettore_benzina.Canale1.valore = Me.get_chsetpet(1)
            IntX.iniettore_benzina.Canale2.valore = Me.get_chsetpet(2)
            IntX.iniettore_benzina.Canale3.valore = Me.get_chsetpet(3)
            IntX.iniettore_benzina.Canale4.valore = Me.get_chsetpet(4)
            IntX.iniettore_benzina.Canale5.valore = 0
            IntX.iniettore_benzina.Canale6.valore = 0
            IntX.iniettore_benzina.Canale7.valore = 0
            IntX.iniettore_benzina.Canale8.valore = 0

            IntX.iniettore_gas.Canale1.valore = Me.get_chsetgas(1)
            IntX.iniettore_gas.Canale2.valore = Me.get_chsetgas(2)
            IntX.iniettore_gas.Canale3.valore = Me.get_chsetgas(3)
            IntX.iniettore_gas.Canale4.valore = Me.get_chsetgas(4)
            IntX.iniettore_gas.Canale5.valore = 0
            IntX.iniettore_gas.Canale6.valore = 0
            IntX.iniettore_gas.Canale7.valore = 0
            IntX.iniettore_gas.Canale8.valore = 0

        Else
            ' Every other platform, and this platform with a count other than 8, 6, 5 or 4, reads
            ' all eight channels from the form.
            IntX.iniettore_benzina.Canale1.valore = Me.get_chsetpet(1)
            IntX.iniettore_benzina.Canale2.valore = Me.get_chsetpet(2)
            IntX.iniettore_benzina.Canale3.valore = Me.get_chsetpet(3)
            IntX.iniettore_benzina.Canale4.valore = Me.get_chsetpet(4)
            IntX.iniettore_benzina.Canale5.valore = Me.get_chsetpet(5)
            IntX.iniettore_benzina.Canale6.valore = Me.get_chsetpet(6)
            IntX.iniettore_benzina.Canale7.valore = Me.get_chsetpet(7)
            IntX.iniettore_benzina.Canale8.valore = Me.get_chsetpet(8)

            IntX.iniettore_gas.Canale1.valore = Me.get_chsetgas(1)
            IntX.iniettore_gas.Canale2.valore = Me.get_chsetgas(2)
            IntX.iniettore_gas.Canale3.valore = Me.get_chsetgas(3)
            IntX.iniettore_gas.Canale4.valore = Me.get_chsetgas(4)
            IntX.iniettore_gas.Canale5.valore = Me.get_chsetgas(5)
            IntX.iniettore_gas.Canale6.valore = Me.get_chsetgas(6)
            IntX.iniettore_gas.Canale7.valore = Me.get_chsetgas(7)
            IntX.iniettore_gas.Canale8.valore = Me.get_chsetgas(8)
        End If
        'impostazione dei bilancialnti gas per ottano 4
        If IntX.platform = "Platform : oCtANe" And IntX.ECU.canali_impostati.valore = 4 Then 'ottano a 4 iniettori
            ' 128 is the zero point of the trimmer scale, so the 4-channel case stores a neutral
            ' trim.
            IntX.iniettore_gas.TrimmerBanco1.valore = 128
            IntX.iniettore_gas.TrimmerBanco2.valore = 128
        Else
            ' The box value is offset by 128. For example, -5 stores 123 and +10 stores 138; Val
            ' returns 0 for non-numeric text, giving 128.
            IntX.iniettore_gas.TrimmerBanco1.valore = Val(bt1.Text) + 128
            IntX.iniettore_gas.TrimmerBanco2.valore = Val(bt2.Text) + 128
        End If

        ' The text is converted implicitly and scaled by 10, so "2" stores 20. Text that cannot be
        ' converted raises an exception here, before anything is sent.
        IntX.iniettore_benzina.XPtres.valore = XPTRES.Text * 10

        ' Both branches store 1200000 divided by the ComboBox1 choice. The ECU path splits that
        ' value into three little-endian bytes in RPMdiv0 to RPMdiv2. A choice not listed, such as
        ' 3, leaves the RPMdiv fields unchanged.
        If IntX.SOURCE = "ECU" Then 'dispositivo sicur ECU
            Select Case ComboBox1.Text
                Case 1
                    ' 128 + 79*256 + 18*65536 = 1200000, which is the same value the other branch
                    ' stores whole for choice 1.
                    IntX.iniettore_benzina.RPMdiv0.valore = 128
                    IntX.iniettore_benzina.RPMdiv1.valore = 79
                    IntX.iniettore_benzina.RPMdiv2.valore = 18

                Case 2
                    IntX.iniettore_benzina.RPMdiv0.valore = 192
                    IntX.iniettore_benzina.RPMdiv1.valore = 39
                    IntX.iniettore_benzina.RPMdiv2.valore = 9

                ' 224 + 147*256 + 4*65536 = 300000, which is 1200000 divided by 4.
                Case 4
                    IntX.iniettore_benzina.RPMdiv0.valore = 224
                    IntX.iniettore_benzina.RPMdiv1.valore = 147
                    IntX.iniettore_benzina.RPMdiv2.valore = 4

                Case 6
                    IntX.iniettore_benzina.RPMdiv0.valore = 64
                    IntX.iniettore_benzina.RPMdiv1.valore = 13
                    IntX.iniettore_benzina.RPMdiv2.valore = 3

                Case 8
                    IntX.iniettore_benzina.RPMdiv0.valore = 240
                    IntX.iniettore_benzina.RPMdiv1.valore = 73
                    IntX.iniettore_benzina.RPMdiv2.valore = 2


            End Select
        Else
            ' The other source stores the whole value in RPMdiv0, such as 150000 for choice 8.
            Select Case ComboBox1.Text
                Case 1
                    IntX.iniettore_benzina.RPMdiv0.valore = 1200000
                Case 2
                    IntX.iniettore_benzina.RPMdiv0.valore = 600000
                Case 4
                    IntX.iniettore_benzina.RPMdiv0.valore = 300000
                Case 6
                    IntX.iniettore_benzina.RPMdiv0.valore = 200000
                Case 8
                    IntX.iniettore_benzina.RPMdiv0.valore = 150000
            End Select
            ' The upper bytes are cleared so that values from an earlier ECU setup do not stay
            ' behind.
            IntX.iniettore_benzina.RPMdiv1.valore = 0
            IntX.iniettore_benzina.RPMdiv2.valore = 0
        End If

        ' The RPM setup is written first and the channel setup second, with BCHEN.Text passed
        ' along. Each step is separated by attendi calls of 100 and 200.
        IntX.ScriviSetupRPM()
        IntX.attendi(100)
        IntX.ScriviSetupCanali(BCHEN.Text)
        IntX.attendi(200)
        ' comando_out is set only after both setup writes and before the last pause.
        IntX.comando_out = 55

        IntX.attendi(200)
        ' Reloads the channel values through get_chann after the writes, so the screen shows what
        ' was read back.
        Me.get_chann()

        'se verifica allora puoi reperire i valori aggiornatiu di nuovo per confronto 
    End Sub
End Class

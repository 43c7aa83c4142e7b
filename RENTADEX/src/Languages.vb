' Translates Windows Forms captions and tooltips from a plain-text dictionary file, and loads the
' ECU configuration into shared variables. GetWord scans the dictionary chosen by LangDir and
' LangFile for a word ID. RefreshForm walks every nested control through GetChildControls and uses
' each control's Tag as that ID. ReadConfigFromECU copies identity fields, then runs a sequence of
' IntX reads between StartIntQuery and StopIntQuery while the browser form is disabled. Finally it
' splits and reshapes the returned tables into the shared arrays.
Imports System.IO

Module Languages

    Public LanguageSet, LanguageFilePath As String

    ''' <summary>
    ''' Opens and scans the file on every call and returns the text of the first entry whose ID
    ''' matches. It returns an empty string when the ID is empty, nothing matches, or the file can't
    ''' be read.
    ''' </summary>
    Public Function GetWord(ByVal WordID As String) As String
        Dim firstline, secondline As String
        Dim TempWord As String = ""
        Dim tr As StreamReader
        Dim result() As String

        LanguageFilePath = My.Application.Info.DirectoryPath & "\" & LangDir & "\" & LangFile & ".dec_dict"

        Try
            tr = New StreamReader(LanguageFilePath, System.Text.Encoding.GetEncoding(1252))
            If WordID <> "" Then

                firstline = tr.ReadLine
                secondline = tr.ReadLine
                ' The first line must be exactly this header; the second line is read and ignored.
                If firstline = "#DEC2001 Dictionary Module" Then
                    ' In VB, comparing a string with Nothing treats it as empty, so a blank line
                    ' ends the scan just as end-of-file does.
                    Do While firstline <> Nothing And TempWord = ""
                        Try
                            firstline = tr.ReadLine
                            Try
                                ' Splitting into at most two parts at the first "#" keeps any
                                ' later "#" in the text: for "SAVE#Save #1" the ID is "SAVE" and
                                ' the text is "Save #1". A line without "#" that equals the ID
                                ' throws on result(1) and is skipped by the inner Catch.
                                result = Split(firstline, "#", 2, CompareMethod.Text)
                                If firstline <> "#END" And firstline <> "" Then
                                    If result(0) = WordID Then TempWord = result(1)
                                End If
                            Catch

                            End Try
                        Catch

                        End Try
                    Loop
                Else
                    MsgBox("Sorry not valid dicionary file", MsgBoxStyle.Critical)
                End If
            End If
            tr.Close()
            tr = Nothing
        Catch
        End Try

        Return TempWord
    End Function

    ''' <summary>
    ''' Returns every descendant depth-first, each control immediately followed by all of its own
    ''' descendants, so controls inside panels and group boxes are included.
    ''' </summary>
    Public Function GetChildControls(ByVal ctrl As Control) As Control()
        Dim arr As New ArrayList
        For Each c As Control In ctrl.Controls
            arr.Add(c)
            arr.AddRange(GetChildControls(c))
        Next

        Return DirectCast(arr.ToArray((GetType(Control))), Control())
    End Function
    Public Function GetDials(ByVal ctrl As Control) As KineticaRT.Controls.Dial()
        Dim arr As New ArrayList
        For Each c As KineticaRT.Controls.Dial In ctrl.Controls
            arr.Add(c)
            arr.AddRange(GetDials(c))
        Next

        Return DirectCast(arr.ToArray((GetType(KineticaRT.Controls.Dial))), KineticaRT.Controls.Dial())
    End Function
    Public Sub RefreshForm(ByVal TargetForm As Form, ByVal TT As System.Windows.Forms.ToolTip)
        ' Each control may trigger two full dictionary scans, one for its caption keyed by Tag and
        ' one for its tooltip keyed by Tag plus "TT".
        For Each FormControl As Control In GetChildControls(TargetForm)
            Dim CaptionToTranslate, TooltipTranslated As String
            ' Only controls that already show text get a caption replacement, and a missing
            ' translation leaves the existing text unchanged.
            If FormControl.Text <> "" Then
                CaptionToTranslate = GetWord(FormControl.Tag)
                If CaptionToTranslate <> "" Then FormControl.Text = CaptionToTranslate
            End If

            If FormControl.Tag <> "" Then
                TooltipTranslated = GetWord(FormControl.Tag & "TT")
                If TooltipTranslated <> "" Then TT.SetToolTip(FormControl, TooltipTranslated)
            End If
        Next

    End Sub
    ''' <summary>
    ''' Removes set bits from the top down and stops once the value reaches zero, so the result is
    ''' the 1-based position of the lowest set bit. For example, 128 gives 8, 12 (bits 3 and 2)
    ''' gives 3, and 1 gives 1; 0 skips the loop and gives 9.
    ''' </summary>
    Function get_num_from_byte(ByVal value As Byte) As Integer

        Dim current_pow As Integer = 128
        Dim current_step As Byte = 8

        Do Until value = 0
            If value >= current_pow Then
                value = CByte(value - current_pow)
            End If
            current_step = CByte(current_step - 1)
            current_pow = CInt(current_pow / 2)
        Loop

        Return current_step + 1

    End Function

    Public Sub ReadConfigFromECU()
        RentaDex_Browser.Enabled = False
        targa = IntX.ECU.targa.valore
        IDECU = IntX.ECU.identita.valore
        noteecu = IntX.ECU.note.valore
        Datacoll = IntX.ECU.datacollaudo.valore
        installat = IntX.ECU.installatore.valore
        datinstall = IntX.ECU.datainstallazione.valore
        ECUVers = IntX.ECU.versioneEE.valore
        Collaudat = IntX.ECU.collaudatore.valore

        ' Every IntX read below runs between StartIntQuery and StopIntQuery, and the browser stays
        ' disabled until the end so the user cannot act during the session.
        IntX.StartIntQuery("Reading Parameters..", 102)
        IntX.get_ecu_identity_only()
        IntX.LeggiSetupCommutatore()
        IntX.LeggiCodiciErrore()
        IntX.LeggiSetupRiduttore()
        IntX.LeggiSetupAvvisiAcutici()
        IntX.LeggiSetupCanali()
        IntX.LeggiSetupRPM()
        ' Both RPM divider values are reset to zero after the RPM setup has been read.
        IntX.iniettore_benzina.RPMdiv1.valore = 0
        IntX.iniettore_benzina.RPMdiv2.valore = 0
        IntX.LeggiMapEditPoint()
        IntX.LeggiParIniez()
        IntX.LeggiSetupIniettoreGas()
        IntX.LeggiSetupRiduttore()
        IntX.LeggiSoglieLivello()
        ' Each level is split into a low and a high byte: 1000 gives low 1000 - 3*256 = 232 and
        ' high 3.
        IntX.commutatore.l1.valore = CInt(array_levels(0) - Int(array_levels(0) / 256) * 256)
        IntX.commutatore.l2.valore = CInt(array_levels(1) - Int(array_levels(1) / 256) * 256)
        IntX.commutatore.l3.valore = CInt(array_levels(2) - Int(array_levels(2) / 256) * 256)
        IntX.commutatore.l4.valore = CInt(array_levels(3) - Int(array_levels(3) / 256) * 256)
        IntX.commutatore.l1h.valore = CInt(Int(array_levels(0) / 256))
        IntX.commutatore.l2h.valore = CInt(Int(array_levels(1) / 256))
        IntX.commutatore.l3h.valore = CInt(Int(array_levels(2) / 256))
        IntX.commutatore.l4h.valore = CInt(Int(array_levels(3) / 256))

        IntX.ReadMap()
        IntX.getallsensors()
        IntX.get_ecu_fittdata()


        RentaDex_Setwin.LeggiIntegratore(IntX.iniettore_gas.TabellaCompensatorePressioneGas, array_IPG)
        RentaDex_Setwin.LeggiIntegratore(IntX.iniettore_gas.TabellaIntegratoreTGAS, array_ITG)
        ' On this platform both integrator arrays come from the matrix rather than from their own
        ' tables. array_IRPM takes the entries with first index 0 in reverse order of the second
        ' index, and array_IMAP takes those with second index 23. Each value is shifted by 128, so
        ' a trim of -5 is stored as 123.
        If IntX.platform = "Platform : oCtANe" Then
            MatrixIntBK = IntX.GetMatrixInt()
            MatrixIntFrm.MatrixTrim1.IntMatrix = MatrixIntBK
            For i As Integer = 0 To 23
                array_IRPM(i) = CByte(128 + (MatrixIntFrm.MatrixTrim1.IntMatrix(0, 23 - i)))
                array_IMAP(i) = CByte(128 + (MatrixIntFrm.MatrixTrim1.IntMatrix(i, 23)))
            Next i
            ' Element 0 of both arrays is forced to 128, the stored form of a zero trim, whatever
            ' the matrix holds.
            array_IRPM(0) = 128
            array_IMAP(0) = 128
        Else
            RentaDex_Setwin.LeggiIntegratore(IntX.iniettore_gas.TabellaIntegratoreMAP, array_IMAP)
            RentaDex_Setwin.LeggiIntegratore(IntX.iniettore_gas.TabellaIntegratoreRPM, array_IRPM)
        End If


        IntX.LeggiPSIRPM()
        IntX.StopIntQuery()

        RentaDex_Browser.Enabled = True
    End Sub

End Module

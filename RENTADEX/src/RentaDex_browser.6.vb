' Partial form logic for the archive browser: it lists the files in the Diagrams folder into six
' link labels, builds the brand tree of the archives explorer from the subfolders of AexpPath, and
' routes menu, button and tree clicks to IntX, the setup window and the PDF manual. AexpMod, set
' by the radio buttons, picks how AEXPBuildXLC fills ArchivesExplorer. The configuration file
' chosen in OpenFile is loaded in its FileOk handler. wrs then pushes the loaded setup, sensor
' tables and integrators to the ECU through IntX in a fixed order. While it writes, the refresh
' timer and the form are disabled.
Imports System.IO
Imports VA5000.Languages
Imports RENTADEX.Variabili_applicazione
Imports VA5000.BitFunctions
Imports RENTADEX.RentaDex_Intx

Partial Public Class RentaDex_Browser
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Returns the file names in maindir\Diagrams with the folder part cut off; any exception ends
    ''' up returning Nothing.
    ''' </summary>
    Function OttieniSchemiDisponibili()

        Dim filearray() As String
        Dim path As String
        Dim crarray() As String
        Dim ind As Int32
        Dim tt As Integer
        Dim i As Integer

        Try

            path = maindir + "Diagrams"

            filearray = Directory.GetFiles(path, "*.*")

            filearray = Directory.GetFiles(path, "*.*")

            ' Sized to the file count, so an empty folder gives a zero-length array.
            ReDim crarray(filearray.Length - 1)

            For Each Files As String In filearray
                ind = Len(path)
                tt = Len(Files)

                ' Keeps only the text after the folder and its separator; e.g. with a 10-character
                ' path and a 16-character file path, Mid$(Files, 12, 5) gives the trailing
                ' "a.pdf".
                crarray(i) = Mid$(Files, ind + 2, tt - (ind + 1))

                i = i + 1
            Next

            Return crarray

        Catch
        End Try

    End Function

    ''' <summary>
    ''' Fills up to six link labels in order, each with its full path in Tag and a shared icon. With
    ''' fewer than six files, indexing past the end throws, the Catch ends the fill, and the
    ''' remaining labels stay as they were.
    ''' </summary>
    Sub aggiornaschemi()
        Dim diagrams() As String = OttieniSchemiDisponibili()

        Try

            LinkLabel1.Text = diagrams(0)
            LinkLabel1.Tag = maindir + "Diagrams\" + diagrams(0)
            PictureBox1.Image = ListaImmagini.Images(33)
            PictureBox1.Visible = True

            LinkLabel2.Text = diagrams(1)
            LinkLabel2.Tag = maindir + "Diagrams\" + diagrams(1)
            PictureBox2.Image = ListaImmagini.Images(33)
            PictureBox2.Visible = True

            LinkLabel3.Text = diagrams(2)
            LinkLabel3.Tag = maindir + "Diagrams\" + diagrams(2)
            PictureBox3.Image = ListaImmagini.Images(33)
            PictureBox3.Visible = True

            LinkLabel4.Text = diagrams(3)
            LinkLabel4.Tag = maindir + "Diagrams\" + diagrams(3)
            PictureBox4.Image = ListaImmagini.Images(33)
            PictureBox4.Visible = True

            LinkLabel5.Text = diagrams(4)
            LinkLabel5.Tag = maindir + "Diagrams\" + diagrams(4)
            PictureBox5.Image = ListaImmagini.Images(33)
            PictureBox5.Visible = True

            LinkLabel6.Text = diagrams(5)
            LinkLabel6.Tag = maindir + "Diagrams\" + diagrams(5)
            PictureBox6.Image = ListaImmagini.Images(33)
            PictureBox6.Visible = True

        Catch

        End Try
    End Sub

    ''' <summary>
    ''' Only "ByBrand" builds the tree; any other AexpMod just refreshes and sorts the existing
    ''' nodes.
    ''' </summary>
    Public Sub AEXPBuildXLC()

        Select Case AexpMod

            Case "ByBrand"

                Dim rootDir As New IO.DirectoryInfo(AexpPath)

                Dim dit As IO.DirectoryInfo
                Dim treeNodeX As TreeNode

                ' Images 0 to 10 are kept fixed and brand icons go from index 11 upward, so tincre
                ' doubles as the next icon slot.
                Dim tincre As Integer
                tincre = 11

                ArchivesExplorer.Nodes.Clear()
                ArchivesExplorer.Update()
                ArchivesExplorer.Refresh()

                For Each dit In rootDir.GetDirectories()
                    treeNodeX = New TreeNode
                    treeNodeX.Text = dit.Name
                    Try
                        ' Trims the list back to tincre entries so the next Add lands at index
                        ' tincre, when the list already holds at least that many images.
                        Do While ImageList1.Images.Count > tincre
                            ImageList1.Images().RemoveAt(ImageList1.Images.Count - 1)
                        Loop
                    Catch
                    End Try

                    If System.IO.File.Exists(rootDir.FullName & "\" & treeNodeX.Text & "\" & treeNodeX.Text & ".bmp") = True Then
                        ' The bitmap is copied before the Using block disposes the loaded image,
                        ' which releases the file on disk while the list keeps its own copy.
                        Using brandBmp As System.Drawing.Image = System.Drawing.Bitmap.FromFile(rootDir.FullName & "\" & treeNodeX.Text & "\" & treeNodeX.Text & ".bmp")
                            ImageList1.Images().Add(tincre, New System.Drawing.Bitmap(brandBmp))
                        End Using
                        treeNodeX.ImageIndex = tincre
                    Else
                        ' A copy of image 0 still fills the slot so later brands keep index =
                        ' tincre, while this node points at image 0.
                        ImageList1.Images().Add(tincre, ImageList1.Images(0))
                        treeNodeX.ImageIndex = 0
                    End If

                    'aggiungi il nodo all'elemento radice dell'albero
                    ArchivesExplorer.Nodes.Add(treeNodeX)
                    treeNodeX.NodeFont = New Font("Microsoft Sans Serif", 11, Drawing.FontStyle.Regular)

                    'AGGIUNGI A TITOLO PURAMENTE tecnico un nodo vuoto al nodo appena aggiunto  [ te lo togli dopo aver "verificato " che esistono sotto nodi]
                    treeNodeX.Nodes.Add("")


                    tincre = tincre + 1

                    ' For a node just created with one empty child, this holds, so the placeholder
                    ' is dropped and EnumerateDirs adds the real subfolders.
                    If treeNodeX.GetNodeCount(False) = 1 And treeNodeX.Nodes(0).Text = "" Then
                        'se non ci sono sotto nodi elimina il nodo vuoto creato in precedenza
                        treeNodeX.Nodes(0).Remove()
                        'entra nella ricorsione ed inizia a cercare i sotto nodi
                        EnumerateDirs(treeNodeX, ArchivesExplorer, AexpPath)
                    End If

                Next

                ' tincre minus 11 is the number of brand folders; e.g. three folders leave tincre
                ' at 14 and the label shows "3" plus the plural word, one folder picks the
                ' singular key.
                If tincre - 11 = 1 Then
                    'se hai trovato un solo modello
                    arcrep.Text = CStr(tincre - 11) & GetWord("1marpres")
                Else
                    arcrep.Text = CStr(tincre - 11) & GetWord("marpres")
                End If

        End Select



        ArchivesExplorer.Update()
        ArchivesExplorer.Refresh()
        ' Sorting after all nodes exist orders brands alphabetically by text.
        ArchivesExplorer.Sort()
        Me.Update()
        Me.Refresh()

    End Sub


    ''' <summary>
    ''' CheckedChanged fires for the button being unchecked as well, so the tree is rebuilt only for
    ''' the one that became checked; RadioButton3 is wired in but has no branch here.
    ''' </summary>
    Sub RadioButton1_CheckedChanged_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged, RadioButton2.CheckedChanged, RadioButton3.CheckedChanged
        If sender.name = "RadioButton1" Then
            If RadioButton1.Checked = True Then
                AexpMod = "ByBrand"
                AEXPBuildXLC()
            End If
        End If

        If sender.name = "RadioButton2" Then
            If RadioButton2.Checked = True Then
                ' With "ByPlaque", AEXPBuildXLC matches no case and only refreshes and sorts the
                ' existing tree.
                AexpMod = "ByPlaque"
                AEXPBuildXLC()
            End If
        End If

    End Sub

    Private Sub Button1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Sends command code 80 through IntX, then waits 200 before refreshing the status text.
        IntX.comando_out = 80
        IntX.attendi(200)
        IntX.AggiornaDescrizioneStato()
    End Sub

    Private Sub Button2_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        OpenPDFfile(1)
    End Sub
    ''' <summary>
    ''' The language comes from the first two letters of LangFile, e.g. "it..." gives
    ''' Manual_IMP6_IT.pdf; if that file is absent the English manual opens at the same page.
    ''' </summary>
    Public Sub OpenPDFfile(ByVal page As Integer)
        Dim filename, extension As String

        filename = "Manual_IMP6_"
        extension = Mid$(LangFile, 1, 2).ToUpper + ".pdf"

        If File.Exists(manuals_path + filename + extension) = True Then
            PDFpage(page, manuals_path + filename + extension)
        Else
            PDFpage(page, manuals_path + filename + "EN.pdf")
        End If


    End Sub
    Private Sub ToolStripMenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        IntX.get_ecu_identity()
        loadcme(Nothing)
    End Sub
    Private Sub ToolStripMenuItem3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem3.Click
        DelConfFile()
    End Sub
    Private Sub ToolStripMenuItem1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem1.Click
        OpenConfFile(ArchivesExplorer)
    End Sub

    Private Sub micrologobox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles micrologobox.Click
        ' The two named versions go to the producer site from VarApp; every other version goes to
        ' a fixed address.
        If VarApp.versione <> "Bluemec" And VarApp.versione <> "NITRO OXID" Then
            GoURL("www.developer.example")
        Else
            GoURL(VarApp.web_produttore)
        End If

    End Sub
    Private Sub LogoBox_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LogoBox.Click
        GoURL(VarApp.web_produttore)
    End Sub

    Private Sub ECULABEL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ECULABEL.Click
        'open set-up windows
        settarget = "ecuparam"
        setwinopen()
    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        Try

            ' The Defaults folder is created first so the dialog can open in it; the chosen file
            ' is handled in OpenFile_FileOk.
            If Directory.Exists(FexpPath & "\Defaults\") = False Then
                MkDir(FexpPath & "\Defaults\")
            End If

            OpenFile.Reset()
            OpenFile.InitialDirectory = FexpPath & "Defaults\"
            OpenFile.Filter = "Vendor Configuration File (*.xlc)|*.xlc"
            OpenFile.CheckPathExists = True

            OpenFile.ShowDialog()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub TreeView1_NodeMouseClick(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' treeviewbusy blocks re-entry while menu_drive runs and is reset outside the Try, so an
        ' exception does not leave it set.
        If treeviewbusy = False Then
            Try
                treeviewbusy = True
                Dim p As Point
                ' The node is found from the cursor position, and its Name is stored in the tree's
                ' Tag and passed to menu_drive as the command key.
                p = TreeView1.PointToClient(Cursor.Position)
                sender.tag = (TreeView1.GetNodeAt(p)).Name
                menu_drive(sender.tag)
            Catch
            End Try
            treeviewbusy = False
        End If
    End Sub

    Private Sub LinkLabel9_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel9.LinkClicked
        menu_drive(sender.tag)
    End Sub

    Private Sub OpenFile_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk

        ' ShowConfig loads the file and sets XLCVERSION; a False result only warns, the loaded
        ' settings stay.
        ShowConfig(OpenFile.FileName)

        If XLCVERSION = False Then
            Dim myecu_soft As String
            ' The warning names the ECU when a serial link is active, otherwise the software.
            If IntX.rs232_connection = True Then
                myecu_soft = "ECU"
            Else
                myecu_soft = "software"
            End If
            MessageBox.Show("This file could be not compatible with this " + myecu_soft + " version", VarApp.nome_applicazione & " " & versioneapplicazione, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End If

    End Sub

    Private Sub Button9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button9.Click
        ' LocalFile is cleared for the whole read sequence and set back to True once the fitting
        ' data has been read.
        IntX.LocalFile = False
        IntX.LeggiSetupIniettoreGas()
        IntX.ReadMap()
        IntX.LeggiSetupAvvisiAcutici()
        IntX.LeggiSoglieLivello()
        IntX.LeggiSetupRiduttore()
        IntX.LeggiSetupCanali()
        IntX.LeggiSetupCommutatore()
        IntX.LeggiSetupCalibratura()
        IntX.get_ecu_fittdata()
        IntX.LocalFile = True
    End Sub

    Private Sub Button10_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button10.Click
        writesettings()
    End Sub

    ''' <summary>
    ''' Writes the whole loaded configuration to the ECU. SwitchOnWriting at the start pairs with
    ''' RestoreOnWriting at the end, and the timer state saved here is restored afterwards.
    ''' </summary>
    Public Sub wrs()
        Dim ritornare1 As Boolean
        Dim wmsg As String
        Dim errmsg As String


        ritornare1 = IntX.RefreshTimer.Enabled
        IntX.RefreshTimer.Enabled = False


        IntX.SwitchOnWriting()

        IntX.attendi(500)

        'Set msg
        IntX.StartIntQuery("Writing Configuration..", 226)

        IntX.get_ecutype()

        IntX.get_ecu_identity_only()

        wmsg = "unknow"

        ' The form stays disabled until the end so the user cannot change data mid-write.
        Me.Enabled = False

        errmsg = IntX.ECU.identita.valore
        IntX.rs232_connection = True


        IntX.LocalFile = False
        ' The map is written twice, first with False then with True, with short waits between the
        ' steps.
        IntX.WriteMap_No_Switch(False)
        IntX.attendinoev(50)
        IntX.WriteMap_No_Switch(True)
        IntX.attendinoev(50)

        'code for setup
        IntX.ScriviSetupIniettoreGas(IntX.iniettore_gas.pwm_freq.valore, IntX.iniettore_gas.tempo_speed_up.valore, IntX.iniettore_gas.duty_cycle.valore, IntX.iniettore_gas.Res_min.valore, IntX.iniettore_gas.Res_max.valore, IntX.iniettore_gas.Offset.valore, IntX.iniettore_gas.RispApertura.valore)
        ' rs232_connection is False only while the map edit points are written, and True again for
        ' the remaining setup blocks.
        IntX.rs232_connection = False


        IntX.ScriviMapEditPoints()

        IntX.rs232_connection = True

        IntX.ScriviSetupAvvisiAcustici()
        IntX.attendinoev(50)
        IntX.ScriviSoglieLivello(array_levels(0), array_levels(1), array_levels(2), array_levels(3), IntX.commutatore.levelspeed.valore)
        IntX.ScriviSetupRiduttore()
        IntX.ScriviSetupCalibratura()
        IntX.ScriviSetupCanali(IntX.ECU.canali_impostati.valore)
        IntX.ScriviSetupRPM()
        IntX.attendinoev(50)
        IntX.ScriviSetupCommutatore(IntX.commutatore.tcomm.valore, IntX.commutatore.tacomm.valore, IntX.commutatore.pcommup.valore, IntX.commutatore.lowpcomm.valore, IntX.commutatore.F1.valore, IntX.commutatore.F2.valore, IntX.commutatore.F3.valore, IntX.commutatore.F4.valore)
        IntX.ScriviParIniez()
        IntX.ScriviPSIRPM(IntX.iniettore_gas.PSIRPM.valore)

        'code for table
        wmsg = "Temp sens"
        ' Each sensor table is staged in IntX.array_tabella (256 entries) before WriteTab sends it
        ' to the sensor's target.
        Array.Copy(array_STEMP, IntX.array_tabella, 256)
        IntX.WriteTab(IntX.temperatura.sensore)

        IntX.attendinoev(50)


        wmsg = "Gas sens"
        ' The gas table goes through the setup grid: filled from array_SPG, then read back as the
        ' "H" part (written only when ECU_type is 0) and the "L" part (always written).
        RentaDex_Setwin.TabgridInit(255)
        RentaDex_Setwin.AggiornaTabellaDaArrayARG(256, "A"c, 0, 65536, "D", array_SPG)
        RentaDex_Setwin.AggiornaArrayDaTabella(0, 255, "A"c, 0, 65536, "D", "H")
        If IntX.ECU.ECU_type.valore = 0 Then
            IntX.WriteTab(IntX.pressione.sensoregasH)
            IntX.attendinoev(50)

        End If
        RentaDex_Setwin.AggiornaArrayDaTabella(0, 255, "A"c, 0, 65536, "D", "L")
        IntX.WriteTab(IntX.pressione.sensoregas)
        IntX.attendinoev(50)


        wmsg = "Map sens"
        Array.Copy(array_SMAP, IntX.array_tabella, 256)
        IntX.WriteTab(IntX.pressione.sensoremap)
        IntX.attendinoev(50)


        wmsg = "BoardTemp sens"
        Array.Copy(array_SBTEMP, IntX.array_tabella, 256)
        IntX.WriteTab(IntX.temperatura.sensorepcb)
        IntX.attendinoev(50)

        wmsg = "Integrators"
        Dim tmpsourceecu As String
        ' SOURCE is switched from "ECU" to "ARR" while each integrator is written, and the saved
        ' value is put back after each group.
        tmpsourceecu = IntX.SOURCE
        If tmpsourceecu = "ECU" Then
            IntX.SOURCE = "ARR"
        End If
        RentaDex_Setwin.ScriviIntegratore(IntX.iniettore_gas.TabellaCompensatorePressioneGas, array_IPG)
        If tmpsourceecu = "ECU" Then
            IntX.SOURCE = "ARR"
        End If
        RentaDex_Setwin.ScriviIntegratore(IntX.iniettore_gas.TabellaIntegratoreTGAS, array_ITG)

        IntX.SOURCE = tmpsourceecu
        ' The "oCtANe" platform writes the saved integrator matrix instead of the separate MAP and
        ' RPM integrator tables.
        If IntX.platform = "Platform : oCtANe" Then
            IntX.SetMatrixInt(MatrixIntBK)
        Else
            If tmpsourceecu = "ECU" Then
                IntX.SOURCE = "ARR"
            End If
            RentaDex_Setwin.ScriviIntegratore(IntX.iniettore_gas.TabellaIntegratoreMAP, array_IMAP)
            If tmpsourceecu = "ECU" Then
                IntX.SOURCE = "ARR"
            End If
            RentaDex_Setwin.ScriviIntegratore(IntX.iniettore_gas.TabellaIntegratoreRPM, array_IRPM)
        End If
        IntX.SOURCE = tmpsourceecu


        wmsg = "Fitting Data"
        IntX.set_ecu_fittdata()

        ' After the fitting data, command 55 is sent and a 2000 wait follows before the ECU type
        ' and identity are read back with SOURCE set to "ECU".
        IntX.send_comm(55)

        IntX.attendi(2000)


        IntX.LocalFile = False
        IntX.SOURCE = "ECU"
        IntX.get_ecutype()

        IntX.get_ecu_identity_only()

        IntX.StopIntQuery()

        IntX.RefreshTimer.Enabled = ritornare1
        Me.Enabled = True

        IntX.RestoreOnWriting()

    End Sub

End Class

' Builds the main browser form's menu screens and fills its archive and file tree views from disk,
' with a few helpers for config files, day names and the settings window. Tree views load lazily:
' a directory node gets one empty placeholder child, and when it is about to expand, BeforeExpand
' removes the placeholder and calls EnumerateDirs to add the real subfolders and files. Each menu
' sub reuses the same LinkLabel and PictureBox slots through item_menu, which stores an English
' key in each label's Tag. Languages.RefreshForm is called after all of a menu's keys and its
' title and tip Tags are assigned.
Imports Microsoft.VisualBasic.FileIO
Imports System.IO
Imports System.Security.Permissions
Imports ChartFX.WinForms
Imports ChartFX.WinForms.Adapters
Imports Scripting


Partial Public Class RentaDex_Browser
    Inherits System.Windows.Forms.Form

    Public Sub ShowConfigWOS(ByVal File As String)
        ' ShowConfig runs first, so hiding the button afterwards means it stays hidden whatever
        ' ShowConfig did to it.
        ShowConfig(File)
        XLCViewer.Button1.Visible = False

    End Sub

#Region "APRI FILE CONFIGURAZIONE ECU"
    Public Sub ApriConfECU()
        ' Any runtime error in the steps below, such as a missing or unreadable file, jumps to
        ' ERRORE and the sub exits without a message.
        On Error GoTo ERRORE
        ' Reads whichever file is currently selected in the OpenFile dialog, so a file name must
        ' already be set there.
        Dim filenumb As New StreamReader(OpenFile.FileName)
        Dim Row As String
        'esamina il file .xlc in cerca di parametri ecu
        Row = filenumb.ReadLine()
        Row = filenumb.ReadLine()
        Row = filenumb.ReadLine()
        Row = filenumb.ReadLine()
        ' The first four lines are read one by one and not kept; everything after them is read in
        ' one piece.
        Row = filenumb.ReadToEnd

        filenumb.Close()
        filenumb = Nothing
        Exit Sub

ERRORE:
        Exit Sub
    End Sub
#End Region

#Region "CARICAMENTO CARTELLE E FILE PER EXPLORER"
    'Enumerates the subdirectories beneath a node
    Sub EnumerateDirs(ByVal oParent As TreeNode, ByVal SENDER As System.Windows.Forms.TreeView, ByVal BASEDIR As String)
        Dim d As System.IO.DirectoryInfo
        ' The node's FullPath is joined to the base folder, so the tree's path separator and node
        ' texts must match the folder names on disk for this path to exist.
        Dim dirInfo As New System.IO.DirectoryInfo(BASEDIR & "\" & oParent.FullPath & "\")
        ' Clearing first means calling this again on the same node rebuilds its children instead
        ' of adding duplicates.
        oParent.Nodes.Clear() 'First, clear out old junk
        Try
            For Each d In dirInfo.GetDirectories()
                Dim NewImpianto As New TreeNode
                NewImpianto.Text = d.Name
                NewImpianto.ImageIndex = 0

                Select Case SENDER.Name
                    Case "ArchivesExplorer"
                        ' Only the ByBrand mode styles nodes here, and only for parents at levels
                        ' 0 to 2, which get images 5, 6 and 7 in turn. Deeper levels and other
                        ' modes keep image 0.
                        Select Case Variabili_applicazione.AexpMod
                            Case "ByBrand"
                                Select Case oParent.Level
                                    Case 0
                                        NewImpianto.NodeFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                                        NewImpianto.ForeColor = Color.Black
                                        NewImpianto.ImageIndex = 5
                                    Case 1
                                        NewImpianto.NodeFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                                        NewImpianto.ForeColor = Color.Black
                                        NewImpianto.ImageIndex = 6
                                    Case 2
                                        NewImpianto.NodeFont = New Font("Microsoft Sans Serif", 10, FontStyle.Regular)
                                        NewImpianto.ForeColor = Color.Black
                                        NewImpianto.ImageIndex = 7
                                End Select


                        End Select
                    Case "FileExplorer"
                        NewImpianto.BackColor = Color.LimeGreen
                End Select
                oParent.Nodes.Add(NewImpianto)
                Dim di As System.IO.DirectoryInfo = d
                ' The empty child is a placeholder that shows an expand marker. BeforeExpand looks
                ' for it to decide whether the folder still needs loading.
                NewImpianto.Nodes.Add("")
                ' A folder with no subfolders and no files loses its placeholder at once, so it
                ' shows no expand marker.
                If di.GetDirectories.Length = 0 And di.GetFiles.Length = 0 Then
                    NewImpianto.Nodes.Item(0).Remove()
                Else
                    Try
                        Dim file As System.IO.FileInfo
                        Dim nomefile As String
                        Dim Expression
                        Expression = "*.*"
                        Select Case SENDER.Name
                            Case "ArchivesExplorer"
                                ' The archive tree lists only .xlc files. The file explorer lists
                                ' every file.
                                Expression = "*.xlc"
                            Case "FileExplorer"
                                Expression = "*.*"
                        End Select

                        For Each file In d.GetFiles(Expression)
                            Dim FileNode As New TreeNode
                            ' The last four characters are removed from the name, assumed to be a
                            ' dot plus a three-letter extension, so "car.xlc" becomes "car". A
                            ' name shorter than four characters gives Mid a negative length, which
                            ' throws and reaches the message box below.
                            nomefile = Mid(file.Name, 1, Len(file.Name) - 4)
                            FileNode.Text = d.Name & "\" & nomefile
                            FileNode.ImageIndex = 5
                            FileNode.SelectedImageIndex = 5
                            ' File nodes go under oParent, not under the new folder node, and
                            ' their text is prefixed with the folder name, e.g. "Fiat\car".
                            oParent.Nodes.Add(FileNode)
                        Next
                    Catch ex As Exception
                        MsgBox("Unable to enumerate files in " & oParent.FullPath & ":" & ex.ToString)
                    End Try
                End If
            Next
        Catch ex As Exception
            MsgBox("Unable to enumerate subfolders of " & oParent.FullPath & ":" & ex.ToString)

        End Try
    End Sub
#End Region


#Region "RESIZE EXPLORER"
    Private Sub frmDirDemo_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        If Me.WindowState = FormWindowState.Minimized Then
        End If
    End Sub
#End Region


    Private Sub TreeView1_BeforeExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles ArchivesExplorer.BeforeExpand

        Try
            Dim WordResult As String
            ' Only top-level nodes do this. The node's image is copied into slot 24 of
            ' ListaImmagini, the list item_menu draws from.
            If e.Node.Level = 0 Then ListaImmagini.Images(24) = ImageList1.Images(e.Node.ImageIndex)
            e.Node.SelectedImageIndex = e.Node.ImageIndex

            ' Loading happens only when the node's single child is the empty placeholder, so a
            ' folder is read from disk just once, on its first expansion.
            If e.Node.GetNodeCount(False) = 1 And e.Node.Nodes(0).Text = "" Then 'SE IL NODO DA ESPANDERE HA 1 NODO VUOTO
                e.Node.Nodes(0).Remove()      'ELIMINALO

                ' The sender's control name picks the base folder: AexpPath for the archive tree,
                ' FexpPath for the file tree.
                Select Case sender.NAME
                    Case "ArchivesExplorer"
                        EnumerateDirs(e.Node, sender, Variabili_applicazione.AexpPath) 'ENUMERA IL NODO PER MOSTRARE SOTTOCARTELLE E FILE
                    Case "FileExplorer"
                        EnumerateDirs(e.Node, sender, Variabili_applicazione.FexpPath) 'ENUMERA IL NODO PER MOSTRARE SOTTOCARTELLE E FILE
                End Select
            End If


            ' The status text depends on the node's level. The count includes the file nodes
            ' EnumerateDirs added beside the folders, and a count of exactly one picks the
            ' singular word key. For example, a level-1 node with 3 children shows its full path,
            ' " : 3" and the "allpres" word.
            Select Case e.Node.Level
                Case 0
                    If e.Node.Nodes.Count = 1 Then WordResult = Languages.GetWord("1instpres") Else WordResult = Languages.GetWord("instpres")
                    arcrep.Text = e.Node.Text & " : " & e.Node.Nodes.Count & WordResult
                Case 1
                    If e.Node.Nodes.Count = 1 Then WordResult = Languages.GetWord("1allpres") Else WordResult = Languages.GetWord("allpres")
                    arcrep.Text = e.Node.FullPath & " : " & e.Node.Nodes.Count & WordResult
                Case 2
                    If e.Node.Nodes.Count = 1 Then WordResult = Languages.GetWord("1instpres") Else WordResult = Languages.GetWord("instpres")
                    arcrep.Text = e.Node.FullPath & " : " & e.Node.Nodes.Count & WordResult

                Case 3
                    ' Level 3 shows the path followed by the node's own text instead of a count.
                    arcrep.Text = e.Node.FullPath & " : " & e.Node.Text
                Case Else
            End Select
        Catch ex As Exception
            MsgBox("Unable to expand node for " & e.Node.FullPath & ":" & ex.ToString)

        End Try
        Exit Sub
    End Sub

#Region "ENUMERA cartelle e file in explorer"
    'Enumerates the children of a node
    Private Sub EnumerateChildren(ByVal oParent As TreeNode)
        Dim d As System.IO.DirectoryInfo
        Dim f As System.IO.FileInfo
        ' Unlike EnumerateDirs, no base folder is prepended, so the parent node's FullPath must
        ' itself be a complete disk path.
        Dim dirInfo As New System.IO.DirectoryInfo(oParent.FullPath & "\")

        Try
            For Each d In dirInfo.GetDirectories()
                Dim NewImpianto As New TreeNode
                NewImpianto.Text = d.Name
                NewImpianto.ImageIndex = 0
                NewImpianto.SelectedImageIndex = 0
                oParent.Nodes.Add(NewImpianto)
                ' Every folder gets a placeholder child, even an empty one, so each folder shows
                ' an expand marker until it is opened.
                NewImpianto.Nodes.Add("")
            Next
        Catch ex As Exception
            MsgBox("Cannot list folders of " & oParent.FullPath & ":" & ex.ToString)
        End Try
        ' Folders and files are in separate Try blocks, so a failure listing subfolders still lets
        ' the files be listed.
        Try
            For Each f In dirInfo.GetFiles()
                Dim FileNode As New TreeNode
                ' File nodes show the name and size, e.g. "a.txt (120 bytes)", and get no
                ' placeholder because they cannot expand.
                FileNode.Text = f.Name & " (" & f.Length & " bytes)"
                FileNode.ImageIndex = 2
                oParent.Nodes.Add(FileNode)
            Next
        Catch ex As Exception
            MsgBox("Cannot list files in " & oParent.FullPath & ":" & ex.ToString)
        End Try
    End Sub
#End Region


#Region "Copia configurazione qs in sede di caricamento"
    Sub Setintxr(ByVal sourc As String)
        'Prima cancello il file
        Kill(My.Application.Info.DirectoryPath + "\" + "intxr.dll")
        System.IO.File.Copy(sourc, My.Application.Info.DirectoryPath + "\" + "intxr.dll")
    End Sub
#End Region

#Region "CONVERTE NUMERO NEL GIORNO DELLA SETTIMANA"
    Public Function get_dayofweek_it(ByVal nday As Short) As String
        Dim DayResult As String = ""
        ' Input 1 to 7 maps to Monday through Sunday; for example nday = 3 becomes case 2,
        ' Wednesday. Any other value matches no case and returns an empty string.
        Select Case nday - 1
            Case 0
                DayResult = Languages.GetWord("Monday")
            Case 1
                DayResult = Languages.GetWord("Tuesday")
            Case 2
                DayResult = Languages.GetWord("Wednesday")
            Case 3
                DayResult = Languages.GetWord("Thursday")
            Case 4
                DayResult = Languages.GetWord("Friday")
            Case 5
                DayResult = Languages.GetWord("Saturday")
            Case 6
                DayResult = Languages.GetWord("Sunday")
        End Select
        Return DayResult
    End Function
#End Region

#Region "Menu Base Principale"
    Sub menu_principale()
        reset_link_pic()
        ' The main menu hides the input boxes and labels that submenus may have shown, then shows
        ' the link labels again.
        caselle(False)
        etichette(False)
        linklabels(True)
        If VarApp.versione = "NITRO OXID" Then
            PictureSystem.Image = VarApp.highligt
        Else
            PictureSystem.Image = My.Resources.grafica_auto.A4
        End If
        Titolo.Tag = "Main Menu"
        Tips.Tag = "Choose a option"
        item_menu(LinkLabel1, "Management System", PictureBox1, 5)
        item_menu(LinkLabel2, "Feed System", PictureBox2, 11)
        item_menu(LinkLabel3, "ECU Parameters", PictureBox3, 9)
        item_menu(LinkLabel4, "Real Time Monitor", PictureBox4, 6)
        item_menu(LinkLabel5, "Application Setup", PictureBox5, 10)
        item_menu(LinkLabel6, "Diagrams", PictureBox6, 7)
        ' Slot 7 depends on ModType: the test panel entry for "FULL", otherwise About.
        If ModType = "FULL" Then
            item_menu(LinkLabel7, "TestPanel", PictureBox7, 34)
        Else
            item_menu(LinkLabel7, "About", PictureBox7, 12)

        End If
        item_menu(LinkLabel8, "Exit", PictureBox8, 13)

        ' The linktv link is only ever made visible here, for one specific versione value. No
        ' branch hides it again.
        If VarApp.versione = "Daldania" Then
            linktv.Visible = True
        End If

        Languages.RefreshForm(Me, ToolTip1)
    End Sub
#End Region

#Region "Menu Gestione"
    Sub menu_gestione()
        reset_link_pic()
        Titolo.Tag = "Management System"
        Tips.Tag = "Choose a option"
        If VarApp.versione = "NITRO OXID" Then
            PictureSystem.Image = VarApp.highligt
        Else
            PictureSystem.Image = My.Resources.grafica_auto.A4_highligt_ecu
        End If
        linklabels(True)
        ' Only slots 1 to 4 are set here. Other slots keep whatever reset_link_pic and linklabels
        ' leave them with.
        item_menu(LinkLabel1, "Switching", PictureBox1, 14)
        item_menu(LinkLabel2, "Level indication", PictureBox2, 15)
        item_menu(LinkLabel3, "Acoustic support", PictureBox3, 16)
        item_menu(LinkLabel4, "Sensors settings", PictureBox4, 19)

        Languages.RefreshForm(Me, ToolTip1)
    End Sub
#End Region

#Region "Menu Alimentazione oggetto: LabelInfeeds"
    Sub menu_alimentazione()
        reset_link_pic()
        Titolo.Tag = "Feed System"
        Tips.Tag = "Choose a option"
        If VarApp.versione = "NITRO OXID" Then
            PictureSystem.Image = VarApp.highligt_rail
        Else
            PictureSystem.Image = My.Resources.grafica_auto.A4_highligt_rail
        End If

        linklabels(True)
        item_menu(LinkLabel1, "Gas", PictureBox1, 21)
        item_menu(LinkLabel2, "Calibration", PictureBox2, 32)
        item_menu(LinkLabel3, "Channels", PictureBox3, 25)
        Languages.RefreshForm(Me, ToolTip1)
    End Sub
#End Region

#Region "Menu Parametri Centralina"

    Sub menu_parecu()
        linklabels(True)
        etichette(False)
        reset_link_pic()
        Titolo.Tag = "ECU Parameters"
        Tips.Tag = "Choose a option"
        If VarApp.versione = "NITRO OXID" Then
            PictureSystem.Image = VarApp.highligt_ecu
        Else
            PictureSystem.Image = My.Resources.grafica_auto.A4_highligt_ecu
        End If

        item_menu(LinkLabel1, "Identity", PictureBox1, 27)
        item_menu(LinkLabel2, "Diagnosis", PictureBox2, 30)
        item_menu(LinkLabel3, "Fitting data", PictureBox3, 28)
        item_menu(LinkLabel4, "Firmware", PictureBox4, 26)

        Languages.RefreshForm(Me, ToolTip1)
    End Sub
#End Region

#Region "Menu ABOUT"
    Sub menu_about()
        reset_link_pic()
        linklabels(False)
        Titolo.Tag = "About"
        ' Tips.Text is set directly, not through a Tag key, because the application name is shown
        ' as is, not translated.
        Tips.Text = VarApp.nome_applicazione
        If VarApp.versione = "NITRO OXID" Then
            PictureSystem.Image = VarApp.highligt
        Else
            PictureSystem.Image = My.Resources.grafica_auto.A4
        End If
        stbar.Visible = False
        Label1.Visible = True

        ' Clearing the Tags of links 1 to 7 stops the following RefreshForm from writing
        ' translated menu text into them. LinkLabel8's Tag is not cleared.
        LinkLabel1.Tag = ""
        LinkLabel2.Tag = ""
        LinkLabel3.Tag = ""
        LinkLabel4.Tag = ""
        LinkLabel5.Tag = ""
        LinkLabel6.Tag = ""
        LinkLabel7.Tag = ""

        ' Only the Tel, Fax, Web and Email captions are translated. The name, version, maker,
        ' address and contact values come straight from VarApp.
        Label1.Text = ("" _
            + vbCrLf + VarApp.nome_applicazione & " Version " & My.Application.Info.Version.ToString _
            + vbCrLf + VarApp.nome_produttore _
            + vbCrLf + vbCrLf + VarApp.indirizzo_produttore _
            + vbCrLf + Languages.GetWord("Tel") & " : " & VarApp.telefono _
            + vbCrLf + Languages.GetWord("Fax") & " : " & VarApp.fax _
            + vbCrLf + Languages.GetWord("Web") & " : " & VarApp.web_produttore _
            + vbCrLf + Languages.GetWord("Email") & " : " & VarApp.mail_produttore)

        Languages.RefreshForm(Me, ToolTip1)

    End Sub
#End Region

#Region "test panel"
    Sub menu_testpanel()
        TestPanel.Show()

    End Sub
#End Region

#Region "Menu Configurazione GAS oggetto: LabelSetUpGas"
    Sub menu_gas()
        reset_link_pic()
        linklabels(True)
        Titolo.Tag = "Feed System Gas"
        Tips.Tag = "Choose a option"
        If VarApp.versione = "NITRO OXID" Then
            PictureSystem.Image = VarApp.highligt_rail
        Else
            PictureSystem.Image = My.Resources.grafica_auto.A4_highligt_rail
        End If

        item_menu(LinkLabel1, "Basemap", PictureBox1, 18)
        If VarApp.versione <> "Quatero" Then
            ' LinkLabel9 shares PictureBox1 with LinkLabel1, using the same image index, so the
            ' picture is simply set again.
            item_menu(LinkLabel9, "BasemapPlus", PictureBox1, 18)
        End If

        item_menu(LinkLabel2, "Injector type", PictureBox2, 21)
        item_menu(LinkLabel3, "Pressure reducer", PictureBox3, 36)
        ' The single MatrInt entry appears only when both the platform string matches and
        ' MatrixIntFlag is set. Otherwise two entries, RPMInt and MapInt, are shown, the second in
        ' slot 7.
        If IntX.platform = "Platform : oCtANe" And MatrixIntFlag Then
            item_menu(LinkLabel4, "MatrInt", PictureBox4, 31)
        Else
            item_menu(LinkLabel4, "RPMInt", PictureBox4, 31)
            item_menu(LinkLabel7, "MapInt", PictureBox7, 35)
        End If
        item_menu(LinkLabel5, "Pressure compensatory", PictureBox5, 31)
        item_menu(LinkLabel6, "TempInt", PictureBox6, 29)


        If ModType = "EASY" Then
        End If

        Languages.RefreshForm(Me, ToolTip1)
    End Sub
#End Region

#Region "Menu Configurazione Benzina oggetto: LabelSetUpPetrol"
    ''' <summary>
    ''' No item_menu calls are made here, so this screen shows only the title, the tip and the
    ''' petrol image.
    ''' </summary>
    Sub menu_benzina()
        reset_link_pic()
        linklabels(True)
        If VarApp.versione = "NITRO OXID" Then
            PictureSystem.Image = VarApp.highligt_petrol
        Else
            PictureSystem.Image = My.Resources.grafica_auto.A4_highligt_petrol
        End If
        Titolo.Tag = "Feed System Petrol"
        Tips.Tag = "Choose a option"
        Languages.RefreshForm(Me, ToolTip1)
    End Sub
#End Region

#Region "CARICAMENTO MENU SCHEMI ECU"
    Sub menu_schemi()
        reset_link_pic()
        linklabels(True)
        If VarApp.versione = "NITRO OXID" Then
            PictureSystem.Image = VarApp.highligt
        Else
            PictureSystem.Image = My.Resources.grafica_auto.A4
        End If

        Titolo.Tag = "Diagrams"
        Tips.Tag = "Choose a option"
        ' The entries for this screen come from aggiornaschemi, not from item_menu calls here.
        aggiornaschemi()


        Languages.RefreshForm(Me, ToolTip1)

    End Sub
#End Region

#Region "parametri ecu 1: Identita"
    Sub menu_PARPC()
        linklabels(False)
        etichette(True)
        reset_link_pic()
        Titolo.Tag = "ECU Parameters"
        ' Like menu_about, this sets Tips.Text directly, while the title still goes through a Tag
        ' key.
        Tips.Text = "Choose a option"
        caselle(False)
        LinkLabel8.Visible = True

        Languages.RefreshForm(Me, ToolTip1)
    End Sub
#End Region


#Region "Aggiunta icona menu"
    ''' <summary>
    ''' target_link is an Object, so Tag and Text are late-bound and any control with those members
    ''' works. The English name goes into Tag as the lookup key, and the visible Text is its
    ''' translation.
    ''' </summary>
    Public Sub item_menu(ByVal target_link As Object, ByVal target_linkname As String, ByVal target_pic As PictureBox, ByVal target_picindex As Integer)
        target_link.tag = target_linkname
        target_link.text = Languages.GetWord(target_link.tag)
        ' target_picindex must be a valid index in ListaImmagini, or the lookup throws.
        target_pic.Image = ListaImmagini.Images(target_picindex)
        target_pic.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        target_pic.Visible = True

    End Sub
#End Region

#Region "SETTAGGIO FINESTRE INTERFACCIA-IMPIANTO"
    Sub setwinopen()
        ' Hiding before setting TopMost and showing again brings the settings window back on top
        ' even when it is already open.
        settaggio.Hide()
        ' Any exception from these steps is discarded, so a failure leaves the window in whatever
        ' state it had reached.
        Try
            settaggio.TopMost = True
            settaggio.Show()

            settaggio.setwinstart()
            settaggio.BringToFront()

        Catch
        End Try

    End Sub
#End Region
End Class

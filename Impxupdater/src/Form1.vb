Imports System.IO
Imports System.Net

Public Class Form1

    Dim program_files_loc As FileInfo()
    Dim languages_files_loc As FileInfo()
    Dim explorer_files_loc As FileInfo()
    Dim folders_server(1) As String

    Dim files_svr As New ArrayList

    Dim program_files_svr As New ArrayList 'Nomi e dim dei file del programma su server
    Dim languages_files_svr As New ArrayList 'Nomi e dim dei file relativi alle lingue su server
    Dim explorer_files_svr As New ArrayList 'Nomi e dim dei file di lite su server

    'Conterranno le dimensioni dei file su server
    Dim dim_program_files_svr As New ArrayList
    Dim dim_languages_files_svr As New ArrayList
    Dim dim_explorer_files_svr As New ArrayList

    'Conterranno la data e l'ora dell'ultima modifica dei file su server
    Dim data_ora_program_files_svr As New ArrayList
    Dim data_ora_languages_files_svr As New ArrayList
    Dim data_ora_explorer_files_svr As New ArrayList

    Dim files_to_update As New ArrayList
    Dim data_ora_files_to_update As New ArrayList

    Dim program_files_to_update As New ArrayList 'Contiene i file aggiornare nella cartella di installazione del programma
    Dim languages_files_to_update As New ArrayList 'Contiene i file da aggiornare relativi alle lingue
    Dim explorer_files_to_update As New ArrayList 'Contiene i file da aggiornare in MyDocuments

    Dim bytes_tot As Long
    Dim bytes_program_files As Long
    Dim bytes_languages_files As Long
    Dim bytes_explorer_files As Long

    Dim num_file_updating As Short = 1
    Dim install_folder As String

    Private WithEvents download As New WebClient
    Dim downloading As Boolean 'Booleana che ci serve per capire se si sta scaricando

    Dim program As String = "RENTADEX.exe"

    Dim cliente As String = ""

    Dim web_address As String

    Private VarApp As New VarApp.Applicazione


    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim percorso_app As String = My.Application.Info.DirectoryPath
        Dim Di As DirectoryInfo
        Dim Miofile() As FileInfo

        Di = New DirectoryInfo(percorso_app)
        Miofile = Di.GetFiles("*.exe")

        For i As Short = 0 To Miofile.Length - 1
            If Miofile(i).Name = "RENTADEX.exe" Then
                program = "RENTADEX.exe"
                Dim programma As String = "EXPLORER/"
                web_address = "http://www.vendor.example/NewUpdates/UPDATE/" & programma
                folders_server(0) = "languages"
                folders_server(1) = "explorer files"
                Exit For
            ElseIf Miofile(i).Name = "DEC eXPlorer Lite.exe" Then
                program = "DEC eXPlorer Lite.exe"
                Dim programma As String = "EXPLITE/"
                web_address = "http://www.vendor.example/NewUpdates/UPDATE/" & programma
                folders_server(0) = "languages"
                folders_server(1) = "explite files"
                Me.BackColor = Color.LightSlateGray
                Lbl_numfiles.BackColor = Color.LightSlateGray
                Exit For
            End If
        Next

        'Chiude il progamma per cui si sta cercando di scaricare l'aggiornamento
        Dim separa As String = program.Remove(program.Length - 4, 4)
        Dim proc As Process()
        Do
            proc = Process.GetProcessesByName(separa)
            If proc.Length > 0 Then
                proc(0).Kill()
                System.Threading.Thread.Sleep(300) 'Dà il tempo al processo di chiudersi
            End If
        Loop While proc.Length > 0

        Update_StatusStrip()
        Btn_download.Enabled = False
        Btn_cancel.Enabled = False

        Me.Icon = VarApp.Icon
        PictureBox1.Image = VarApp.LogoProd.Image
        Dim ver = VarApp.versione
        Select Case ver
            Case "BELRILIN"
                cliente = "Belrilin"
            Case "Quatero"
                cliente = "Quatero"
            Case "Daldania"
                cliente = "Daldania"
            Case "MG Fenbero"
                cliente = "Fenbero"
            Case "NITRO OXID"
                cliente = "Nx"
            Case "ValteDor"
                cliente = "ValteDor"
            Case Else
                MessageBox.Show("Unknown customer.Impxupdater will be closed.", "Impxupdater", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Application.Exit()

        End Select

        downloading = False 'Inizio l'update senza aver ancora scaricato nulla

        If Directory.Exists(My.Application.Info.DirectoryPath & "\Temp\") Then
            Directory.Delete(My.Application.Info.DirectoryPath & "\Temp\", True)
        End If

        If Not Directory.Exists(My.Application.Info.DirectoryPath & "\Updates\") Then
            Link_lbl.Visible = False
        Else
            Link_lbl.Visible = True
        End If

    End Sub

    'Function that return the path that the shortcut is pointing to.
    Private Function get_target_path(ByVal path_to_shortcut As String) As String
        Dim myShell As New IWshRuntimeLibrary.WshShell
        Dim myShortcut As IWshRuntimeLibrary.IWshShortcut
        myShortcut = myShell.CreateShortcut(path_to_shortcut)
        Return myShortcut.TargetPath
    End Function

    'Procedure that create the shortcut in Start->Program->DEC eXPlorer... for exe_file DEC_eXPlorer.exe in path_to_shortcut (Start->Program)
    'with the description the third parameter.
    Private Sub create_shortcut(ByVal exe_file As String, ByVal path_to_shortcut As String, ByVal description As String)
        Dim myShell As New IWshRuntimeLibrary.WshShell
        Dim myShortcut As IWshRuntimeLibrary.IWshShortcut
        myShortcut = myShell.CreateShortcut(path_to_shortcut & "\" & description)
        With myShortcut
            .TargetPath = My.Application.Info.DirectoryPath & "\" & exe_file
            .WindowStyle = 1
            .IconLocation = My.Application.Info.DirectoryPath & "\" & program & ",0"
            .Save()
        End With
    End Sub

    'Delete the shortcut that is pointing to exe_file DEC_eXPlorer.exe, found in directory path_to_shortcut 
    'Ex. path_to_shortcut Start->Program, Start->Program->DEC eXPlorer.
    Private Sub delete_shortcut(ByVal exe_file As String, ByVal path_to_shortcut As String)
        Dim file_str() As String
        Dim target_path As String
        file_str = Directory.GetFiles(path_to_shortcut, "*.lnk")

        For i As Short = 0 To file_str.Length - 1
            target_path = get_target_path(file_str(i))
            If target_path = My.Application.Info.DirectoryPath & "\" & exe_file Then
                File.Delete(file_str(i))
            End If
        Next
    End Sub

    'Modify the status strip between connected and disconnected.
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Update_StatusStrip()
    End Sub

    'Procedure that give the info about the connection to the software.
    Private Sub Update_StatusStrip()
        Try
            Dim myWebRequest As WebRequest = WebRequest.Create("http://www.vendor.example")
            Dim myWebResponse As WebResponse = myWebRequest.GetResponse()
            myWebResponse.Close()
            ToolStripStatusLabel2.ForeColor = Color.Lime
            ToolStripStatusLabel2.Text = "Connected"
        Catch ex As System.Net.WebException
            ToolStripStatusLabel2.ForeColor = Color.Red
            ToolStripStatusLabel2.Text = "Disconnected"
        End Try
        ToolStripStatusLabel3.Text = Now.ToString
    End Sub

    'Procedure that is called when the button Btn_download is clicked.
    Private Sub Btn_download_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_download.Click
        'Download procedere
        install_folder = My.Application.Info.DirectoryPath & "\Temp\"

        If Connection_available() Then

            If Not Directory.Exists(install_folder) Then Directory.CreateDirectory(install_folder) 'Questo è il path della cartella Temp, in cui verrà svolto il download


            Elenca_file_toupdate()

            Btn_check.Enabled = False
            Btn_download.Enabled = False
            Btn_cancel.Enabled = True
            downloading = True
            Try
                download.DownloadFileAsync(New Uri(web_address & cliente & "/" & files_to_update(0)), crea_directory(install_folder & files_to_update(0).Replace("/", "\")))
            Catch ex As Exception
                Btn_check.Enabled = True
                Btn_download.Enabled = True
                Btn_cancel.Enabled = False
                downloading = False
            End Try

        Else
            MessageBox.Show("Check if there is an available connection.", "Impxupdater", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub

    'When downloading is True the dialog cannot be closed.
    Private Sub Form1_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If downloading Then
            e.Cancel = True
        End If
    End Sub

    'Function that is called to create folders that does not exist.
    Private Function crea_directory(ByVal path As String) As String
        Dim folders() As String
        Dim index As String = ""

        folders = path.Split("\")
        For i As Short = 0 To folders.Length - 2
            index = index & folders(i) & "\"
        Next

        If Not Directory.Exists(index) Then Directory.CreateDirectory(index)
        Return path

    End Function

    'Procedure that list the file that has to be updated in the arraylist files_to_update an data_ora_files_to_update
    Private Sub Elenca_file_toupdate()
        If CheckedListBox1.GetItemChecked(0) Then
            For a As Short = 0 To program_files_to_update.Count - 1
                files_to_update.Add(program_files_to_update(a))
                data_ora_files_to_update.Add(data_ora_program_files_svr(a))
            Next
        End If

        If CheckedListBox1.GetItemChecked(1) Then
            For a As Short = 0 To languages_files_to_update.Count - 1
                files_to_update.Add(languages_files_to_update(a))
                data_ora_files_to_update.Add(data_ora_languages_files_svr(a))
            Next
        End If

        If CheckedListBox1.GetItemChecked(2) Then
            For a As Short = 0 To explorer_files_to_update.Count - 1
                files_to_update.Add(explorer_files_to_update(a))
                data_ora_files_to_update.Add(data_ora_explorer_files_svr(a))
            Next
        End If
    End Sub

    Private Sub DownloadComplete(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs) Handles download.DownloadFileCompleted
        If e.Cancelled Then

            If Directory.Exists(My.Application.Info.DirectoryPath & "\Temp\") Then
                Directory.Delete(My.Application.Info.DirectoryPath & "\Temp\", True)
            End If

            files_to_update.Clear()
            data_ora_files_to_update.Clear()

            CheckedListBox1.Items.Clear()
            ProgressBar1.Value = 0
            Lbl_numfiles.Text = ""
            Lbl_bytes.Text = ""
            Lbl_bytes_tot.Text = ""
            Btn_cancel.Enabled = False
            Btn_check.Enabled = True
            downloading = False
            num_file_updating = 1
        Else
            ProgressBar1.Value = 0
            Lbl_numfiles.Text = ""
            If num_file_updating = files_to_update.Count Then

                'spostare dalla cartella Temp la cartella presente a quella dell'eseguibile
                Install(install_folder)

                Lbl_bytes.Text = ""
                Lbl_bytes_tot.Text = ""
                num_file_updating = 1
                CheckedListBox1.Items.Clear()
                Btn_cancel.Enabled = False
                Btn_check.Enabled = False
                downloading = False

                MessageBox.Show("Download and installation completed with success.", "Impxupdater", MessageBoxButtons.OK, MessageBoxIcon.Information)
                If Link_lbl.Visible = False Then Link_lbl.Visible = True

            Else
                download.DownloadFileAsync(New Uri(web_address & cliente & "/" & files_to_update(num_file_updating)), crea_directory(install_folder & files_to_update(num_file_updating).Replace("/", "\")))
                num_file_updating += 1
            End If
        End If
    End Sub

    'Contollare nella cartella di installazione se ci sono file o cartelle che non sono stai installati che devono essere eliminati
    Private Sub Delete_Unused_Files()
        Dim path As String
        Dim di As DirectoryInfo
        Dim file_files() As FileInfo
        Dim this_files As New ArrayList 'ArrayList che contiene tutti i file trovati nella cartella della stessa categoria

        path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\"
        'esplorare le sottocartelle della cartella Diagrams e cancellare
        di = New DirectoryInfo(path & folders_server(1) & "\Diagrams")
        file_files = di.GetFiles("*.*")
        For i As Short = 0 To file_files.Length - 1
            If Not explorer_files_svr.Contains(folders_server(1) & "/Diagrams/" & file_files(i).Name) Then
                File.Delete(path & folders_server(1) & "\Diagrams\" & file_files(i).Name)
            End If
        Next

        path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\"
        'esplorare le sottocartelle della cartella Firmware e cancellare
        di = New DirectoryInfo(path & folders_server(1) & "\Firmware")
        file_files = di.GetFiles("*.*")
        For i As Short = 0 To file_files.Length - 1
            If Not explorer_files_svr.Contains(folders_server(1) & "/Firmware/" & file_files(i).Name) Then
                File.Delete(path & folders_server(1) & "\Firmware\" & file_files(i).Name)
            End If
        Next

        path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\"
        'esplorare le sottocartelle della cartella Gas Injectors e cancellare
        di = New DirectoryInfo(path & folders_server(1) & "\Gas Injectors")
        file_files = di.GetFiles("*.*")
        For i As Short = 0 To file_files.Length - 1
            If Not explorer_files_svr.Contains(folders_server(1) & "/Gas Injectors/" & file_files(i).Name) Then
                File.Delete(path & folders_server(1) & "\Gas Injectors\" & file_files(i).Name)
            End If
        Next

        path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\"
        'Esplorare le sottocartelle della cartella Sensors e cancellare
        di = New DirectoryInfo(path & folders_server(1) & "\Sensors")
        file_files = di.GetFiles("*.*")
        For i As Short = 0 To file_files.Length - 1
            If Not explorer_files_svr.Contains(folders_server(1) & "/Sensors/" & file_files(i).Name) Then
                File.Delete(path & folders_server(1) & "\Sensors\" & file_files(i).Name)
            End If
        Next
    End Sub

    'Procedura che copia i file scaricati dalla cartella di installazione e contenuta in Temp nella cartella di installazione
    Private Sub Install(ByVal source_folder As String)
        Dim path As String
        Dim di As DirectoryInfo
        Dim cartelle() As FileInfo

        di = New DirectoryInfo(source_folder)
        cartelle = di.GetFiles("*.*", SearchOption.TopDirectoryOnly)

        'Copia i file contenuti in di nella cartella di installazione
        path = My.Application.Info.DirectoryPath & "\"
        If cartelle.Length > 0 Then
            For i As Short = 0 To cartelle.Length - 1
                File.Copy(source_folder & cartelle(i).Name, path & cartelle(i).Name, True)
            Next
        End If

        'Copia la cartella delle lingue nella cartella di installazione
        If IO.Directory.Exists(source_folder & "languages\") Then
            path = My.Application.Info.DirectoryPath & "\languages\"
            CopyDirectory(source_folder & "languages\", path, True)
        End If

        'Copia la cartella Explorer Files
        If IO.Directory.Exists(source_folder & folders_server(1) & "\") Then
            path = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & folders_server(1) & "\"
            CopyDirectory(source_folder & folders_server(1) & "\", path, True)
        End If

        Write_log(source_folder)

        If Directory.Exists(My.Application.Info.DirectoryPath & "\Temp\") Then
            Directory.Delete(My.Application.Info.DirectoryPath & "\Temp\", True)
        End If

        For Each file As FileInfo In cartelle
            If file.Name.Contains(program) Then Update_shortcuts()
        Next


    End Sub

    'Funzione per comparare due date, ritorna -1 se la data1 è meno recente della data2, 0 se è uguale e 1 se è più recente
    Private Function MyDateCompare(ByVal dtstring1 As String, ByVal dtstring2 As String) As Integer
        Dim provider As New System.Globalization.CultureInfo("en-US")
        provider.DateTimeFormat.DateSeparator = "/"

        'Costruiamo il formato della data dello Status Bar
        Dim format As String = System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern & " " & System.Globalization.CultureInfo.CurrentCulture.DateTimeFormat.LongTimePattern
        Dim FORMATO1 As String = "dd/MM/yyyy HH:mm.ss"

        Dim dt1 As Date 'Data Server
        Dim dt2 As Date 'Data del file installato
        'Converte in un realTime la dtstring1 utilizzando la FORMATO1 e il provider in provider (che abbiamo definito en-US)
        Try
            dt1 = System.DateTime.ParseExact(dtstring1, FORMATO1, provider, System.Globalization.DateTimeStyles.None)
        Catch ex As Exception
        End Try
        'Converte in un realTime la dtstring2 utilizzando il FORMATO corrente del Sistema e come provider in provider il pc corrente cioè it
        Try
            dt2 = System.DateTime.ParseExact(dtstring2, format, System.Globalization.CultureInfo.CurrentCulture, System.Globalization.DateTimeStyles.None)
        Catch ex As Exception
        End Try
        Return Date.Compare(dt1, dt2)

    End Function

    'Procedure that write a log on an html file, in the folder C:\Program Files\DEC eXPlorer...\Updates\
    Private Sub Write_log(ByVal path As String)

        'Declare variable
        Dim path_updates As String
        Dim lista_files As New ArrayList

        'Array list lista_files_lingue
        Dim lista_files_lingue As New ArrayList
        Dim index As Short

        Dim lista_files_explorer As New ArrayList

        'Path dei file
        Dim dir_files As DirectoryInfo
        'Elenchiamo i file contenuti nella principale (Es.: C:\Documents and Settings\User\Dati Applicazioni\Import Express\...)
        dir_files = New DirectoryInfo(path)
        lista_files = elenca_files_in_dir(path, 0)
        'Elenchiamo i file contenuti nella cartella delle lingue
        If Directory.Exists(path & "languages\") Then
            dir_files = New DirectoryInfo(path & "languages\")
            lista_files_lingue = elenca_files_in_dir(path & "languages\", 0)
        End If

        'Inseriamo i file contenuti nella cartella Explorer Files (solo in EXPLORER/ )
        If Directory.Exists(path & folders_server(1) & "\") Then

            dir_files = New DirectoryInfo(path & folders_server(1) & "\")
            lista_files_explorer = elenca_files_in_dir(path & folders_server(1) & "\", 1)

        End If

        'Creiamo se non esiste la cartella C:\Program Files\DEC eXPlorer...\Updates\ per contenere i log dei files aggiornati
        If Not Directory.Exists(My.Application.Info.DirectoryPath & "\Updates\") Then _
        Directory.CreateDirectory(My.Application.Info.DirectoryPath & "\Updates\")

        'Impostiamo il percorso e il nome dell'html
        Dim current_date As String = Format(Now, "dd_MMMM_yyyy_HHmmss")
        path_updates = My.Application.Info.DirectoryPath & "\Updates\" & current_date & ".htm"
        'Creiamo il file html
        Dim sw As StreamWriter = New StreamWriter(path_updates)
        sw.WriteLine("Updated the following files:")
        sw.WriteLine("<br>")
        sw.WriteLine("<br>")
        sw.WriteLine("Date : " & Format(Now, "dd/MM/yyyy"))
        sw.WriteLine("<br>")
        sw.WriteLine("Hour : " & Format(Now, "HH.mm.ss"))
        sw.WriteLine("<br>")
        sw.WriteLine("<br>")
        'Vado a scrivere i file nella cartella principale nel file html
        For index = 0 To lista_files.Count - 1
            sw.WriteLine((My.Application.Info.DirectoryPath & "\") & lista_files(index) & "<br>")
        Next
        'Vado a scrivere i file nella cartella delle lingue nel file html
        For index = 0 To lista_files_lingue.Count - 1
            sw.WriteLine((My.Application.Info.DirectoryPath & "\languages\") & lista_files_lingue(index) & "<br>")
        Next
        'Files delle explorer contenuti in MyDocuments\Explorer Files\
        For index = 0 To lista_files_explorer.Count - 1
            sw.WriteLine((My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\" & folders_server(1) & "\") & lista_files_explorer(index) & "<br>")
        Next
        sw.Close()

    End Sub

    'Funzione che ritorna un arraylist contenente i file contenuti nella cartella path.
    Private Function elenca_files_in_dir(ByVal path As String, ByVal opt As Byte) As ArrayList
        Dim files As New ArrayList
        Dim dir_files As DirectoryInfo
        Dim lista_files() As FileInfo

        dir_files = New DirectoryInfo(path)
        lista_files = dir_files.GetFiles("*.*", CType(opt, SearchOption))

        For index As Short = 0 To lista_files.Length - 1
            files.Add(lista_files(index).FullName.Substring(path.Length))
        Next
        Return files
    End Function

    'Procedure that update shortcuts for DEC eXPlorer.exe
    Private Sub Update_shortcuts()
        Dim programs_split() As String 'Parti del percorso separate da \
        Dim target_path As String
        Dim file_files() As String
        Dim index As Short
        Dim esiste As Boolean = False
        Dim user_folder As String
        Dim version As String
        Dim info As System.Diagnostics.FileVersionInfo
        Dim start_menu_folder As String
        Dim start_menu_subfolder As String

        Dim programs_path As String
        Dim program_folder As String
        Dim desktop_path As String
        Dim desktop_folder As String


        If My.Computer.Info.OSFullName.Contains("XP") Then

            'è su XP
            info = System.Diagnostics.FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath & "\" & program)
            version = info.FileVersion

            'Riconosciamo il sistema operativo
            user_folder = Environment.GetEnvironmentVariable("ALLUSERSPROFILE")
            start_menu_folder = Environment.GetFolderPath(Environment.SpecialFolder.StartMenu)
            programs_split = start_menu_folder.Split("\"c)
            start_menu_subfolder = programs_split(programs_split.Length - 1)
            programs_path = Environment.GetFolderPath(Environment.SpecialFolder.Programs)
            programs_split = programs_path.Split("\"c)
            program_folder = programs_split(programs_split.Length - 1)
            desktop_path = Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            programs_split = desktop_path.Split("\"c)
            desktop_folder = programs_split(programs_split.Length - 1)
            'C:\Documents and Settings\All Users\Start Menu\Programs\DEC eXPlorer\DEC eXPlorer.lnk,
            'C:\Documents and Settings\All Users\Desktop\DEC eXPlorer.lnk
            Try
                file_files = Directory.GetFiles(user_folder & "\" & desktop_folder, "*.lnk", System.IO.SearchOption.TopDirectoryOnly)
            Catch ex As Exception

            End Try


            For index = 0 To file_files.Length - 1
                target_path = get_target_path(file_files(index))

                'If in cui verifichiamo se sul desktop è presente un collegamento che punta ad eseguire DEC_eXPlorer.exe
                If target_path = My.Application.Info.DirectoryPath & "\" & program Then
                    esiste = True
                    'Se il file trovato contiene DEC eXPlorer allora esiste sarà true quindi non verrà compiuta la creazione del collegamento
                    Try
                        My.Computer.FileSystem.RenameFile(file_files(index), VarApp.nome_applicazione & " " & version & ".lnk")
                        Exit For
                    Catch ex As Exception

                    End Try
                End If
            Next

            If Not esiste Then
                Try
                    'Se nessuno dei file contenuti in C:/...../Desktop punta a DEC_eXPlorer.exe allora effettuiamo la creazione del collegamento
                    create_shortcut(program, user_folder & "\" & desktop_folder, VarApp.nome_applicazione & " " & version & ".lnk")
                Catch ex As Exception

                End Try
            End If


            Try
                file_files = Directory.GetFiles(user_folder & "\" & start_menu_subfolder & "\" & program_folder, "*.lnk", System.IO.SearchOption.AllDirectories)
            Catch ex As Exception

            End Try

            esiste = False
            For index = 0 To file_files.Length - 1
                target_path = get_target_path(file_files(index))

                'If in cui verifichiamo se nel menu Start è presente un collegamento che punta ad eseguire DEC_eXPlorer.exe
                If target_path = My.Application.Info.DirectoryPath & "\" & program Then
                    esiste = True

                    'Se il file trovato contiene DEC eXPlorer allora esiste sarà true quindi non verrà compiuta la creazione del collegamento
                    Try
                        My.Computer.FileSystem.RenameFile(file_files(index), VarApp.nome_applicazione & " " & version & ".lnk")
                        Exit For
                    Catch ex As Exception

                    End Try
                End If

            Next

        ElseIf My.Computer.Info.OSFullName.Contains("Vista") Then

            Dim programdata() As String
            programdata = My.Application.Info.DirectoryPath.Split("\"c)

            user_folder = programdata(0)

            info = System.Diagnostics.FileVersionInfo.GetVersionInfo(My.Application.Info.DirectoryPath & "\" & program)
            version = info.FileVersion

            Try
                file_files = Directory.GetFiles(user_folder & "\Users\Public\Desktop", "*.lnk", System.IO.SearchOption.TopDirectoryOnly)
            Catch ex As Exception

            End Try

            For index = 0 To file_files.Length - 1
                target_path = get_target_path(file_files(index))

                'If in cui verifichiamo se sul desktop è presente un collegamento che punta ad eseguire DEC_eXPlorer.exe
                If target_path = My.Application.Info.DirectoryPath & "\" & program Then
                    esiste = True
                    'Se il file trovato contiene DEC eXPlorer allora esiste sarà true quindi non verrà compiuta la creazione del collegamento
                    Try
                        My.Computer.FileSystem.RenameFile(file_files(index), VarApp.nome_applicazione & " " & version & ".lnk")
                        Exit For
                    Catch ex As Exception

                    End Try
                End If
            Next

            If Not esiste Then
                Try
                    'Se nessuno dei file contenuti in C:/...../Desktop punta a DEC_eXPlorer.exe allora effettuiamo la creazione del collegamento
                    create_shortcut(program, user_folder & "\Users\Public\Desktop", VarApp.nome_applicazione & " " & version & ".lnk")
                Catch ex As Exception

                End Try
            End If

            Try
                file_files = Directory.GetFiles(user_folder & "\ProgramData\Microsoft\Windows\Start menu\Programs\", "*.lnk", System.IO.SearchOption.AllDirectories)
            Catch ex As Exception

            End Try

            esiste = False
            For index = 0 To file_files.Length - 1
                target_path = get_target_path(file_files(index))
                'If in cui verifichiamo se nel menu Start è presente un collegamento che punta ad eseguire DEC_eXPlorer.exe

                If target_path = My.Application.Info.DirectoryPath & "\" & program Then
                    esiste = True
                    'Se il file trovato contiene DEC eXPlorer allora esiste sarà true quindi non verrà compiuta la creazione del collegamento
                    Try
                        My.Computer.FileSystem.RenameFile(file_files(index), VarApp.nome_applicazione & " " & version & ".lnk")
                        Exit For
                    Catch ex As Exception

                    End Try
                End If

            Next

        End If

    End Sub

    'Procedura che copia il contenuto di una cartella in una directory di destinazione, se non specificato non viene sovrascritto il contenuto
    Private Sub CopyDirectory(ByVal SourcePath As String, ByVal DestPath As String, Optional ByVal Overwrite As Boolean = False)
        Dim SourceDir As New DirectoryInfo(SourcePath)
        Dim DestDir As New DirectoryInfo(DestPath)

        If SourceDir.Exists Then

            'Check if the destination directory exists.
            'If DestinationDirectory does not exist it throws a DirectoryNotFoundException.
            If Not DestDir.Parent.Exists Then
                Throw New DirectoryNotFoundException _
                            ("Destination directory does not exist: " + DestDir.Parent.FullName)
            End If

            'Create the destination directory
            If Not DestDir.Exists Then DestDir.Create()

            'Copying the files to the destination directory.
            For Each File As FileInfo In SourceDir.GetFiles

                If Overwrite = True Then
                    'Copy file and overwrite.
                    File.CopyTo(Path.Combine(DestDir.FullName, File.Name), True)
                Else
                    'Copy but don't overwrite.
                    If Not System.IO.File.Exists(Path.Combine(DestDir.FullName, File.Name)) Then
                        File.CopyTo(Path.Combine(DestDir.FullName, File.Name), False)
                    End If
                End If
            Next

            'calling CopyDirectory recursively.
            For Each SouceSubDir As DirectoryInfo In SourceDir.GetDirectories
                CopyDirectory(SouceSubDir.FullName, Path.Combine(DestDir.FullName, SouceSubDir.Name), Overwrite)
            Next
        Else
            Throw New DirectoryNotFoundException _
            ("Source directory does not exist: " + SourceDir.FullName)
        End If
    End Sub

    'Procedure that is called when a file is downloading.
    Private Sub Download_in_progress(ByVal sender As Object, ByVal e As System.Net.DownloadProgressChangedEventArgs) Handles download.DownloadProgressChanged
        Lbl_numfiles.Text = "Update " & num_file_updating & " out of " & files_to_update.Count & " in progress....."
        ProgressBar1.Value = e.ProgressPercentage
    End Sub

    'Cancella i file non utili nella Cache
    Private Sub Pulisci_cache()

        Dim strfile() As FileInfo = Nothing
        Dim di_cache As New DirectoryInfo(Environment.GetFolderPath(Environment.SpecialFolder.InternetCache))
        If di_cache.Exists Then
            strfile = di_cache.GetFiles("*.*", SearchOption.TopDirectoryOnly)
            For Each file As FileInfo In strfile
                If file.Extension = ".htm" Then
                    If file.Name.Contains("files_in_dir") Then
                        file.Delete()
                    End If
                End If
            Next
        End If

    End Sub

    'Button that check if are updates
    Private Sub Btn_check_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_check.Click

        Dim path_installazione As String
        Dim data_ora_server As String
        Dim data_ora_installed As String

        Dim sottostringa() As String
        Dim index As Short
        Dim conta As Integer

        Lbl_bytes.Text = ""
        If Connection_available() Then

            explorer_files_svr.Clear()
            languages_files_svr.Clear()
            program_files_svr.Clear()

            dim_explorer_files_svr.Clear()
            dim_languages_files_svr.Clear()
            dim_program_files_svr.Clear()

            data_ora_explorer_files_svr.Clear()
            data_ora_languages_files_svr.Clear()
            data_ora_program_files_svr.Clear()

            files_svr.Clear()
            program_files_to_update.Clear()
            languages_files_to_update.Clear()
            explorer_files_to_update.Clear()

            bytes_tot = 0
            bytes_program_files = 0
            bytes_languages_files = 0
            bytes_explorer_files = 0

            CheckedListBox1.Items.Clear()

            WebBrowser1.Navigate(web_address & cliente & "/files_in_dir.php")
            While Not WebBrowser1.ReadyState = WebBrowserReadyState.Complete
                Application.DoEvents()
            End While

            Try

                If files_svr(0) <> "" Then

                    For index = 0 To files_svr.Count - 2
                        'Ogni riga contiene data e ora, dimensione e nome del file separati da |
                        '2013-11-04 15:01:05|110052|languages/...|14|19
                        sottostringa = files_svr(index).Split("|")

                        If Not Resta_in_cartella(My.Application.Info.DirectoryPath & "\Temp\", sottostringa(2)) Then Continue For

                        If sottostringa(2).Contains(folders_server(0)) Then 'folders_server(0) is "languages"
                            languages_files_svr.Add(sottostringa(2))
                            dim_languages_files_svr.Add(sottostringa(1))
                            data_ora_languages_files_svr.Add(sottostringa(0))
                        ElseIf sottostringa(2).Contains(folders_server(1)) Then 'folders_server(1) is "explorer files"
                            explorer_files_svr.Add(sottostringa(2))
                            dim_explorer_files_svr.Add(sottostringa(1))
                            data_ora_explorer_files_svr.Add(sottostringa(0))
                        Else
                            program_files_svr.Add(sottostringa(2))
                            dim_program_files_svr.Add(sottostringa(1))
                            data_ora_program_files_svr.Add(sottostringa(0))
                        End If

                    Next

                    path_installazione = My.Application.Info.DirectoryPath & "\"
                    'Controllo se i file principali sono aggiornati
                    For index = 0 To program_files_svr.Count - 1

                        data_ora_server = data_ora_program_files_svr(index).ToString
                        data_ora_server = data_ora_server.Replace(".", ":") & ".00"

                        'Se non è presente l'aggiungiamo all'array che dovrà essere aggiornato e incremento della dimensione totale in byte 
                        If Not IsPresent(path_installazione & program_files_svr(index)) Then
                            program_files_to_update.Add(program_files_svr(index))
                            bytes_program_files += (dim_program_files_svr(index))
                        Else
                            If IsPresent(path_installazione & program_files_svr(index)) Then
                                data_ora_installed = CStr(LastUpdate(path_installazione & program_files_svr(index)))
                                conta = MyDateCompare(data_ora_server, data_ora_installed)
                                If conta > 0 Then
                                    program_files_to_update.Add(program_files_svr(index))
                                    bytes_program_files += (dim_program_files_svr(index))
                                End If

                            End If
                        End If

                    Next
                    'Scriviamo il numero di file che sono contenuti nella cartella principali (Es.: Program Files/Import Express) e che dovranno essere aggiornati
                    CheckedListBox1.Items.Add("Number of program files to update: " & program_files_to_update.Count, True)

                    'Controllo se i file nella cartella delle lingue Es.: C:\Impostazione Programmi\Import Express\languages\ sono aggiornati
                    path_installazione = My.Application.Info.DirectoryPath & "\"
                    For index = 0 To languages_files_svr.Count - 1

                        data_ora_server = data_ora_languages_files_svr(index).ToString
                        data_ora_server = data_ora_server.Replace(".", ":") & ".00"

                        If Not IsPresent(path_installazione & languages_files_svr(index).Replace("/", "\")) Then

                            languages_files_to_update.Add(languages_files_svr(index))
                            bytes_languages_files += (dim_languages_files_svr(index))

                        Else
                            If IsPresent(path_installazione & languages_files_svr(index).Replace("/", "\")) Then

                                data_ora_installed = CStr(LastUpdate(path_installazione & languages_files_svr(index).Replace("/", "\")))
                                conta = MyDateCompare(data_ora_server, data_ora_installed)
                                If conta > 0 Then

                                    languages_files_to_update.Add(languages_files_svr(index))
                                    bytes_languages_files += (dim_languages_files_svr(index))

                                End If

                            End If

                        End If

                    Next
                    'Scriviamo il numero di file che sono contenuti nella cartella delle lingue (Es.: C:\Impostazione Programmi\Import Express\languages\)
                    'e che dovranno essere aggiornati
                    CheckedListBox1.Items.Add("Number of languages files to update: " & languages_files_to_update.Count, True)

                    'Controllo se i file nella cartella explorer files (contenuta in MyDocuments) sono stati aggiornati 
                    path_installazione = My.Computer.FileSystem.SpecialDirectories.MyDocuments & "\"
                    For index = 0 To explorer_files_svr.Count - 1


                        data_ora_server = data_ora_explorer_files_svr(index).ToString
                        data_ora_server = data_ora_server.Replace(".", ":") & ".00"

                        If Not IsPresent(path_installazione & explorer_files_svr(index).Replace("/", "\")) Then

                            explorer_files_to_update.Add(explorer_files_svr(index))
                            bytes_explorer_files += (dim_explorer_files_svr(index))

                        Else
                            If IsPresent(path_installazione & explorer_files_svr(index).Replace("/", "\")) Then
                                data_ora_installed = CStr(LastUpdate(path_installazione & explorer_files_svr(index).Replace("/", "\")))
                                conta = MyDateCompare(data_ora_server, data_ora_installed)
                                If conta > 0 Then
                                    explorer_files_to_update.Add(explorer_files_svr(index))
                                    bytes_explorer_files += (dim_explorer_files_svr(index))
                                End If

                            End If

                        End If
                    Next
                    'Scriviamo il numero di files contenuti in  MyDocuments > Explorer Files > ... che dovranno essere aggiornati
                    CheckedListBox1.Items.Add("Number of " & folders_server(1) & " to update: " & explorer_files_to_update.Count, True)

                    If program_files_to_update.Count <> 0 Or languages_files_to_update.Count <> 0 Or explorer_files_to_update.Count <> 0 Then

                        Btn_download.Enabled = True
                        Btn_cancel.Enabled = False
                        Btn_check.Enabled = False

                    Else
                        MessageBox.Show("There aren't available updates", "Impxupdater", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show("The server doesn't answer.", "Impxupdater", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                End If

            Catch
                MessageBox.Show("There aren't available updates", "Impxupdater", MessageBoxButtons.OK, MessageBoxIcon.Information)

            End Try

        Else
            MessageBox.Show("Check if there is an available connection.", "Impxupdater", MessageBoxButtons.OK, MessageBoxIcon.Warning)

        End If


    End Sub

    'Function that check that a relative file name from the server stays inside the base folder
    Private Function Resta_in_cartella(ByVal base As String, ByVal relativo As String) As Boolean
        Dim base_completa As String = IO.Path.GetFullPath(base)
        If Not base_completa.EndsWith(IO.Path.DirectorySeparatorChar) Then base_completa &= IO.Path.DirectorySeparatorChar
        Dim completo As String
        Try
            completo = IO.Path.GetFullPath(IO.Path.Combine(base_completa, relativo.Replace("/", "\")))
        Catch ex As Exception
            Return False
        End Try
        Return completo.StartsWith(base_completa, StringComparison.OrdinalIgnoreCase)
    End Function

    'Function that check if the file is in the folder the folder input_User/Impexp_install_folder/
    Private Function IsPresent(ByVal path As String) As Boolean
        If File.Exists(path) Then 'path "~/...file.exe"
            Return True
        Else
            Return False
        End If
    End Function

    'Function that return the data of the last update of a file.
    Private Function LastUpdate(ByVal path As String) As DateTime
        Dim ultimo_agg As DateTime = File.GetLastWriteTimeUtc(path).AddHours(1)
        Return ultimo_agg
    End Function

    'Function that check that a connection is active
    Private Function Connection_available() As Boolean
        Try
            Dim myWebRequest As WebRequest = WebRequest.Create("http://www.vendor.example")
            Dim myWebResponse As WebResponse = myWebRequest.GetResponse()
            myWebResponse.Close()
            Return True
        Catch ex As System.Net.WebException
            Return False
        End Try
    End Function

    'Update the data that are relative to the selected component. 
    Private Sub CheckedListBox1_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles CheckedListBox1.ItemCheck
        Dim exchange As Long
        Select Case e.Index
            Case 0
                exchange = bytes_program_files
            Case 1
                exchange = bytes_languages_files
            Case 2
                exchange = bytes_explorer_files
        End Select

        If e.NewValue = CheckState.Checked Then
            bytes_tot += exchange
        ElseIf e.NewValue = CheckState.Unchecked Then

            bytes_tot -= exchange
        End If
        If bytes_tot < 1024 Then
            Lbl_bytes_tot.Text = bytes_tot & " Bytes"
        ElseIf bytes_tot >= 1024 And bytes_tot < (1024 ^ 2) Then
            Lbl_bytes_tot.Text = Format(bytes_tot / 1024, "0.##") & " KB"
        Else
            Lbl_bytes_tot.Text = Format(bytes_tot / (1024 ^ 2), "0.##") & " MB"
        End If
    End Sub

    'Update the size of the selected component.
    Private Sub CheckedListBox1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CheckedListBox1.SelectedIndexChanged
        'Procedura che legge qual'è selezionato per inserisre il vautlo della dimensione Lbl_bytes
        Dim ricevi_dati As Long
        Select Case CheckedListBox1.SelectedIndex
            Case 0
                ricevi_dati = bytes_program_files
            Case 1
                ricevi_dati = bytes_languages_files
            Case 2
                ricevi_dati = bytes_explorer_files
        End Select

        If ricevi_dati < 1024 Then
            Lbl_bytes.Text = ricevi_dati & " Bytes"
        ElseIf ricevi_dati >= 1024 And ricevi_dati < (1024 ^ 2) Then
            Lbl_bytes.Text = Format(ricevi_dati / 1024, "0.##") & " KB"
        Else
            Lbl_bytes.Text = Format(ricevi_dati / (1024 ^ 2), "0.##") & " MB"
        End If

    End Sub

    'Procedure that stop the download.
    Private Sub Btn_cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_cancel.Click
        download.CancelAsync()
    End Sub

    'Procedure executate when the download of files_in_dir.php is completed
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As System.Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Dim my_str As String
        my_str = WebBrowser1.Document.Body.InnerHtml
        files_svr = Elimina_tag(my_str)
    End Sub

    'Delete tag from the string from the download of files_in_dir.php
    Private Function Elimina_tag(ByVal stringa As String) As ArrayList
        Dim elabora As New System.Text.RegularExpressions.Regex("<[^>]*>")
        Dim files As New ArrayList
        Elimina_tag = files

        Dim nuova_stringa As String
        nuova_stringa = elabora.Replace(stringa, "*")
        files.AddRange(nuova_stringa.Split(CChar("*")))

    End Function

    'Take control of the button Btn_check with the mouse and than show a tooltip
    Private Sub Btn_check_tooltip(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_check.MouseHover
        ToolTip1.SetToolTip(Btn_check, "Check for updates")
    End Sub

    'Take control of the button Btn_download with the mouse and than show a tooltip
    Private Sub Btn_download_tooltip(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_download.MouseHover
        ToolTip1.SetToolTip(Btn_download, "Download updates")
    End Sub

    'Take control of the button btn cancel with the mouse and than show a tooltip
    Private Sub Btn_cancel_tooltip(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_cancel.MouseHover
        ToolTip1.SetToolTip(Btn_cancel, "Cancel download")
    End Sub

    'Open the folder where the updates reports are located.
    Private Sub Link_lbl_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles Link_lbl.LinkClicked
        If Directory.Exists(My.Application.Info.DirectoryPath & "\Updates\") Then
            Process.Start("explorer.exe", My.Application.Info.DirectoryPath & "\Updates\")
        End If
    End Sub
End Class

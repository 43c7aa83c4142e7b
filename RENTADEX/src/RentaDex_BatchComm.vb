''' <summary>
''' Runs one service command against the connected interface, either typed into two boxes or loaded
''' from a .bsf script file. Input comes from Button1 or OpenFile_FileOk and goes through sendcomm,
''' which upper-cases it, into Runprocess. Runprocess pauses the browser form and IntX's refresh
''' timer, dispatches on the process name and restores both afterwards. Most branches end in
''' CommandExecuted or CommandUnknow, which report by message box and close the form. The browser
''' form stays disabled while this form is open, and FormClosed re-enables it however the form
''' closes.
''' </summary>
Public Class RentaDex_BatchComm

    Private Sub RentaDex_BatchComm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RentaDex_Browser.Enabled = False
        ' In EASY mode the form skips manual entry, goes straight to the script file dialog and
        ' then closes.
        If ModType = "EASY" Then
            Button3_Click(Nothing, Nothing)
            Me.Close()
        End If
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        RentaDex_Browser.Enabled = True
        Me.Close()
    End Sub

    Private Sub RentaDex_BatchComm_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        RentaDex_Browser.Enabled = True
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        sendcomm()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Both boxes are upper-cased, so the Select Case keys below match whatever case was typed or
    ''' stored, and ON/OFF parameters compare correctly.
    ''' </summary>
    Private Sub sendcomm()
        process.Text = process.Text.ToUpper
        parameters.Text = parameters.Text.ToUpper
        Runprocess(process.Text, parameters.Text)
    End Sub


    ''' <summary>
    ''' The process name picks the branch and param carries its arguments. The timer and browser are
    ''' re-enabled at the end even when a branch has already closed the form.
    ''' </summary>
    Public Sub Runprocess(ByVal process As String, ByVal param As String)
        RentaDex_Browser.Enabled = False
        IntX.RefreshTimer.Enabled = False
        IntX.modalita = "-"
        Select Case process
            Case "38REST" 'SAPB Read Register
                Try
                    IntX.RawWrite(86, 24, 128)
                    CommandExecuted()
                Catch
                    CommandUnknow()
                End Try
            ' CMRES does not talk to the interface here; it only sets flags and buttons on the
            ' settings window and then opens it.
            Case "CMRES" 'Reset Rapido Sensori CMRES 
                settarget = "firmware"
                CMRESMODE = True
                RentaDex_Browser.settaggio.Button23.Visible = False
                RentaDex_Browser.settaggio.ButtonRES.Visible = True
                RentaDex_Browser.setwinopen()
                CommandExecuted()

            Case "CMD" 'Comandi
                Me.Enabled = False
                Dim arg As String = param
                Dim COMND As Integer
                Select Case arg
                    Case "RESTART"
                        COMND = &H44 'reset ECU
                        CommandExecuted()
                    Case "SWAP"
                        COMND = &H50  'Swap page 
                        CommandExecuted()
                    Case "REBOOT"
                        COMND = &H37  '55_REBOOT
                        CommandExecuted()
                    Case "PINGPONG"
                        COMND = &H55  'PingPong
                        CommandExecuted()
                    Case "GASINJTEST"
                        COMND = &H65  'Gas_Injector_Test
                        CommandExecuted()
                End Select
                IntX.comando_out = COMND
                Me.Enabled = True

            Case "CANEXP" 'CAN Explorer
                RentaDex_CANInt.Show()

            ' Runs only when param is non-empty and parses to a positive number. Any other value
            ' does nothing and shows no message.
            Case "CHREST"
                If param <> "" And Val(param) > 0 Then
                    Me.Enabled = False
                    IntX.channelrestorer(Val(param))
                    CommandExecuted()
                    Me.Enabled = True
                End If

            Case "CHPOLL"
                Me.Enabled = False
                ' CHPOLL is the same call as CHREST with a channel of 0.
                IntX.channelrestorer(Val(0))
                CommandExecuted()
                Me.Enabled = True

            Case "INIT" 'init_mode
                Select Case param
                    Case "OFF"
                        InitMode = False
                        ' The setting is stored under HKEY_LOCAL_MACHINE, and CreateSubKey opens
                        ' the key or creates it if it is absent.
                        My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\RENDARA\IMP6SOFT").SetValue("InitMode2", InitMode)
                        CommandExecuted()
                    Case "ON"
                        InitMode = True
                        My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\RENDARA\IMP6SOFT").SetValue("InitMode2", InitMode)
                        CommandExecuted()
                    Case Else
                        CommandUnknow()
                End Select

            Case "DBG"
                Select Case param 'Serial debbug mode
                    Case "ON"
                        IntX.DebugMode = True
                        CommandExecuted()
                    Case "OFF"
                        IntX.DebugMode = False
                        CommandExecuted()
                    Case Else
                        CommandUnknow()
                End Select

            Case "COMDBG"
                Select Case param 'Serial debbug mode
                    Case "ON"
                        IntX.ConDebugMode = True
                        CommandExecuted()
                    Case "OFF"
                        IntX.ConDebugMode = False
                        CommandExecuted()
                    Case Else
                        CommandUnknow()
                End Select

            ' param must be three comma-separated integers, as in "86,24,128", which equals the
            ' 38REST call. A missing part or a non-numeric one throws and lands in CommandUnknow.
            Case "RWR" 'Raw Write
                Try
                    Dim ADD As Integer = param.Split(",")(0)
                    Dim ADD2 As Integer = param.Split(",")(1)
                    Dim BITTOSET As Integer = param.Split(",")(2)
                    IntX.RawWrite(ADD, ADD2, BITTOSET)
                    CommandExecuted()
                Catch
                    CommandUnknow()
                End Try

            ' Needs two comma-separated integers. On success the form closes without a success
            ' message.
            Case "RRD" 'Raw Read
                Try
                    Dim ADD As Integer = param.Split(",")(0)
                    Dim ADD2 As Integer = param.Split(",")(1)
                    IntX.RawReader(ADD, ADD2)
                    Me.Close()
                Catch
                    CommandUnknow()
                End Try

            Case Else
                CommandUnknow()

        End Select
        IntX.RefreshTimer.Enabled = True
        RentaDex_Browser.Enabled = True
    End Sub

    Public Sub checkcommand()

    End Sub

    ''' <summary>
    ''' Both reporting methods close the form, so the caller's remaining code still runs after the
    ''' close.
    ''' </summary>
    Public Sub CommandExecuted()
        MsgBox("Successfully operation!", MsgBoxStyle.Information)
        Me.Close()
    End Sub
    Public Sub CommandUnknow()
        MsgBox("Wrong command or syntax error!", MsgBoxStyle.Critical)
        Me.Close()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        OpenFile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        OpenFile.FileName = ""
        OpenFile.Filter = "Batch Script File (*.bsf)|*.bsf"
        OpenFile.CheckPathExists = True
        OpenFile.ShowDialog()
    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click
        SaveFile.InitialDirectory = My.Computer.FileSystem.SpecialDirectories.Desktop
        SaveFile.FileName = ""
        SaveFile.Filter = "Batch Script File (*.bsf)|*.bsf"
        SaveFile.CheckPathExists = True
        SaveFile.ShowDialog()
    End Sub

    Private Sub OpenFile_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenFile.Disposed
        Me.Close()
    End Sub

    ''' <summary>
    ''' ApriScriptFile returns the process name at index 0 and its parameters at index 1, which fill
    ''' the boxes before sendcomm runs them as if typed.
    ''' </summary>
    Private Sub OpenFile_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFile.FileOk
        Dim scr(2) As String
        scr = Crypto.ApriScriptFile(OpenFile.FileName)
        process.Text = scr(0)
        parameters.Text = scr(1)
        IntX.attendi(100)
        sendcomm()
        IntX.attendi(100)
        ' Disposing the dialog raises OpenFile_Disposed, which closes this form. It comes after
        ' the command: the boxes of a closed form no longer hold their text under Mono.
        OpenFile.Dispose()
        Me.Close()
    End Sub

    ''' <summary>
    ''' Saves the boxes exactly as typed; they are upper-cased only when the script is later run.
    ''' </summary>
    Private Sub SaveFile_FileOk(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SaveFile.FileOk
        Crypto.SalvaScriptFile(SaveFile.FileName, process.Text, parameters.Text)
    End Sub

    Private Sub OpenFile_HelpRequest(ByVal sender As Object, ByVal e As System.EventArgs) Handles OpenFile.HelpRequest

    End Sub
End Class

Option Strict Off
Option Explicit On 
''' <summary>
''' Wraps Win32 registry calls, declared here through their ANSI entry points, with helpers that
''' read a string value, open a parent key, delete a leaf key, delete a key tree recursively and
''' delete a value. Each of these helpers takes a scelta mode: 0 returns quietly, 1 raises a VB
''' error whose text comes from the system through ApiRaiseIf, ApiRaise and ApiError, and 2 shows a
''' critical message box. A handle opened with RegOpenKeyEx is closed by the routine that opened it,
''' except CercaKeyMadre, which hands its open handle back to the caller. At startup LoadApp calls
''' aggiorna_utente, which reads the user name and an init flag from HKEY_LOCAL_MACHINE through the
''' managed registry API, and then picks the login or the splash form.
''' </summary>
Module ConfigReg

#Region "Dichiarazione delle funzioni API del registro di windows"
    ''' <summary>
    ''' Called only by HyperJump, which passes its return value straight back to its own caller.
    ''' </summary>
    Declare Function ShellExecute Lib "shell32.dll" Alias "ShellExecuteA" _
            (ByVal hWnd As Integer, ByVal lpOperation As String, _
            ByVal lpFile As String, ByVal lpParameters As String, _
            ByVal lpDirectory As String, ByVal nShowCmd As Integer) As Integer

    Public Declare Function RegQueryValue Lib "advapi32.dll" Alias "RegQueryValueA" _
        (ByVal hkey As Integer, ByVal lpSubKey As String, _
        ByVal lpValue As String, ByRef lpcbValue As Integer) As Integer

    ''' <summary>
    ''' This second declaration of RegQueryValueExA takes a ByVal String buffer, so the API writes
    ''' the characters into a string allocated beforehand. RegQueryValueEx below declares the same
    ''' entry point with an Object data argument, and the code here calls that one first, passing no
    ''' buffer, to learn the size.
    ''' </summary>
    Declare Function RegQueryValueExStr Lib "advapi32" Alias "RegQueryValueExA" _
        (ByVal hkey As Integer, ByVal lpValueName As String, _
        ByVal lpReserved As Integer, ByRef lpType As Integer, _
        ByVal szData As String, ByRef lpcbData As Integer) As Integer

    Declare Function RegSetValue Lib "advapi32.dll" Alias "RegSetValueA" ( _
            ByVal hkey As Integer, _
            ByVal lpSubKey As String, _
            ByVal dwType As Integer, _
            ByVal lpData As String, _
            ByVal cbData As Integer) As Integer

    'Dichiarare/definire API stringa Function RegDeleteKey
    Declare Function RegDeleteKey Lib "advapi32.dll" Alias "RegDeleteKeyA" ( _
        ByVal hkey As Integer, _
        ByVal lpSubKey As String) As Integer

    'Dichiarare/definire API stringa Function RegEnumKeyEx
    Declare Function RegEnumKeyEx Lib "advapi32.dll" Alias "RegEnumKeyExA" (ByVal hkey As Integer, _
        ByVal dwIndex As Integer, _
        ByVal lpName As String, _
        ByRef lpcbName As Integer, _
        ByRef lpReserved As Integer, _
        ByVal lpClass As String, _
        ByRef lpcbClass As Integer, _
        ByRef lpftLastWriteTime As FILETIME _
        ) As Integer

    'Dichiarare/definire API stringa Function RegOpenKeyEx
    Declare Function RegOpenKeyEx Lib "advapi32.dll" Alias "RegOpenKeyExA" (ByVal hkey As Integer, _
        ByVal lpSubKey As String, _
        ByVal ulOptions As Integer, _
        ByVal samDesired As Integer, _
        ByRef phkResult As Integer _
        ) As Integer

    Declare Function RegQueryValueEx Lib "advapi32.dll" Alias "RegQueryValueExA" (ByVal hkey As Integer, _
        ByVal lpValueName As String, _
        ByVal lpReserved As Integer, _
        ByRef lpType As Integer, _
        ByRef lpData As Object, _
        ByRef lpcbData As Integer _
        ) As Integer

    Declare Function RegCloseKey Lib "advapi32.dll" _
                            (ByVal hkey As Integer) As Integer

    ''' <summary>
    ''' ApiError calls this with the FROM_SYSTEM and IGNORE_INSERTS flags to turn an API error code
    ''' into its system message text.
    ''' </summary>
    Public Declare Function FormatMessage Lib "KERNEL32" _
        Alias "FormatMessageA" (ByVal dwFlags As Integer, ByRef lpSource As Object, ByVal dwMessageId As Integer, _
        ByVal dwLanguageId As Integer, ByVal lpBuffer As String, ByVal nSize As Integer, ByRef Arguments As Integer) _
        As Integer

    Declare Function RegDeleteValue Lib "advapi32.dll" Alias "RegDeleteValueA" (ByVal hkey As Integer, _
        ByVal lpValueName As String) As Integer

    Declare Function GetSystemDirectory Lib "KERNEL32" _
            Alias "GetSystemDirectoryA" _
            (ByVal lpBuffer As String, ByVal nSize As Integer) _
            As Integer

    Declare Function RegCreateKeyEx Lib "advapi32.dll" Alias "RegCreateKeyExA" _
            (ByVal hkey As Integer, ByVal lpSubKey As String, _
            ByVal Reserved As Integer, ByVal lpClass As String, _
            ByVal dwOptions As Integer, ByVal samDesired As Integer, _
            ByRef lpSecurityAttributes As SECURITY_ATTRIBUTES, _
            ByRef phkResult As Integer, ByRef lpdwDisposition As Integer) _
            As Integer
#End Region

#Region "Struttura delle costanti utilizzate dal registro di windows"
    ''' <summary>
    ''' ApiError ORs the first two flags: FROM_SYSTEM takes the text from the system message table,
    ''' and IGNORE_INSERTS leaves any placeholders in it unexpanded.
    ''' </summary>
    Public Const FORMAT_MESSAGE_FROM_SYSTEM As Short = &H1000S
    Public Const FORMAT_MESSAGE_IGNORE_INSERTS As Short = &H200S
    Public Const FORMAT_MESSAGE_MAX_WIDTH_MASK As Short = &HFFS

    ''' <summary>
    ''' Worked value: STANDARD_RIGHTS_ALL &amp;H1F0000 ORed with the six key rights (&amp;H3F) gives
    ''' &amp;H1F003F. Masking out SYNCHRONIZE (&amp;H100000) leaves &amp;HF003F. The two delete
    ''' routines open keys with this value.
    ''' </summary>
    Private Const KEY_ALL_ACCESS As Integer = ((STANDARD_RIGHTS_ALL Or KEY_QUERY_VALUE Or KEY_SET_VALUE Or KEY_CREATE_SUB_KEY Or KEY_ENUMERATE_SUB_KEYS Or KEY_NOTIFY Or KEY_CREATE_LINK) And (Not SYNCHRONIZE))
    Public Const STANDARD_RIGHTS_ALL As Integer = &H1F0000
    Public Const STANDARD_RIGHTS_EXECUTE As Integer = (&H20000)
    Public Const STANDARD_RIGHTS_READ As Integer = (&H20000)
    Public Const STANDARD_RIGHTS_REQUIRED As Integer = &HF0000
    Public Const STANDARD_RIGHTS_WRITE As Integer = (&H20000)
    Public Const READ_CONTROL As Integer = &H20000

    ''' <summary>
    ''' These are the predefined root handles written as signed 32-bit values: -2147483648 is
    ''' &amp;H80000000, HKEY_CURRENT_USER is &amp;H80000001 and HKEY_LOCAL_MACHINE is
    ''' &amp;H80000002. The helpers use HKEY_CLASSES_ROOT as their default hroot.
    ''' </summary>
    Public Const HKEY_CLASSES_ROOT As Integer = -2147483648
    Private Const HKEY_LOCAL_MACHINE As Integer = -2147483646
    Private Const HKEY_CURRENT_USER As Integer = -2147483647

    Private Const ERROR_SUCCESS As Short = 0
    Private Const ERROR_MORE_DATA As Short = 234
    Private Const SYNCHRONIZE As Integer = &H100000
    Public Const HWND_TOPMOST As Short = -1
    Public Const SWP_NOACTIVATE As Short = &H10S
    Public Const SWP_SHOWWINDOW As Short = &H40S

    ''' <summary>
    ''' Access rights passed to RegOpenKeyEx. Reads use KEY_QUERY_VALUE alone, and CancellaValore
    ''' ORs in KEY_SET_VALUE so that it can delete.
    ''' </summary>
    Public Const KEY_CREATE_LINK As Short = &H20S
    Public Const KEY_CREATE_SUB_KEY As Short = &H4S
    Private Const KEY_ENUMERATE_SUB_KEYS As Short = &H8S
    Private Const KEY_NOTIFY As Short = &H10S
    Public Const KEY_QUERY_VALUE As Short = &H1S
    Public Const KEY_SET_VALUE As Short = &H2S
#End Region

#Region "Struttura tipi definiti per le funzioni API del registro di windows"

    Structure SECURITY_ATTRIBUTES
        Dim nLength As Integer
        Dim lpSecurityDescriptor As Integer
        Dim bInheritHandle As Integer
    End Structure

    Structure SECURITY_QUALITY_OF_SERVICE
        Dim Length As Integer
        Dim Impersonationlevel As Short
        Dim ContextTrackingMode As Short
        Dim EffectiveOnly As Integer
    End Structure

    ''' <summary>
    ''' RegEnumKeyEx fills this with the subkey's last-write time, and the callers here never read
    ''' it.
    ''' </summary>
    Structure FILETIME
        Dim dwLowDateTime As Integer
        Dim dwHighDateTime As Integer
    End Structure

    Structure LARGE_INTEGER
        Dim lowpart As Decimal
        Dim highpart As Decimal
    End Structure
#End Region

    ''' <summary>
    ''' Returns the text before the first Chr(0). With no Chr(0), InStr gives 0 and Left gets a
    ''' length of -1, which raises; On Error Resume Next swallows that, so the result stays Nothing.
    ''' </summary>
    Function SNull(ByRef item As String) As String
        On Error Resume Next
        SNull = Left(item, InStr(item, Chr(0)) - 1)
    End Function

    ''' <summary>
    ''' The trailing-blank test uses RTrim, so "C:\Temp " becomes "C:\Temp\". A path that already
    ''' ends in "\" is left exactly as passed, trailing blanks included.
    ''' </summary>
    Sub AddDirSep(ByRef strPathName As String)
        Dim gstrSep As Object = "\"

        If Right(RTrim(strPathName), Len(gstrSep)) <> gstrSep Then
            strPathName = RTrim(strPathName) & gstrSep
        End If
    End Sub

    ''' <summary>
    ''' For example, "abc" &amp; Chr(0) &amp; "xyz" gives "abc", and a string with no Chr(0) comes
    ''' back unchanged.
    ''' </summary>
    Function StripTerminator(ByVal strString As String) As String
        Dim intZeroPos As Short
        intZeroPos = InStr(strString, Chr(0))

        If intZeroPos > 0 Then
            StripTerminator = Left(strString, intZeroPos - 1)
        Else
            StripTerminator = strString
        End If
    End Function

    ''' <summary>
    ''' Returns its argument unchanged, typed as Object.
    ''' </summary>
    Function UCase16(ByVal str_Renamed As String) As Object
        UCase16 = str_Renamed
    End Function

    ''' <summary>
    ''' Fills a 256-character buffer. FormatMessage returns the number of characters it wrote, and
    ''' Left keeps just those. If the code has no system message, n is 0 and the function returns
    ''' Nothing. With FROM_SYSTEM and IGNORE_INSERTS, the unset msgSource passed as source and
    ''' arguments is not used for the text.
    ''' </summary>
    Function ApiError(ByVal e As Integer) As String
        Dim s As String, n As Integer, msgSource As Object
        s = New String(Chr(0), 256)
        n = FormatMessage(FORMAT_MESSAGE_FROM_SYSTEM Or FORMAT_MESSAGE_IGNORE_INSERTS, msgSource, e, 0, s, Len(s), msgSource)
        If n Then ApiError = Left(s, n)
    End Function

    ''' <summary>
    ''' The error number is offset so that API codes map into the object-error range: e = 5 raises
    ''' vbObjectError + 29005. The source is the assembly name followed by ".Windows".
    ''' </summary>
    Sub ApiRaise(ByVal e As Integer)
        Err.Raise(vbObjectError + 29000 + e, My.Application.Info.AssemblyName + ".Windows", ApiError(e))
    End Sub

    ''' <summary>
    ''' Under Option Strict Off the Integer is tested as a Boolean, so any nonzero code raises and 0
    ''' returns without doing anything.
    ''' </summary>
    Sub ApiRaiseIf(ByVal e As Integer)
        If e Then ApiRaise(e)

    End Sub

    ''' <summary>
    ''' Returns the string value Sitem under sKey, or "" when a failure is handled in mode 0 or 2.
    ''' It opens the key for query, asks for the data size, sizes a buffer to match, reads into it
    ''' and then closes the key.
    ''' </summary>
    Function PrendiStrRegistro(ByRef scelta As Short, ByRef sKey As String, ByRef Sitem As String, Optional ByVal hroot As Integer = HKEY_CLASSES_ROOT) As String
        Dim retval As Integer
        Dim dwtype As Integer, lphKey As Integer, lpcbdata As Integer, strBuf As String, datanew As Object
        Dim Reply As Object

        ' lphKey is valid only when retval is 0. Each failure branch leaves before the handle is
        ' used, except mode 1 when no error is raised.
        retval = RegOpenKeyEx(hroot, sKey, 0, KEY_QUERY_VALUE, lphKey)

        If retval Then
            If scelta = 0 Then                                ' do nothing
                PrendiStrRegistro = ""
                Exit Function
            End If
            If scelta = 1 Then ApiRaiseIf(retval)                         '     ricava il testo dell'errore
            If scelta = 2 Then                               ' messaggio di warning
                Reply = MsgBox("La chiave " & sKey & "non è presente nel registro", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Attenzione")
                PrendiStrRegistro = ""
                Exit Function
            End If
        End If

        ' Passing 0 as the data argument asks only for the size. lpcbdata receives the byte count,
        ' which includes the terminating null of a string value.
        retval = RegQueryValueEx(lphKey, Sitem, 0, dwtype, 0, lpcbdata)

        ' A zero size, such as a missing value, skips the read entirely, and strBuf is returned as
        ' Nothing.
        If lpcbdata Then
            ' The buffer is one character shorter than the reported byte count, which leaves out
            ' the terminator. A stored "abc" reports 4, so the buffer has 3 characters.
            strBuf = New String(Chr(0), lpcbdata - 1)
            retval = RegQueryValueExStr(lphKey, Sitem, 0, dwtype, strBuf, lpcbdata)
            If retval Then
                If scelta = 0 Then                            ' do nothing
                    RegCloseKey(lphKey)
                    PrendiStrRegistro = ""
                    Exit Function
                End If
                If scelta = 1 Then RegCloseKey(lphKey) : ApiRaiseIf(retval)                     '     ricava il testo dell'errore
                If scelta = 2 Then                           ' messaggio di warning
                    RegCloseKey(lphKey)
                    Reply = MsgBox("Non è possibile leggere la chiave " & Sitem, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Attenzione")
                    PrendiStrRegistro = ""
                    Exit Function
                End If
            End If
        End If

        ' The key is closed on the success path here. Each failure branch above closes it before
        ' it leaves.
        RegCloseKey(lphKey)
        PrendiStrRegistro = strBuf

    End Function

    ''' <summary>
    ''' Opens sKey for query and returns the open handle; the caller must close it with RegCloseKey.
    ''' Modes 0 and 2 return -1 when the key cannot be opened, so callers check for -1 before
    ''' closing.
    ''' </summary>
    Function CercaKeyMadre(ByRef scelta As Short, ByRef sKey As String, Optional ByVal hroot As Integer = HKEY_CLASSES_ROOT) As Integer
        Dim retval, s As Object
        Dim lphKey As Integer, Reply As Object

        retval = RegOpenKeyEx(hroot, sKey, 0, KEY_QUERY_VALUE, lphKey)

        If retval <> 0 Then
            If scelta = 0 Then                                    ' Do nothing
                CercaKeyMadre = -1
                Exit Function
            End If
            If scelta = 1 Then ApiRaiseIf(retval)                             '     ricava il testo dell'errore
            If scelta = 2 Then                                   ' messaggio di warning
                Reply = MsgBox("Non è possibile leggere la chiave madre specificata: " & sKey, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Attenzione")
                CercaKeyMadre = -1
                Exit Function
            End If
        End If

        CercaKeyMadre = lphKey

    End Function

    ''' <summary>
    ''' Deletes sKey under hkey only when it has no subkeys. It tries to enumerate subkey index 0
    ''' and treats any nonzero result as "no subkey", then calls RegDeleteKey. If a subkey exists,
    ''' the key is kept and the problem is reported in the requested mode.
    ''' </summary>
    Function CancellaRegNodo(ByRef scelta As Short, ByRef hkey As Integer, ByRef sKey As String)

        Dim dwIndex As Integer, lplen As Integer, lphKey As Integer, lpcbdata As Integer, strBuf As String
        Dim retval As Object, Reply As Object, lpended As Object, lpboolean As Integer, lpBuffer As Object
        Dim lpFile As FILETIME, lpBytesTolock As LARGE_INTEGER, lpBytesToCopy As LARGE_INTEGER

        ' Full access is requested here, although this handle is used only for the enumeration
        ' below and is then closed.
        retval = RegOpenKeyEx(hkey, sKey, 0, KEY_ALL_ACCESS, lphKey)
        lpcbdata = 256
        strBuf = New String(Chr(0), lpcbdata)
        ' strBuf receives the name of the first subkey when one exists, and the warning in mode 2
        ' quotes it after Puliscistringa strips the nulls.
        retval = RegEnumKeyEx(lphKey, 0, strBuf, lpcbdata, lpended, lpBuffer, 0, lpFile)
        RegCloseKey(lphKey)

        If retval <> 0 Then
            Reply = RegDeleteKey(hkey, sKey)
            If Not Reply = 0 Then
                If scelta = 0 Then
                    Exit Function
                End If
                If scelta = 1 Then ApiRaiseIf(Reply)
                If scelta = 2 Then                           ' messaggio di warning
                    Reply = MsgBox("Non è possibile scrivere il valore specificato: " & sKey, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Attenzione")
                    Exit Function
                End If
            End If
            ' The function has no declared type, so it returns the RegDeleteKey code as an Object,
            ' 0 on success. The early exits leave it as Nothing.
            CancellaRegNodo = Reply
        Else
            If scelta = 0 Then

                Exit Function
            End If
            ' No API call failed on this path, so the fixed code &H100 is raised; ApiRaise turns
            ' it into vbObjectError + 29256.
            If scelta = 1 Then ApiRaiseIf(&H100)
            If scelta = 2 Then                           ' messaggio di warning
                Reply = MsgBox("Non è possibile cancellare la chiave specificata: " & sKey & ", perchè ha almeno una sottochiave (" & Puliscistringa(strBuf) & ").", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Attenzione")
            End If
            'non cancello neppure la chiave madre
        End If

    End Function

    ''' <summary>
    ''' Deletes sKey and everything below it. It first tries a plain delete. If that fails, it opens
    ''' the key, repeatedly deletes the first remaining subkey by calling itself, and finally
    ''' deletes sKey. It returns 0 when the first delete succeeds, and otherwise the code from the
    ''' last RegDeleteKey.
    ''' </summary>
    Function CancellaRegNodi(ByRef scelta As Object, ByVal hKeyRoot As Integer, ByRef sKey As String) As Integer

        Dim retval As Integer, Reply As Object, lphkey As Integer, index As Integer
        Dim lplen As Integer, lpFiletime As FILETIME, lphsubkey As Integer, strBuf As String
        Dim lpendsubkey As Object, Scel As Short
        Dim lpcbData As Object, lpbytecount As Object

        ' The mode is copied into a Short so that the recursive call receives the same value.
        Scel = scelta

        'PRIMA PROVO A CANCELLARE UNA CHIAVE SENZA SOTTOCHIAVI

        retval = RegDeleteKey(hKeyRoot, sKey)

        ' A key with no subkeys goes on the first try, and the function returns its default of 0.
        If retval = 0 Then Exit Function  'OK CANCELLATO

        'Riprovo a sontare le sottochiavi ed eliminarle.

        retval = RegOpenKeyEx(hKeyRoot, sKey, 0, KEY_ALL_ACCESS, lphsubkey)

        'CICLA SULLE SOTTOCHIAVI

        While retval = 0

            ' lplen is both input and output for RegEnumKeyEx, so it is reset to the buffer size
            ' before every call.
            lplen = 256
            strBuf = New String(Chr(0), lplen)

            ' index stays 0. Each pass deletes the child found at position 0, so the next pass
            ' finds the following child there. The loop ends when enumeration fails after the last
            ' child, or when a recursive delete returns nonzero.
            retval = RegEnumKeyEx(lphsubkey, index, strBuf, lplen, 0, lpendsubkey, 0, lpFiletime)

            ' The name comes back padded with nulls, and these are stripped before it is used as a
            ' subkey path.
            strBuf = Puliscistringa(strBuf)

            'Chiamo ricorsivamente la funzione

            If retval = 0 Then retval = CancellaRegNodi(Scel, lphsubkey, strBuf)

        End While

        'quando esco da questo while, vuol dire che non ci sono più sottochiavi e quindi posso eliminare 
        'la chiave che ho ricevuto

        RegCloseKey(lphsubkey)

        'CANCELLO LA CHIAVE MADRE

        lphsubkey = RegDeleteKey(hKeyRoot, sKey)    'chiave successivamente passata posso cancellarla

        ' lphsubkey now holds RegDeleteKey's result code and no longer a handle.
        If Not lphsubkey = 0 Then
            If scelta = 0 Then Exit Function
            If scelta = 1 Then ApiRaiseIf(lphsubkey)
            If scelta = 2 Then                ' messaggio di warning
                Reply = MsgBox("Non è possibile cancellare la chiave specificata: " & sKey, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Attenzione")
                Exit Function
            End If
        End If

        CancellaRegNodi = lphsubkey

    End Function

    ''' <summary>
    ''' Returns the text before the first Chr(0), or the whole string when there is none. For
    ''' example, "Run" &amp; Chr(0) &amp; Chr(0) gives "Run".
    ''' </summary>
    Public Function Puliscistringa(ByRef oldstr As String) As String

        Dim leng As Short, i As Object, p As Short, currChar As Object, newstr As String

        leng = Len(oldstr)
        ' InStr gives 0 when there is no null, so p becomes -1 and is then reset to the full
        ' length.
        p = InStr(oldstr, Chr(0)) - 1
        If p < 0 Then p = leng
        Puliscistringa = Left(oldstr, p)


    End Function

    ''' <summary>
    ''' Deletes the value Sitem from skeymadre. CercaKeyMadre first checks that the parent opens,
    ''' reporting in the given mode, and its handle is closed at once. The key is then reopened with
    ''' query and set rights, the value's size is read, and the value is deleted.
    ''' </summary>
    Function CancellaValore(ByRef scelta As Short, ByRef skeymadre As String, ByRef Sitem As String, Optional ByVal hroot As Integer = HKEY_CLASSES_ROOT) As Integer

        Dim retval As Integer, Reply As Object, lpkey As Integer
        Dim dwtype As Integer, datanew As Object, lpcbdata As Integer
        Dim item As Object, strBuf As String, finalValue As Integer
        Dim msgSource As Object
        Dim lpendkey As Object, endkey As Object

        retval = CercaKeyMadre(scelta, skeymadre, hroot)
        If retval <> -1 Then RegCloseKey(retval)


        retval = RegOpenKeyEx(hroot, skeymadre, 0, KEY_QUERY_VALUE Or KEY_SET_VALUE, lpkey)

        retval = RegQueryValueEx(lpkey, Sitem, item, dwtype, finalValue, lpcbdata)

        'adesso so la lunghezza dello stringone

        retval = RegDeleteValue(lpkey, Sitem)
        ' The size read before the deletion drives a second string query of the same value. When
        ' the size is nonzero, that query's result code replaces the delete's code in retval, and
        ' retval is what is tested below and returned.
        If lpcbdata Then
            strBuf = New String(Chr(0), lpcbdata - 1)
            retval = RegQueryValueExStr(lpkey, Sitem, 0, dwtype, strBuf, lpcbdata)
        End If

        RegCloseKey(lpkey)

        If retval = 0 Then           ' si è verificato un errore nella routine!!
            If scelta = 0 Then                      ' Do nothing
                Exit Function
            End If
            If scelta = 1 Then                ' ricava il testo dell'errore
                ApiRaiseIf(retval)
            End If
            If scelta = 2 Then                ' messaggio di warning
                Reply = MsgBox("Non è possibile cancellare il valore specificato: " & Sitem, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Attenzione")
                Exit Function
            End If
        End If

        CancellaValore = retval

    End Function

    ''' <summary>
    ''' Opens URL with the default verb. The Nothing strings go to the API as null pointers, so no
    ''' verb, parameters or directory are given, the window handle is 0 and show command 1 is used.
    ''' Returns ShellExecute's result.
    ''' </summary>
    Function HyperJump(ByVal URL As String) As Integer
        Dim doc As Integer = 0
        Dim v As [String] = Nothing
        Dim L As [String] = Nothing
        Dim H As [String] = Nothing
        HyperJump = ShellExecute(doc, v, URL, L, H, 1)
    End Function

    ''' <summary>
    ''' Loads the user name and the init flag into Variabili_applicazione from HKEY_LOCAL_MACHINE.
    ''' </summary>
    Public Sub aggiorna_utente()

        Dim scelta As Short = 0
        Dim sKey As String = "SOFTWARE\RENDARA\IMP6SOFT"
        Dim Sitem As String = "Username"
        ' GetValue returns "" for a missing value and Nothing for a missing key, and Trim turns
        ' Nothing into "". Because this line is outside the Try, any exception it throws goes to
        ' LoadApp's handler.
        Variabili_applicazione.utente = Trim(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\" & sKey, Sitem, ""))
        Try
            Dim InitMode As Boolean = True
            scelta = 0
            sKey = "SOFTWARE\RENDARA\IMP6SOFT"
            Sitem = "InitMode2"
            ' InitMode stays True unless InitMode2 reads exactly "False" after trimming. Any other
            ' value, or a missing one, keeps the default.
            If Trim(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\" & sKey, Sitem, "")) = "False" Then

                InitMode = False
            End If
            Variabili_applicazione.InitMode = InitMode
            If Variabili_applicazione.utente <> "" Then

                ' "-NOINIT" is appended to the version only when a user name is set and the init
                ' flag is off.
                If Not Variabili_applicazione.InitMode Then Variabili_applicazione.versioneapplicazione = Variabili_applicazione.versioneapplicazione & "-NOINIT"
            End If
        Catch

        End Try

    End Sub

    ''' <summary>
    ''' Shows the login form when no user name was found, and the splash form otherwise. An
    ''' exception from the registry read or from showing a form is caught and dropped, so no form
    ''' appears.
    ''' </summary>
    Sub LoadApp()

        Try

            aggiorna_utente()

            If Variabili_applicazione.utente = "" Then
                RentaDex_LoginForm.Show()
            Else
                RentaDex_Splash.Show()

            End If

        Catch exc As Exception

        End Try

    End Sub

End Module

Option Explicit On 
Imports System
Imports System.IO
Imports System.Text
Imports System.Security
Imports System.Security.Cryptography

''' <summary>
''' Stores a procedure and its parameters in a text script file and reads them back, encrypting each
''' with TripleDES under the module key. SalvaScriptFile writes four header lines, a BSF marker and
''' two Base64 lines. ApriScriptFile skips the header, checks the marker on the fifth line and
''' decrypts the next two. All calls share one Cipher provider, whose key is set again from the MD5
''' hash of the key string before every operation.
''' </summary>
Module Crypto

    ''' <summary>
    ''' The numeric literal is stored as its decimal digit string, and MD5Hash turns that string
    ''' into the key bytes.
    ''' </summary>
    Private Key As String = 25041981

    Public Function ApriScriptFile(ByVal path As String) As String()

        Dim strmRead As New StreamReader(path)

        Try
            Dim line1 As String
            line1 = strmRead.ReadLine
            line1 = strmRead.ReadLine
            line1 = strmRead.ReadLine
            line1 = strmRead.ReadLine
            line1 = strmRead.ReadLine
            ' The array has three slots and only the first two are filled. When the fifth line is
            ' not "BSF", all of them stay Nothing.
            Dim retval(2) As String

            If line1 = "BSF" Then
                retval(0) = Cipher.Decrypt(strmRead.ReadLine, Key)
                retval(1) = Cipher.Decrypt(strmRead.ReadLine, Key)
                strmRead.Close()
                strmRead = Nothing
            End If
            ApriScriptFile = retval
        Finally
            If strmRead IsNot Nothing Then strmRead.Close()
        End Try

    End Function

    Public Sub SalvaScriptFile(ByVal path As String, ByVal proc As String, ByVal param As String)

        Dim strmRead As New StreamWriter(path)
        strmRead.WriteLine(Variabili_applicazione.VarApp.nome_applicazione + " - Script File Generator")
        strmRead.WriteLine(path)
        strmRead.WriteLine(Format(Now, "dd/MM/yyyy"))
        strmRead.WriteLine(Format(Now, "HH:mm:ss"))
        strmRead.WriteLine("BSF")
        Dim S1 As String = ""
        Dim myP2 As String = My.Forms.RentaDex_BatchComm.process.Text
        strmRead.WriteLine(Cipher.Encrypt(proc, Key))
        strmRead.WriteLine(Cipher.Encrypt(param, Key))
        strmRead.Close()
        strmRead = Nothing

    End Sub

    ''' <summary>
    ''' Returns Nothing when decryption fails, because the empty Catch leaves the result unset.
    ''' </summary>
    Public Function DecryptString(ByVal stringin As String) As String
        Try
            DecryptString = Cipher.Decrypt(stringin, Key)

        Catch

        End Try

    End Function
    Public Function EncryptString(ByVal stringin As String) As String
        Try
            EncryptString = Cipher.Encrypt(stringin, Key)

        Catch

        End Try

    End Function
    Class Cipher
        Shared DES As New TripleDESCryptoServiceProvider
        Shared MD5 As New MD5CryptoServiceProvider

        Public Shared Function MD5Hash(ByVal value As String) As Byte()

            Return MD5.ComputeHash(ASCIIEncoding.ASCII.GetBytes(value))

        End Function

        Public Shared Function Encrypt(ByVal stringToEncrypt As String, ByVal key As String) As String

            ' MD5 yields 16 bytes, which TripleDES accepts as a two-part key. The provider is
            ' shared, so the key and ECB mode are set on every call.
            DES.Key = MD5Hash(key)
            DES.Mode = CipherMode.ECB
            Dim Buffer As Byte() = Encoding.UTF8.GetBytes(stringToEncrypt)
            Return Convert.ToBase64String(DES.CreateEncryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))

        End Function

        Public Shared Function Decrypt(ByVal encryptedString As String, ByVal key As String) As String

            Try
                DES.Key = MD5Hash(key)
                DES.Mode = CipherMode.ECB
                Dim Buffer As Byte() = Convert.FromBase64String(encryptedString)
                ' Bad Base64 or bad padding ends up in the empty Catch, so the function returns
                ' Nothing.
                Return Encoding.UTF8.GetString(DES.CreateDecryptor().TransformFinalBlock(Buffer, 0, Buffer.Length))

            Catch ex As Exception

            End Try

        End Function

    End Class

End Module

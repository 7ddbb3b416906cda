' Encrypts and decrypts strings with DES under one protected key, and gives an MD5 hex digest. The
' public encryptString and decryptString pass the text and the key field to the private Encrypt
' and Decrypt. Both use the same fixed IV and the key's first eight characters as UTF-8 bytes, so
' text round-trips only under the same key.
Imports System.Text
Imports System.Security.Cryptography

Public Class Security
    ''' <summary>
    ''' Encrypt and Decrypt use only the first eight characters of this key.
    ''' </summary>
    Protected key As String = "KEY_HERE"

    Public Sub New()
    End Sub
    Public Function encryptString(ByVal strtext As String) As String
        Return Encrypt(strtext, Me.key)
    End Function
    Public Function decryptString(ByVal strtext As String) As String
        Return Decrypt(strtext, Me.key)
    End Function
    ''' <summary>
    ''' Hashes the text's bytes in the system default encoding and returns 32 lowercase hex
    ''' characters, two for each of the 16 digest bytes; any exception gives an empty string.
    ''' </summary>
    Public Function PHPMD5Encrypt(ByVal pass As String)
        Try
            Dim md5Machine As System.Security.Cryptography.MD5 = System.Security.Cryptography.MD5.Create()
            Dim hash() As Byte = md5Machine.ComputeHash(System.Text.Encoding.Default.GetBytes(pass))
            Dim sb As New System.Text.StringBuilder()
            Dim i As Integer

            For i = 0 To hash.Length - 1 Step 1
                sb.AppendFormat("{0:x2}", hash(i))
            Next
            Return sb.ToString()
        Catch
            Return ""
        End Try
    End Function
    Private Function Encrypt(ByVal strText As String, ByVal strEncrKey As String) As String

        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}

        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(strEncrKey, 8))

            Dim des As New DESCryptoServiceProvider()
            Dim inputByteArray() As Byte = Encoding.UTF8.GetBytes(strText)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateEncryptor(byKey, IV), CryptoStreamMode.Write)
            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()
            ' The ciphertext goes out as Base64, which is the form Decrypt expects.
            Encrypt = Convert.ToBase64String(ms.ToArray())

        Catch e As Exception
            ' On failure the exception message is returned as the result instead of being thrown,
            ' unlike in Decrypt.
            Encrypt = e.Message
        End Try

    End Function
    Private Function Decrypt(ByVal strText As String, ByVal sDecrKey As String) As String

        Dim byKey() As Byte = {}
        Dim IV() As Byte = {&H12, &H34, &H56, &H78, &H90, &HAB, &HCD, &HEF}
        ' The decoded Base64 bytes replace this buffer before it is used.
        Dim inputByteArray(strText.Length) As Byte

        Try
            byKey = System.Text.Encoding.UTF8.GetBytes(Left(sDecrKey, 8))

            Dim des As New DESCryptoServiceProvider()
            inputByteArray = Convert.FromBase64String(strText)
            Dim ms As New System.IO.MemoryStream()
            Dim cs As New CryptoStream(ms, des.CreateDecryptor(byKey, IV), CryptoStreamMode.Write)

            cs.Write(inputByteArray, 0, inputByteArray.Length)
            cs.FlushFinalBlock()

            Dim encoding As System.Text.Encoding = System.Text.Encoding.UTF8
            Return encoding.GetString(ms.ToArray())

        Catch e As Exception
            ' Errors such as bad Base64 or bad padding reach the caller.
            Throw
        End Try

    End Function

End Class

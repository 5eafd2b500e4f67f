Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Public Class capcay

    ''' <summary>
    ''' AES-256 (CBC, PKCS7) with a key derived from the program's passphrase; the result is
    ''' Base64 of the random 16-byte IV followed by the cipher text of the UTF-8 bytes.
    ''' </summary>
    Public Function EncryptString(ByVal strText As String) As String
        Dim kdf As New Rfc2898DeriveBytes("eSPT1111 lapor", Encoding.ASCII.GetBytes("SPT1111PPN"), 1000)
        Dim aes As Aes = Aes.Create()
        aes.Key = kdf.GetBytes(32)
        aes.GenerateIV()
        Dim ms As New MemoryStream
        ms.Write(aes.IV, 0, aes.IV.Length)
        Dim cs As New CryptoStream(ms, aes.CreateEncryptor(), CryptoStreamMode.Write)
        Dim data() As Byte = Encoding.UTF8.GetBytes(strText)
        cs.Write(data, 0, data.Length)
        cs.FlushFinalBlock()
        EncryptString = Convert.ToBase64String(ms.ToArray())
        cs.Close()
        aes.Clear()
        kdf.Dispose()
    End Function
End Class

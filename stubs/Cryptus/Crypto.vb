' Stand-in for the outside Cryptus library (no registry serves it): Crypto.Encrypt and Decrypt
' as x_FTP and x_funkce call them. AES keyed by the password; the same text and password always
' give the same Base64 result, which holds neither '#' nor a line break.
Imports System.Security.Cryptography
Imports System.Text

Namespace Cryptus
    Public Class Crypto
        Private Shared Function Sifra(password As String) As Aes
            Dim a As Aes = System.Security.Cryptography.Aes.Create()
            Dim klic As New Rfc2898DeriveBytes(password, Encoding.UTF8.GetBytes("Cryptus.Crypto"), 1000)
            a.Key = klic.GetBytes(32)
            a.IV = klic.GetBytes(16)
            Return a
        End Function

        Public Shared Function Encrypt(text As String, password As String) As String
            Dim data As Byte() = Encoding.UTF8.GetBytes(text)
            Using a As Aes = Sifra(password)
                Return Convert.ToBase64String(a.CreateEncryptor().TransformFinalBlock(data, 0, data.Length))
            End Using
        End Function

        Public Shared Function Decrypt(text As String, password As String) As String
            Dim data As Byte() = Convert.FromBase64String(text)
            Using a As Aes = Sifra(password)
                Return Encoding.UTF8.GetString(a.CreateDecryptor().TransformFinalBlock(data, 0, data.Length))
            End Using
        End Function
    End Class
End Namespace

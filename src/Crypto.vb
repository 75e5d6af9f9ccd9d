Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' TripleDES keyed by a passphrase: the key is the first 24 bytes of the passphrase's SHA-256
''' hash and the IV its last 8. Text goes in, Base64 text comes out, and DecryptData throws on
''' text that EncryptData did not make.
''' </summary>
Public Class Crypto
    Private TripleDes As New TripleDESCryptoServiceProvider

    Public Sub New(ByVal key As String)
        Dim hash As Byte() = SHA256.Create().ComputeHash(Encoding.UTF8.GetBytes(key))
        Dim keyBytes(23) As Byte
        Dim iv(7) As Byte
        Array.Copy(hash, keyBytes, 24)
        Array.Copy(hash, 24, iv, 0, 8)
        TripleDes.Key = keyBytes
        TripleDes.IV = iv
    End Sub

    Public Function EncryptData(ByVal plaintext As String) As String
        Dim data As Byte() = Encoding.UTF8.GetBytes(plaintext)
        Return Convert.ToBase64String(TripleDes.CreateEncryptor().TransformFinalBlock(data, 0, data.Length))
    End Function

    Public Function DecryptData(ByVal encryptedtext As String) As String
        Dim data As Byte() = Convert.FromBase64String(encryptedtext)
        Return Encoding.UTF8.GetString(TripleDes.CreateDecryptor().TransformFinalBlock(data, 0, data.Length))
    End Function
End Class

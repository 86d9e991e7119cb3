Imports System.IO
Imports System.Security.Cryptography
Imports System.Text

Namespace NorreLio.Obberen.Common.Settings
''' <summary>
''' Encrypts and decrypts strings with AES. The key text is stretched with PBKDF2 over a random
''' salt; the result is Base64 of salt, IV and cipher text. A wrong key fails to decrypt or gives
''' other text, never the original.
''' </summary>
Public Class clEncryption
    Friend Const SaltLength As Integer = 16
    Friend Const Iterations As Integer = 1000

    Friend Shared Function CreateAes(ByVal strKey As String, ByVal bytSalt() As Byte) As Aes
        Dim oAes As Aes = Aes.Create()
        Using oDerive As New Rfc2898DeriveBytes(strKey, bytSalt, Iterations)
            oAes.Key = oDerive.GetBytes(32)
            oAes.IV = oDerive.GetBytes(16)
        End Using
        Return oAes
    End Function

    Public Function uEncryptString(ByVal strText As String, ByVal strKey As String) As String
        Dim bytSalt(SaltLength - 1) As Byte
        Using oRandom As RandomNumberGenerator = RandomNumberGenerator.Create()
            oRandom.GetBytes(bytSalt)
        End Using
        Using oAes As Aes = CreateAes(strKey, bytSalt), msOut As New MemoryStream
            msOut.Write(bytSalt, 0, bytSalt.Length)
            Using csEncrypt As New CryptoStream(msOut, oAes.CreateEncryptor(), CryptoStreamMode.Write)
                Dim bytText() As Byte = Encoding.UTF8.GetBytes(If(strText, ""))
                csEncrypt.Write(bytText, 0, bytText.Length)
            End Using
            Return Convert.ToBase64String(msOut.ToArray)
        End Using
    End Function

    Public Function uDecryptString(ByVal strText As String, ByVal strKey As String) As String
        Dim bytData() As Byte = Convert.FromBase64String(strText)
        If bytData.Length <= SaltLength Then Throw New CryptographicException("The text is not encrypted.")
        Dim bytSalt(SaltLength - 1) As Byte
        Array.Copy(bytData, bytSalt, SaltLength)
        Using oAes As Aes = CreateAes(strKey, bytSalt)
            Dim bytText() As Byte = oAes.CreateDecryptor().TransformFinalBlock(bytData, SaltLength, bytData.Length - SaltLength)
            Return Encoding.UTF8.GetString(bytText)
        End Using
    End Function
End Class
End Namespace

Imports System.IO
Imports System.Security.Cryptography

Namespace NorreLio.Obberen.Common.Settings
''' <summary>
''' Encrypts or decrypts a whole file with AES keyed by a password (the same scheme as
''' clEncryption: a random salt heads the encrypted file).
''' </summary>
Public Class clEncryptionF
    Public Enum CryptoAction
        ActionEncrypt = 1
        ActionDecrypt = 2
    End Enum

    Public Sub EncryptOrDecryptFile(ByVal strInputFile As String, ByVal strOutputFile As String, ByVal strPassword As String, ByVal Direction As CryptoAction)
        ' Written beside the output and moved onto it only when the whole file went through, so a wrong
        ' password leaves no file and an existing one as it was.
        Dim strPart As String = strOutputFile & ".part"
        Try
            Using fsInput As New FileStream(strInputFile, FileMode.Open, FileAccess.Read), fsOutput As New FileStream(strPart, FileMode.Create, FileAccess.Write)
                Dim bytSalt(clEncryption.SaltLength - 1) As Byte
                If Direction = CryptoAction.ActionEncrypt Then
                    Using oRandom As RandomNumberGenerator = RandomNumberGenerator.Create()
                        oRandom.GetBytes(bytSalt)
                    End Using
                    fsOutput.Write(bytSalt, 0, bytSalt.Length)
                ElseIf fsInput.Read(bytSalt, 0, bytSalt.Length) < bytSalt.Length Then
                    Throw New CryptographicException("The file is not encrypted.")
                End If
                Using oAes As Aes = clEncryption.CreateAes(strPassword, bytSalt)
                    Dim oTransform As ICryptoTransform = If(Direction = CryptoAction.ActionEncrypt, oAes.CreateEncryptor(), oAes.CreateDecryptor())
                    Using csCrypt As New CryptoStream(fsOutput, oTransform, CryptoStreamMode.Write)
                        fsInput.CopyTo(csCrypt)
                    End Using
                End Using
            End Using
            File.Delete(strOutputFile)
            File.Move(strPart, strOutputFile)
        Finally
            File.Delete(strPart)
        End Try
    End Sub
End Class
End Namespace

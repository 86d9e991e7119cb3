Imports System.IO
Imports System.Security.Cryptography
Imports NorreLio.Obberen.Common.Settings
Imports Xunit

Public Class EncryptionTests
    Private Const Key As String = "Obberen Accounting (c) 2017 NorreLio - All Rights Reserved"

    <Fact>
    Public Sub clEncryption_RoundTrips_AndAWrongKeyNeverGivesTheText()
        Dim oEnc As New clEncryption
        Dim strCipher As String = oEnc.uEncryptString("Pa55word é", Key)
        Assert.NotEqual("Pa55word é", strCipher)
        Assert.Equal("Pa55word é", oEnc.uDecryptString(strCipher, Key))
        Dim strWrong As String = Nothing
        Try
            strWrong = oEnc.uDecryptString(strCipher, "another key")
        Catch ex As CryptographicException
        End Try
        Assert.NotEqual("Pa55word é", strWrong)
        Assert.Throws(Of CryptographicException)(Function() oEnc.uDecryptString(Convert.ToBase64String(New Byte(3) {}), Key))
    End Sub

    <Fact>
    Public Sub clEncryptionF_RoundTripsAFile_AndAWrongPasswordNeverGivesTheContent()
        Dim strFolder As String = Path.Combine(Path.GetTempPath(), "encf" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(strFolder)
        Dim bytData(70000) As Byte
        Call New Random(5).NextBytes(bytData)
        File.WriteAllBytes(Path.Combine(strFolder, "a.zip"), bytData)
        Dim oEncF As New clEncryptionF
        oEncF.EncryptOrDecryptFile(Path.Combine(strFolder, "a.zip"), Path.Combine(strFolder, "a.zip.enc"), "pw1", clEncryptionF.CryptoAction.ActionEncrypt)
        Assert.NotEqual(bytData, File.ReadAllBytes(Path.Combine(strFolder, "a.zip.enc")))
        oEncF.EncryptOrDecryptFile(Path.Combine(strFolder, "a.zip.enc"), Path.Combine(strFolder, "b.zip"), "pw1", clEncryptionF.CryptoAction.ActionDecrypt)
        Assert.Equal(bytData, File.ReadAllBytes(Path.Combine(strFolder, "b.zip")))
        Try
            oEncF.EncryptOrDecryptFile(Path.Combine(strFolder, "a.zip.enc"), Path.Combine(strFolder, "c.zip"), "pw2", clEncryptionF.CryptoAction.ActionDecrypt)
        Catch ex As CryptographicException
        End Try
        Assert.NotEqual(bytData, File.ReadAllBytes(Path.Combine(strFolder, "c.zip")))
        Directory.Delete(strFolder, True)
    End Sub
End Class

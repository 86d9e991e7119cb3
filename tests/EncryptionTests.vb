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
        Assert.False(File.Exists(Path.Combine(strFolder, "c.zip")) AndAlso File.ReadAllBytes(Path.Combine(strFolder, "c.zip")).SequenceEqual(bytData))
        Directory.Delete(strFolder, True)
    End Sub

    ''' <summary>A decryption that fails leaves an existing output as it was and writes none where there
    ''' was none. The file is cut short by one block, whose zero bytes are no padding: it fails every
    ''' time, where a wrong password fails nearly always.</summary>
    <Fact>
    Public Sub clEncryptionF_AFailedDecryption_WritesNoOutput()
        Dim strFolder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "encf" & Guid.NewGuid.ToString("N"))).FullName
        Dim strEnc As String = Path.Combine(strFolder, "a.zip.enc")
        File.WriteAllBytes(Path.Combine(strFolder, "a.zip"), New Byte(70000) {})
        Dim oEncF As New clEncryptionF
        oEncF.EncryptOrDecryptFile(Path.Combine(strFolder, "a.zip"), strEnc, "pw1", clEncryptionF.CryptoAction.ActionEncrypt)
        File.WriteAllBytes(strEnc, File.ReadAllBytes(strEnc).Take(CInt(New FileInfo(strEnc).Length) - 16).ToArray())
        Assert.Throws(Of CryptographicException)(Sub() oEncF.EncryptOrDecryptFile(strEnc, Path.Combine(strFolder, "a.zip"), "pw1", clEncryptionF.CryptoAction.ActionDecrypt))
        Assert.Equal(New Byte(70000) {}, File.ReadAllBytes(Path.Combine(strFolder, "a.zip")))
        Assert.Throws(Of CryptographicException)(Sub() oEncF.EncryptOrDecryptFile(strEnc, Path.Combine(strFolder, "b.zip"), "pw1", clEncryptionF.CryptoAction.ActionDecrypt))
        Assert.Equal({"a.zip", "a.zip.enc"}, Directory.GetFiles(strFolder).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Directory.Delete(strFolder, True)
    End Sub
End Class

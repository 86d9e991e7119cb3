Imports System.IO
Imports System.Security.Cryptography
Namespace Ralrario.Obberen.Common.Settings
''' <summary>
''' Keeps one credential pair together with LastReplyID and SpellCheckDict in one XML file. The
''' constructor loads them, and SaveSettings writes them back as a single row.
''' </summary>
Public Class clServerSetSMS
    Private Const Ownership As String = "Obberen Accounting (c) 2011 Obberen Software - All Rights Reserved"
    Private FolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & "Obberen" & "\"
    Private SMSServerSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & "Obberen" & "\" & "SMSServSet11.xml"
    Public UserName As String = ""
    Public Password As String = ""
    Public LastReplyID As Long = 0
    Public SpellCheckDict As Integer = 0
    ''' <summary>
    ''' There is no IsSetup flag. A missing file or an empty table leaves the defaults: empty
    ''' credentials and zero numbers.
    ''' </summary>
    Public Sub New()
        Dim FileInfo As New FileInfo(SMSServerSet)
        If FileInfo.Exists = True Then
            Dim oEnc As New clEncryption
            Dim dsSetting As New dsServerSetSMS
            Dim dtrServerSet As dsServerSetSMS.tblServerSetRow
            ' Neither the read nor the decrypt calls below are in a Try, so failures propagate out
            ' of the constructor.
            dsSetting.ReadXml(SMSServerSet, XmlReadMode.IgnoreSchema)
            If dsSetting.tblServerSet.Rows.Count > 0 Then
                ' Uses the first row only; each column is copied only when not null.
                dtrServerSet = CType(dsSetting.tblServerSet.Rows(0), dsServerSetSMS.tblServerSetRow)
                If dtrServerSet.IsUserNameNull = False Then UserName = oEnc.uDecryptString(dtrServerSet.UserName, Ownership)
                If dtrServerSet.IsPasswordNull = False Then Password = oEnc.uDecryptString(dtrServerSet.Password, Ownership)
                If dtrServerSet.IsLastReplyIDNull = False Then LastReplyID = dtrServerSet.LastReplyID
                If dtrServerSet.IsSpellCheckDictNull = False Then SpellCheckDict = dtrServerSet.SpellCheckDict
            End If
        End If
    End Sub
    ''' <summary>
    ''' Writes one row built from the four public fields and overwrites any earlier file. Errors
    ''' from encryption or writing reach the caller.
    ''' </summary>
    Public Sub SaveSettings()
        Dim dsSetting As New dsServerSetSMS
        Dim dtrServerSet As dsServerSetSMS.tblServerSetRow
        Dim oEnc As New clEncryption
        dtrServerSet = dsSetting.tblServerSet.NewtblServerSetRow
        dtrServerSet.UserName = oEnc.uEncryptString(UserName, Ownership)
        dtrServerSet.Password = oEnc.uEncryptString(Password, Ownership)
        dtrServerSet.LastReplyID = LastReplyID
        dtrServerSet.SpellCheckDict = SpellCheckDict
        dsSetting.tblServerSet.AddtblServerSetRow(dtrServerSet)
        ' Creates the folder when absent so that WriteXml can write into it.
        If Directory.Exists(FolderLocation) = False Then
            Directory.CreateDirectory(FolderLocation)
        End If
        dsSetting.WriteXml(SMSServerSet, XmlWriteMode.IgnoreSchema)
    End Sub

End Class
End Namespace

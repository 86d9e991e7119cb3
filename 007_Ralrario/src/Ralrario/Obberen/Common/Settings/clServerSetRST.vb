Imports System.IO
Imports System.Security.Cryptography
Namespace Ralrario.Obberen.Common.Settings
''' <summary>
''' Stores one instance name and credential pair in its own XML file. The constructor loads them,
''' and SaveSettings replaces the file with the current values.
''' </summary>
Public Class clServerSetRST
    Private Const Ownership As String = "Obberen Accounting (c) 2011 Obberen Software - All Rights Reserved"
    Private FolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & "Obberen" & "\"
    Private RSTServerSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & "Obberen" & "\" & "RSTServSet11.xml"
    ''' <summary>
    ''' Set True only after a first row was found in an existing file.
    ''' </summary>
    Public IsSetup As Boolean = False
    Public InstanceName As String = ""
    Public UserName As String = ""
    Public Password As String = ""
    Public Sub New()
        Dim FileInfo As New FileInfo(RSTServerSet)
        If FileInfo.Exists = True Then
            Dim oEnc As New clEncryption
            Dim dsSetting As New dsServerSetRST
            Dim dtrServerSet As dsServerSetRST.tblServerSetRow
            ' Nothing here catches exceptions, so an unreadable file or a failed decryption
            ' surfaces to whoever constructs the object.
            dsSetting.ReadXml(RSTServerSet, XmlReadMode.IgnoreSchema)
            If dsSetting.tblServerSet.Rows.Count > 0 Then
                ' Reads the first row only; additional rows are ignored.
                dtrServerSet = CType(dsSetting.tblServerSet.Rows(0), dsServerSetRST.tblServerSetRow)
                If dtrServerSet.IsInstanceNameNull = False Then InstanceName = dtrServerSet.InstanceName
                If dtrServerSet.IsUserNameNull = False Then UserName = oEnc.uDecryptString(dtrServerSet.UserName, Ownership)
                If dtrServerSet.IsPasswordNull = False Then Password = oEnc.uDecryptString(dtrServerSet.Password, Ownership)
                IsSetup = True
            Else
                IsSetup = False
            End If
        Else
            IsSetup = False
        End If
    End Sub
    ''' <summary>
    ''' Builds a single row from the public fields and overwrites the file. The encrypt calls are
    ''' not guarded, so a failure aborts the save before anything is written.
    ''' </summary>
    Public Sub SaveSettings()
        Dim dsSetting As New dsServerSetRST
        Dim dtrServerSet As dsServerSetRST.tblServerSetRow
        Dim oEnc As New clEncryption
        dtrServerSet = dsSetting.tblServerSet.NewtblServerSetRow
        dtrServerSet.InstanceName = InstanceName
        dtrServerSet.UserName = oEnc.uEncryptString(UserName, Ownership)
        dtrServerSet.Password = oEnc.uEncryptString(Password, Ownership)
        dsSetting.tblServerSet.AddtblServerSetRow(dtrServerSet)
        ' The folder must exist before WriteXml, so it is created here when missing.
        If Directory.Exists(FolderLocation) = False Then
            Directory.CreateDirectory(FolderLocation)
        End If
        dsSetting.WriteXml(RSTServerSet, XmlWriteMode.IgnoreSchema)
    End Sub
End Class
End Namespace

Imports System
Imports System.IO
Imports System.Security.Cryptography
Namespace Ralrario.Obberen.Common.Settings
''' <summary>
''' Keeps a list of server entries for one application. The constructor fills the list from an XML
''' file in the shared application data folder, and SaveSettings writes the whole list back.
''' </summary>
Public Class clServerSet
    Inherits CollectionBase

    Private oEnc As clEncryption
    Private AppSettingFor As ObberenApplication
    ''' <summary>
    ''' Passed as the second argument to every encrypt and decrypt call for user names and
    ''' passwords. The constructor and SaveSettings use the same constant, so values saved by one
    ''' can be decrypted by the other.
    ''' </summary>
    Private Const Ownership As String = "Obberen Accounting (c) 2011 Obberen Software - All Rights Reserved"
    ''' <summary>
    ''' SaveSettings creates this folder if it is absent; both settings file paths below sit inside
    ''' it.
    ''' </summary>
    Private FolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & "Obberen" & "\"
    Private BusinessServerSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & "Obberen" & "\" & "BusServSet11.xml"
    Private EnterpriseServerSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & "Obberen" & "\" & "EntServSet11.xml"

    Public Sub New(ByVal PalladApp As ObberenApplication)
        oEnc = New clEncryption
        AppSettingFor = PalladApp
        Dim ServerSetLocation As String = ""
        ' The enum value decides which of the two files is read. Any other value leaves the path
        ' empty, FileInfo then throws, and the outer Catch leaves the list empty.
        Select Case AppSettingFor
            Case ObberenApplication.Business2011
                ServerSetLocation = BusinessServerSet
            Case ObberenApplication.Enterprise2011
                ServerSetLocation = EnterpriseServerSet
        End Select
        ' Any failure while reading ends the load silently. Entries already added before the
        ' failure stay in the list.
        Try
            Dim FileInfo As New FileInfo(ServerSetLocation)
            ' A missing file is not an error; the list simply starts empty.
            If FileInfo.Exists = True Then
                Dim dsSetting As New dsServerSet
                Dim dtrSetting As dsServerSet.tblServersRow
                ' IgnoreSchema reads only data that matches the typed dataset's existing tables
                ' and columns, and skips unknown elements.
                dsSetting.ReadXml(ServerSetLocation, XmlReadMode.IgnoreSchema)
                If dsSetting.tblServers.Rows.Count > 0 Then
                    For i = 0 To dsSetting.tblServers.Rows.Count - 1
                        dtrSetting = CType(dsSetting.tblServers.Rows(i), dsServerSet.tblServersRow)
                        Dim EntryDT As New clServerSetDT
                        ' Each column is copied only when present. Missing columns keep the
                        ' entry's defaults: empty strings, port 1433 and False flags.
                        If dtrSetting.IsServerNameNull = False Then EntryDT.ServerName = dtrSetting.ServerName
                        If dtrSetting.IsServerLocationNull = False Then EntryDT.ServerLocation = dtrSetting.ServerLocation
                        If dtrSetting.IsUserNameNull = False Then
                            ' A user name that fails to decrypt becomes an empty string, so the
                            ' remaining rows still load.
                            Try
                                EntryDT.UserName = oEnc.uDecryptString(dtrSetting.UserName, Ownership)
                            Catch ex As Exception
                                EntryDT.UserName = ""
                            End Try
                        End If
                        If dtrSetting.IsPasswordNull = False Then
                            Try
                                EntryDT.Password = oEnc.uDecryptString(dtrSetting.Password, Ownership)
                            Catch ex As Exception
                                EntryDT.Password = ""
                            End Try
                        End If
                        If dtrSetting.IsPortNull = False Then EntryDT.Port = dtrSetting.Port
                        If dtrSetting.IsActiveServerNull = False Then EntryDT.ActiveServer = dtrSetting.ActiveServer
                        If dtrSetting.IsVPNModeNull = False Then EntryDT.VPNMode = dtrSetting.VPNMode
                        Me.Add(EntryDT)
                    Next i
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the file from the in-memory list. Entries removed from the list disappear from
    ''' disk, and list order becomes row order.
    ''' </summary>
    Public Sub SaveSettings()
        Dim dsSetting As New dsServerSet
        Dim dtrSetting As dsServerSet.tblServersRow
        For i = 0 To InnerList.Count - 1
            Dim EntryDT As clServerSetDT
            EntryDT = CType(InnerList.Item(i), clServerSetDT)
            dtrSetting = dsSetting.tblServers.NewtblServersRow
            dtrSetting.ServerName = EntryDT.ServerName
            dtrSetting.ServerLocation = EntryDT.ServerLocation
            Try
                ' If encryption throws, an empty credential is stored and the save carries on.
                dtrSetting.UserName = oEnc.uEncryptString(EntryDT.UserName, Ownership)
            Catch ex As Exception
                dtrSetting.UserName = ""
            End Try
            Try
                dtrSetting.Password = oEnc.uEncryptString(EntryDT.Password, Ownership)
            Catch ex As Exception
                dtrSetting.Password = ""
            End Try
            dtrSetting.Port = EntryDT.Port
            dtrSetting.ActiveServer = EntryDT.ActiveServer
            dtrSetting.VPNMode = EntryDT.VPNMode
            dsSetting.tblServers.AddtblServersRow(dtrSetting)
        Next i
        Dim ServerSetLocation As String = ""
        Select Case AppSettingFor
            Case ObberenApplication.Business2011
                ServerSetLocation = BusinessServerSet
            Case ObberenApplication.Enterprise2011
                ServerSetLocation = EnterpriseServerSet
        End Select
        ' Creates the folder on first save, because WriteXml cannot write into a directory that
        ' does not exist.
        If Directory.Exists(FolderLocation) = False Then
            Directory.CreateDirectory(FolderLocation)
        End If
        ' Overwrites any existing file. IgnoreSchema writes data only, which matches how the
        ' constructor reads it back.
        dsSetting.WriteXml(ServerSetLocation, XmlWriteMode.IgnoreSchema)
    End Sub

    ''' <summary>
    ''' Appends without checking for an existing name; Contains can test for one first.
    ''' </summary>
    Public Sub Add(ByVal Entry As clServerSetDT)
        InnerList.Add(Entry)
    End Sub

    ''' <summary>
    ''' An index outside 0 to Count - 1 makes the underlying ArrayList throw
    ''' ArgumentOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Server(ByVal Index As Integer) As clServerSetDT
        Get
            Server = CType(InnerList.Item(Index), clServerSetDT)
        End Get
    End Property

    ''' <summary>
    ''' Searches by name ignoring case and returns the first match. An unknown name yields a new
    ''' blank entry that is not in the list, so changes made to it are not saved.
    ''' </summary>
    Default Public ReadOnly Property Server(ByVal ServerName As String) As clServerSetDT
        Get
            For i = 0 To InnerList.Count - 1
                Dim EntryDT As clServerSetDT
                EntryDT = CType(InnerList.Item(i), clServerSetDT)
                If StrComp(EntryDT.ServerName, ServerName, CompareMethod.Text) = 0 Then
                    Server = EntryDT
                    Exit Property
                End If
            Next
            Server = New clServerSetDT
        End Get
    End Property

    ''' <summary>
    ''' Returns the first entry whose ActiveServer flag is True. If none is flagged, it returns a
    ''' new blank entry that is outside the list.
    ''' </summary>
    Public ReadOnly Property ActiveServer() As clServerSetDT
        Get
            For i = 0 To InnerList.Count - 1
                Dim EntryDT As clServerSetDT
                EntryDT = CType(InnerList.Item(i), clServerSetDT)
                If EntryDT.ActiveServer = True Then
                    ActiveServer = EntryDT
                    Exit Property
                End If
            Next
            ActiveServer = New clServerSetDT
        End Get
    End Property

    ''' <summary>
    ''' Uses the same case-insensitive comparison as the name indexer, so "srv1" matches "SRV1".
    ''' </summary>
    Public Function Contains(ByVal ServerName As String) As Boolean
        For i = 0 To InnerList.Count - 1
            Dim EntryDT As clServerSetDT
            EntryDT = CType(InnerList.Item(i), clServerSetDT)
            If StrComp(EntryDT.ServerName, ServerName, CompareMethod.Text) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Scans from the end and removes one entry only. With duplicate names this removes the last
    ''' match, while the name indexer returns the first.
    ''' </summary>
    Public Overloads Sub Remove(ByVal ServerName As String)
        For i = InnerList.Count - 1 To 0 Step -1
            Dim EntryDT As clServerSetDT
            EntryDT = CType(InnerList.Item(i), clServerSetDT)
            If StrComp(EntryDT.ServerName, ServerName, CompareMethod.Text) = 0 Then
                InnerList.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Enum ObberenApplication
        Business2011 = 0
        Enterprise2011 = 3
    End Enum
End Class

End Namespace

' Loads and saves server connection settings as XML files in a folder under the user's roaming
' application-data directory, passing credential fields through clEncryption with a constant text
' as the key. clServerSet picks one file from its enum member in the constructor, reads it into a
' dsServerSet, decrypts each row into a clServerSetDT and keeps these in the collection. Callers
' then look entries up by index, by name or by the active flag, edit them, and call SaveSettings,
' which rebuilds a fresh dataset from the list and overwrites the file. clServerSetIndividual does
' the same for a single entry held in its own public fields, using dsServerSetBasic. No file is
' touched between construction and SaveSettings, so edits are lost unless SaveSettings is called.
Imports System.IO
Imports System.Data
Imports System.Xml

Namespace NorreLio.Obberen.Common.Settings
''' <summary>
''' Server connection details collection
''' </summary>
Public Class clServerSet
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' Created once in the constructor and reused by SaveSettings, so both loading and saving go
    ''' through the same clEncryption instance.
    ''' </summary>
    Private oEnc As clEncryption
    ''' <summary>
    ''' Only member identity matters in this file: each Select Case compares whole members, and the
    ''' numbers are never used in arithmetic. Business members are multiples of ten and each
    ''' Enterprise member is three above its Business partner.
    ''' </summary>
    Public Enum ObberenApplication
        Business2023 = 0
        Enterprise2023 = 3
        Business2022 = 10
        Enterprise2022 = 13
        Business2017 = 20
        Enterprise2017 = 23
        Business2014 = 30
        Enterprise2014 = 33
        Business2013 = 40
        Enterprise2013 = 43
        Business2012 = 50
        Enterprise2012 = 53
    End Enum
    ''' <summary>
    ''' Set once in the constructor. It chooses the file and decryption key when loading, and the
    ''' file when saving.
    ''' </summary>
    Private AppSettingFor As ObberenApplication
    ''' <summary>
    ''' These texts are passed as the key to uDecryptString and uEncryptString. A value can only be
    ''' decrypted with the same constant it was encrypted with, so changing one makes existing files
    ''' unreadable.
    ''' </summary>
    Private Const Ownership As String = "Obberen Accounting (c) 2023 NorreLio - All Rights Reserved"
    Private Const Ownership2022 As String = "Obberen Accounting (c) 2022 NorreLio - All Rights Reserved"
    Private Const Ownership2017 As String = "Obberen Accounting (c) 2017 NorreLio - All Rights Reserved"
    Private Const Ownership2014 As String = "Obberen Accounting (c) 2014 NorreLio - All Rights Reserved"
    Private Const Ownership2013 As String = "Obberen Accounting (c) 2013 NorreLio - All Rights Reserved"
    Private Const Ownership2012 As String = "Obberen Accounting (c) 2012 NorreLio - All Rights Reserved"

    ''' <summary>
    ''' Every file path below is this folder plus a file name. SaveSettings creates only this folder
    ''' before writing, so the paths must stay inside it.
    ''' </summary>
    Private FolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\"
    ''' <summary>
    ''' The Business and Enterprise families each have one file per enum member. The constructor's
    ''' first Select Case maps the member to its file.
    ''' </summary>
    Private BusinessServerSet As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\BusServSet23.xml"
    Private BusinessServerSet2022 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\BusServSet22.xml"
    Private BusinessServerSet2017 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\BusServSet17.xml"
    Private BusinessServerSet2014 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\BusServSet14.xml"
    Private BusinessServerSet2013 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\BusServSet13.xml"
    Private BusinessServerSet2012 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\BusServSet12.xml"

    ''' <summary>
    ''' Enterprise files sit beside the Business ones in the same folder but with a different
    ''' file-name prefix, so the two families never share a file.
    ''' </summary>
    Private EnterpriseServerSet As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\EntServSet23.xml"
    Private EnterpriseServerSet2022 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\EntServSet22.xml"
    Private EnterpriseServerSet2017 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\EntServSet17.xml"
    Private EnterpriseServerSet2014 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\EntServSet14.xml"
    Private EnterpriseServerSet2013 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\EntServSet13.xml"
    Private EnterpriseServerSet2012 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\EntServSet12.xml"

    ''' <summary>
    ''' Fills the collection from the XML file for PalladApp. A missing file, or any failure while
    ''' reading, leaves the collection empty or partly filled, and no error reaches the caller.
    ''' </summary>
    Sub New(ByVal PalladApp As ObberenApplication)
        oEnc = New clEncryption
        AppSettingFor = PalladApp

        ' Stays empty if PalladApp matches no Case. FileInfo then throws, and the outer Catch
        ' swallows it, so the list ends up empty.
        Dim sServSetFile As String = ""
        Select Case AppSettingFor
            Case ObberenApplication.Business2023
                sServSetFile = BusinessServerSet
            Case ObberenApplication.Business2022
                sServSetFile = BusinessServerSet2022
            Case ObberenApplication.Business2017
                sServSetFile = BusinessServerSet2017
            Case ObberenApplication.Business2014
                sServSetFile = BusinessServerSet2014
            Case ObberenApplication.Business2013
                sServSetFile = BusinessServerSet2013
            Case ObberenApplication.Business2012
                sServSetFile = BusinessServerSet2012

            Case ObberenApplication.Enterprise2023
                sServSetFile = EnterpriseServerSet
            Case ObberenApplication.Enterprise2022
                sServSetFile = EnterpriseServerSet2022
            Case ObberenApplication.Enterprise2017
                sServSetFile = EnterpriseServerSet2017
            Case ObberenApplication.Enterprise2014
                sServSetFile = EnterpriseServerSet2014
            Case ObberenApplication.Enterprise2013
                sServSetFile = EnterpriseServerSet2013
            Case ObberenApplication.Enterprise2012
                sServSetFile = EnterpriseServerSet2012
        End Select

        ' This Try covers the whole load. An exception after some rows were added keeps the
        ' entries added so far and drops the rest silently.
        Try
            Dim fiUserFile As FileInfo = New FileInfo(sServSetFile)

            If fiUserFile.Exists Then
                Dim oServSet As New dsServerSet
                ' IgnoreSchema reads only elements that match the typed dataset's tables and
                ' columns, so extra or unknown elements in the file are skipped.
                oServSet.ReadXml(sServSetFile, XmlReadMode.IgnoreSchema)

                ' An existing file with no rows gives the same result as a missing file: an empty
                ' collection.
                If oServSet.tblServers.Rows.Count > 0 Then
                    Dim drServSet As dsServerSet.tblServersRow
                    ' Each row becomes one clServerSetDT, in file order. Index-based lookups
                    ' therefore follow the order of the saved file.
                    For ListCount As Integer = 0 To oServSet.tblServers.Rows.Count - 1
                        drServSet = DirectCast(oServSet.tblServers.Rows(ListCount), dsServerSet.tblServersRow)
                        Dim loServSet As New clServerSetDT

                        ' Each null column leaves the matching clServerSetDT field at its default:
                        ' an empty string, port 1433, or False.
                        If Not drServSet.IsServerNameNull Then
                            loServSet.ServerName = drServSet.ServerName
                        End If

                        ' Each encrypted field uses the key that matches AppSettingFor. A file
                        ' written for one member only decrypts with the constant chosen for that
                        ' member's pair.
                        If Not drServSet.IsServerLocationNull Then
                            Try
                                Select Case AppSettingFor
                                    Case ObberenApplication.Business2023, ObberenApplication.Enterprise2023
                                        loServSet.ServerLocation = oEnc.uDecryptString(drServSet.ServerLocation, Ownership)
                                    Case ObberenApplication.Business2022, ObberenApplication.Enterprise2022
                                        loServSet.ServerLocation = oEnc.uDecryptString(drServSet.ServerLocation, Ownership2022)
                                    Case ObberenApplication.Business2017, ObberenApplication.Enterprise2017
                                        loServSet.ServerLocation = oEnc.uDecryptString(drServSet.ServerLocation, Ownership2017)
                                    Case ObberenApplication.Business2014, ObberenApplication.Enterprise2014
                                        loServSet.ServerLocation = oEnc.uDecryptString(drServSet.ServerLocation, Ownership2014)
                                    Case ObberenApplication.Business2013, ObberenApplication.Enterprise2013
                                        loServSet.ServerLocation = oEnc.uDecryptString(drServSet.ServerLocation, Ownership2013)
                                    Case ObberenApplication.Business2012, ObberenApplication.Enterprise2012
                                        loServSet.ServerLocation = oEnc.uDecryptString(drServSet.ServerLocation, Ownership2012)
                                End Select

                            Catch ex As Exception
                                ' When decryption fails, the IsEncrypted column decides the
                                ' outcome. If the column is present, the value is treated as
                                ' unreadable ciphertext and cleared. If it is absent, the stored
                                ' text is kept as it is, as plain text.
                                If Not drServSet.IsIsEncryptedNull Then
                                    loServSet.ServerLocation = ""
                                Else
                                    ' This IsEncrypted = False is later set again by the block
                                    ' that reads the IsEncrypted column, which also gives False
                                    ' when the column is null.
                                    loServSet.ServerLocation = drServSet.ServerLocation
                                    loServSet.IsEncrypted = False
                                End If
                            End Try
                        End If

                        ' The remaining encrypted fields handle a decryption failure more simply:
                        ' they always fall back to an empty string, whether or not the IsEncrypted
                        ' column is present.
                        If Not drServSet.IsUserNameNull Then
                            Try
                                Select Case AppSettingFor
                                    Case ObberenApplication.Business2023, ObberenApplication.Enterprise2023
                                        loServSet.UserName = oEnc.uDecryptString(drServSet.UserName, Ownership)
                                    Case ObberenApplication.Business2022, ObberenApplication.Enterprise2022
                                        loServSet.UserName = oEnc.uDecryptString(drServSet.UserName, Ownership2022)
                                    Case ObberenApplication.Business2017, ObberenApplication.Enterprise2017
                                        loServSet.UserName = oEnc.uDecryptString(drServSet.UserName, Ownership2017)
                                    Case ObberenApplication.Business2014, ObberenApplication.Enterprise2014
                                        loServSet.UserName = oEnc.uDecryptString(drServSet.UserName, Ownership2014)
                                    Case ObberenApplication.Business2013, ObberenApplication.Enterprise2013
                                        loServSet.UserName = oEnc.uDecryptString(drServSet.UserName, Ownership2013)
                                    Case ObberenApplication.Business2012, ObberenApplication.Enterprise2012
                                        loServSet.UserName = oEnc.uDecryptString(drServSet.UserName, Ownership2012)
                                End Select
                            Catch ex As Exception
                                loServSet.UserName = ""
                            End Try
                        End If

                        If Not drServSet.IsPasswordNull Then
                            Try
                                Select Case AppSettingFor
                                    Case ObberenApplication.Business2023, ObberenApplication.Enterprise2023
                                        loServSet.Password = oEnc.uDecryptString(drServSet.Password, Ownership)
                                    Case ObberenApplication.Business2022, ObberenApplication.Enterprise2022
                                        loServSet.Password = oEnc.uDecryptString(drServSet.Password, Ownership2022)
                                    Case ObberenApplication.Business2017, ObberenApplication.Enterprise2017
                                        loServSet.Password = oEnc.uDecryptString(drServSet.Password, Ownership2017)
                                    Case ObberenApplication.Business2014, ObberenApplication.Enterprise2014
                                        loServSet.Password = oEnc.uDecryptString(drServSet.Password, Ownership2014)
                                    Case ObberenApplication.Business2013, ObberenApplication.Enterprise2013
                                        loServSet.Password = oEnc.uDecryptString(drServSet.Password, Ownership2013)
                                    Case ObberenApplication.Business2012, ObberenApplication.Enterprise2012
                                        loServSet.Password = oEnc.uDecryptString(drServSet.Password, Ownership2012)
                                End Select
                            Catch ex As Exception
                                loServSet.Password = ""
                            End Try
                        End If

                        If Not drServSet.IsCloudUsernameNull Then
                            Try
                                Select Case AppSettingFor
                                    Case ObberenApplication.Business2023, ObberenApplication.Enterprise2023
                                        loServSet.CloudUsername = oEnc.uDecryptString(drServSet.CloudUsername, Ownership)
                                    Case ObberenApplication.Business2022, ObberenApplication.Enterprise2022
                                        loServSet.CloudUsername = oEnc.uDecryptString(drServSet.CloudUsername, Ownership2022)
                                    Case ObberenApplication.Business2017, ObberenApplication.Enterprise2017
                                        loServSet.CloudUsername = oEnc.uDecryptString(drServSet.CloudUsername, Ownership2017)
                                    Case ObberenApplication.Business2014, ObberenApplication.Enterprise2014
                                        loServSet.CloudUsername = oEnc.uDecryptString(drServSet.CloudUsername, Ownership2014)
                                    Case ObberenApplication.Business2013, ObberenApplication.Enterprise2013
                                        loServSet.CloudUsername = oEnc.uDecryptString(drServSet.CloudUsername, Ownership2013)
                                    Case ObberenApplication.Business2012, ObberenApplication.Enterprise2012
                                        loServSet.CloudUsername = oEnc.uDecryptString(drServSet.CloudUsername, Ownership2012)
                                End Select

                            Catch ex As Exception
                                loServSet.CloudUsername = ""
                            End Try
                        End If

                        If Not drServSet.IsCloudPasswordNull Then
                            Try
                                Select Case AppSettingFor
                                    Case ObberenApplication.Business2023, ObberenApplication.Enterprise2023
                                        loServSet.CloudPassword = oEnc.uDecryptString(drServSet.CloudPassword, Ownership)
                                    Case ObberenApplication.Business2022, ObberenApplication.Enterprise2022
                                        loServSet.CloudPassword = oEnc.uDecryptString(drServSet.CloudPassword, Ownership2022)
                                    Case ObberenApplication.Business2017, ObberenApplication.Enterprise2017
                                        loServSet.CloudPassword = oEnc.uDecryptString(drServSet.CloudPassword, Ownership2017)
                                    Case ObberenApplication.Business2014, ObberenApplication.Enterprise2014
                                        loServSet.CloudPassword = oEnc.uDecryptString(drServSet.CloudPassword, Ownership2014)
                                    Case ObberenApplication.Business2013, ObberenApplication.Enterprise2013
                                        loServSet.CloudPassword = oEnc.uDecryptString(drServSet.CloudPassword, Ownership2013)
                                    Case ObberenApplication.Business2012, ObberenApplication.Enterprise2012
                                        loServSet.CloudPassword = oEnc.uDecryptString(drServSet.CloudPassword, Ownership2012)
                                End Select

                            Catch ex As Exception
                                loServSet.CloudPassword = ""
                            End Try
                        End If

                        ' Follows the same pattern as the other credential fields: decrypt with
                        ' the member's key, and use an empty string if that fails.
                        If Not drServSet.IsSerialNumberNull Then
                            Try
                                Select Case AppSettingFor
                                    Case ObberenApplication.Business2023, ObberenApplication.Enterprise2023
                                        loServSet.SerialNumber = oEnc.uDecryptString(drServSet.SerialNumber, Ownership)
                                    Case ObberenApplication.Business2022, ObberenApplication.Enterprise2022
                                        loServSet.SerialNumber = oEnc.uDecryptString(drServSet.SerialNumber, Ownership2022)
                                    Case ObberenApplication.Business2017, ObberenApplication.Enterprise2017
                                        loServSet.SerialNumber = oEnc.uDecryptString(drServSet.SerialNumber, Ownership2017)
                                    Case ObberenApplication.Business2014, ObberenApplication.Enterprise2014
                                        loServSet.SerialNumber = oEnc.uDecryptString(drServSet.SerialNumber, Ownership2014)
                                    Case ObberenApplication.Business2013, ObberenApplication.Enterprise2013
                                        loServSet.SerialNumber = oEnc.uDecryptString(drServSet.SerialNumber, Ownership2013)
                                    Case ObberenApplication.Business2012, ObberenApplication.Enterprise2012
                                        loServSet.SerialNumber = oEnc.uDecryptString(drServSet.SerialNumber, Ownership2012)
                                End Select

                            Catch ex As Exception
                                loServSet.SerialNumber = ""
                            End Try
                        End If

                        ' Port, ActiveServer and VPNMode are stored unencrypted and copied as they
                        ' are.
                        If Not drServSet.IsPortNull Then
                            loServSet.Port = drServSet.Port
                        End If

                        If Not drServSet.IsActiveServerNull Then
                            loServSet.ActiveServer = drServSet.ActiveServer
                        End If

                        If Not drServSet.IsVPNModeNull Then
                            loServSet.VPNMode = drServSet.VPNMode
                        End If

                        ' A row without this column is marked as not encrypted. SaveSettings
                        ' always writes True, so after a save every row reads back as encrypted.
                        If Not drServSet.IsIsEncryptedNull Then
                            loServSet.IsEncrypted = drServSet.IsEncrypted
                        Else
                            loServSet.IsEncrypted = False
                        End If

                        ' Goes through this class's own Add method, which appends to InnerList.
                        Me.Add(loServSet)
                    Next
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes the whole list, replacing any earlier file content. Every text field is encrypted
    ''' with the Ownership constant whatever AppSettingFor is, and a field whose encryption throws
    ''' is written as an empty string.
    ''' </summary>
    Sub SaveSettings()
        Dim oServSet As New dsServerSet
        Dim drServSet As dsServerSet.tblServersRow
        ' A new dataset is built on each call, so the file holds exactly the current list. Removed
        ' entries disappear from it.
        For ListCount As Integer = 0 To Me.InnerList.Count - 1
            Dim loServSet As clServerSetDT = CType(InnerList.Item(ListCount), clServerSetDT)

            drServSet = oServSet.tblServers.NewtblServersRow()
            ' ServerName is stored as plain text, matching the load path, which copies it without
            ' decryption.
            drServSet.ServerName = loServSet.ServerName

            Try
                drServSet.ServerLocation = oEnc.uEncryptString(loServSet.ServerLocation, Ownership)
            Catch ex As Exception
                drServSet.ServerLocation = ""
            End Try

            Try
                drServSet.UserName = oEnc.uEncryptString(loServSet.UserName, Ownership)
            Catch ex As Exception
                drServSet.UserName = ""
            End Try

            Try
                drServSet.Password = oEnc.uEncryptString(loServSet.Password, Ownership)
            Catch ex As Exception
                drServSet.Password = ""
            End Try
            Try
                drServSet.CloudUsername = oEnc.uEncryptString(loServSet.CloudUsername, Ownership)
            Catch ex As Exception
                drServSet.CloudUsername = ""
            End Try

            Try
                drServSet.CloudPassword = oEnc.uEncryptString(loServSet.CloudPassword, Ownership)
            Catch ex As Exception
                drServSet.CloudPassword = ""
            End Try

            Try
                drServSet.SerialNumber = oEnc.uEncryptString(loServSet.SerialNumber, Ownership)
            Catch ex As Exception
                drServSet.SerialNumber = ""
            End Try

            ' Port, ActiveServer and VPNMode are written unencrypted, mirroring how the
            ' constructor reads them.
            drServSet.Port = loServSet.Port
            drServSet.ActiveServer = loServSet.ActiveServer
            drServSet.VPNMode = loServSet.VPNMode
            ' Always True here, because every text field above went through uEncryptString or was
            ' cleared.
            drServSet.IsEncrypted = True

            oServSet.tblServers.AddtblServersRow(drServSet)
        Next

        Dim ServerSetFile As String = ""

        ' Only the two members ending in 2023 give a file path here. Any other member leaves
        ' ServerSetFile empty.
        Select Case AppSettingFor
            Case ObberenApplication.Business2023
                ServerSetFile = BusinessServerSet
            Case ObberenApplication.Enterprise2023
                ServerSetFile = EnterpriseServerSet
        End Select

        ' Creates the settings folder on first save so that WriteXml has somewhere to write.
        If Not Directory.Exists(FolderLocation) Then
            Directory.CreateDirectory(FolderLocation)
        End If

        ' IgnoreSchema writes only the data, with no inline schema. This matches the IgnoreSchema
        ' read in the constructor.
        oServSet.WriteXml(ServerSetFile, XmlWriteMode.IgnoreSchema)
    End Sub

    ''' <summary>
    ''' Appends without checking names, so duplicate ServerName values are allowed. Name lookups
    ''' return the first match.
    ''' </summary>
    Sub Add(ByVal Entry As clServerSetDT)
        InnerList.Add(Entry)
    End Sub

    ''' <summary>
    ''' Index lookup goes straight to InnerList, so an index outside 0 to Count-1 throws instead of
    ''' returning a blank entry.
    ''' </summary>
    Default ReadOnly Property Server(ByVal Index As Integer) As clServerSetDT
        Get
            Return (CType(InnerList.Item(Index), clServerSetDT))
        End Get
    End Property

    ''' <summary>
    ''' Compares names case-insensitively, so "MainSrv" matches "mainsrv". Returns the first match
    ''' in list order.
    ''' </summary>
    Default ReadOnly Property Server(ByVal ServerName As String) As clServerSetDT
        Get
            For ListCount As Integer = 0 To Me.InnerList.Count - 1
                Dim loServSet As clServerSetDT = CType(InnerList.Item(ListCount), clServerSetDT)
                If StrComp(loServSet.ServerName, ServerName, CompareMethod.Text) = 0 Then
                    Return loServSet
                End If
            Next
            ' With no match it returns a new blank clServerSetDT instead of Nothing. This blank
            ' entry is not added to the list, so callers cannot tell "not found" apart from an
            ' empty entry except through Contains.
            Dim rVal As New clServerSetDT
            Return rVal
        End Get
    End Property

    ''' <summary>
    ''' Returns the first entry whose ActiveServer flag is True. Nothing here stops several entries
    ''' from being flagged, and later flagged entries are never returned.
    ''' </summary>
    ReadOnly Property ActiveServer() As clServerSetDT
        Get
            For ListCount As Integer = 0 To Me.InnerList.Count - 1
                Dim loServSet As clServerSetDT = CType(InnerList.Item(ListCount), clServerSetDT)
                If loServSet.ActiveServer = True Then
                    Return loServSet
                End If
            Next
            ' When no entry is flagged, returns a new blank entry that is not in the list: empty
            ' strings, port 1433 and IsEncrypted True.
            Dim rVal As New clServerSetDT
            Return rVal
        End Get
    End Property

    ''' <summary>
    ''' Uses the same case-insensitive comparison as the name indexer, so a True result means the
    ''' indexer will return a stored entry.
    ''' </summary>
    Function Contains(ByVal ServerName As String) As Boolean
        For ListCount As Integer = 0 To Me.InnerList.Count - 1
            Dim loServSet As clServerSetDT = CType(InnerList.Item(ListCount), clServerSetDT)
            If StrComp(loServSet.ServerName, ServerName, CompareMethod.Text) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Removes at most one entry, and does nothing if no name matches.
    ''' </summary>
    Sub Remove(ByVal ServerName As String)
        ' Walks from the end, so with duplicate names it removes the last match. The name indexer
        ' would still find the first one.
        For ListCount As Integer = Me.InnerList.Count - 1 To 0 Step -1
            Dim loServSet As clServerSetDT = CType(InnerList.Item(ListCount), clServerSetDT)
            If StrComp(loServSet.ServerName, ServerName, CompareMethod.Text) = 0 Then
                InnerList.RemoveAt(ListCount)
                Exit Sub
            End If
        Next
    End Sub

End Class

''' <summary>
''' Server connection details
''' </summary>
Public Class clServerSetDT
    ''' <summary>
    ''' Fields are public with defaults, so an entry built by New is usable as it is. The lookup
    ''' properties return such an entry when nothing matches.
    ''' </summary>
    Public ServerName As String = ""
    Public ServerLocation As String = ""
    Public UserName As String = ""
    Public Password As String = ""
    ''' <summary>
    ''' Default port. PortString treats this value as "no suffix", and the constructor keeps it when
    ''' the file's Port column is null.
    ''' </summary>
    Public Port As Integer = 1433
    Public ActiveServer As Boolean = False
    Public VPNMode As Boolean = False
    Public CloudUsername As String = ""
    Public CloudPassword As String = ""
    Public SerialNumber As String = ""
    ''' <summary>
    ''' Defaults to True, but the constructor always sets it from the file, and SaveSettings ignores
    ''' it and writes True.
    ''' </summary>
    Public IsEncrypted As Boolean = True

    ''' <summary>
    ''' Gives the port as a suffix: empty for the default port, otherwise a comma and the number.
    ''' For example, Port 1433 gives "" and Port 1500 gives ",1500".
    ''' </summary>
    Public ReadOnly Property PortString() As String
        Get
            ' Port is converted to its string form for this text compare, so only exactly 1433
            ' gives the empty result.
            If StrComp(Port, "1433") = 0 Then
                Return ""
            Else
                Return "," & Port
            End If
        End Get
    End Property
End Class

''' <summary>
''' Holds one server entry in public fields instead of a collection. It is loaded in the constructor
''' from the file for its enum member and written back by SaveSettings.
''' </summary>
Public Class clServerSetIndividual
    ''' <summary>
    ''' These values are separate from clServerSet.ObberenApplication. The two enums share a name
    ''' but not their numbers.
    ''' </summary>
    Public Enum ObberenApplication
        Individual2017 = 0
        Individual2014 = 1
        Individual2013 = 2
    End Enum
    ''' <summary>
    ''' Chooses the file and decryption key when loading. SaveSettings does not read it.
    ''' </summary>
    Private AppSettingFor As ObberenApplication
    ''' <summary>
    ''' The key for Individual2017. Its text differs from the clServerSet constant of the same name,
    ''' so data encrypted by one class does not decrypt with the other's Ownership key.
    ''' </summary>
    Private Const Ownership As String = "Obberen Accounting (c) 2016 NorreLio - All Rights Reserved"
    Private Const Ownership2014 As String = "Obberen Accounting (c) 2014 NorreLio - All Rights Reserved"
    Private Const Ownership2013 As String = "Obberen Accounting (c) 2013 NorreLio - All Rights Reserved"

    Private FolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\"
    Private IndividualServerSet As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\IndServSet17.xml"
    Private IndividualServerSet2014 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\IndServSet14.xml"
    Private IndividualServerSet2013 As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\IndServSet13.xml"

    ''' <summary>
    ''' True only when the file existed and held at least one row. Callers can use it to tell
    ''' first-time setup apart from a loaded configuration.
    ''' </summary>
    Public IsSetup As Boolean = False

    Public InstanceName As String = ""
    Public UserName As String = ""
    Public Password As String = ""

    ''' <summary>
    ''' Unlike clServerSet, loading here has no surrounding Try, so a malformed file or an empty
    ''' path makes ReadXml or FileInfo throw to the caller.
    ''' </summary>
    Sub New(ByVal PalladApp As ObberenApplication)

        AppSettingFor = PalladApp

        Dim sServSetFile As String = ""
        Select Case AppSettingFor
            Case ObberenApplication.Individual2017
                sServSetFile = IndividualServerSet
            Case ObberenApplication.Individual2014
                sServSetFile = IndividualServerSet2014
            Case ObberenApplication.Individual2013
                sServSetFile = IndividualServerSet2013
        End Select

        ' sServSetFile stays empty when PalladApp matches no Case, and FileInfo throws for an
        ' empty path.
        Dim fiUserFile As FileInfo = New FileInfo(sServSetFile)

        If fiUserFile.Exists Then
            Dim oEnc As New clEncryption
            Dim oServSet As New dsServerSetBasic
            oServSet.ReadXml(sServSetFile, XmlReadMode.IgnoreSchema)

            If oServSet.tblServerSet.Rows.Count > 0 Then
                ' Only the first row is read. Any further rows in the file are ignored, and
                ' SaveSettings writes back a single row.
                Dim drServSet As dsServerSetBasic.tblServerSetRow = DirectCast(oServSet.tblServerSet.Rows(0), dsServerSetBasic.tblServerSetRow)
                If Not drServSet.IsInstanceNameNull Then
                    Me.InstanceName = drServSet.InstanceName
                End If

                ' On decryption failure UserName and Password fall back to empty strings, but
                ' IsSetup still becomes True below.
                If Not drServSet.IsUserNameNull Then
                    Try
                        Select Case AppSettingFor
                            Case ObberenApplication.Individual2017
                                Me.UserName = oEnc.uDecryptString(drServSet.UserName, Ownership)
                            Case ObberenApplication.Individual2014
                                Me.UserName = oEnc.uDecryptString(drServSet.UserName, Ownership2014)
                            Case ObberenApplication.Individual2013
                                Me.UserName = oEnc.uDecryptString(drServSet.UserName, Ownership2013)
                        End Select
                    Catch ex As Exception
                        Me.UserName = ""
                    End Try
                End If

                If Not drServSet.IsPasswordNull Then
                    Try
                        Select Case AppSettingFor
                            Case ObberenApplication.Individual2017
                                Me.Password = oEnc.uDecryptString(drServSet.Password, Ownership)
                            Case ObberenApplication.Individual2014
                                Me.Password = oEnc.uDecryptString(drServSet.Password, Ownership2014)
                            Case ObberenApplication.Individual2013
                                Me.Password = oEnc.uDecryptString(drServSet.Password, Ownership2013)
                        End Select
                    Catch ex As Exception
                        Me.Password = ""
                    End Try
                End If
                ' Set whenever a row exists, even if both credentials failed to decrypt and were
                ' cleared.
                Me.IsSetup = True
            Else
                Me.IsSetup = False
            End If
        Else
            Me.IsSetup = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the three public fields as one row, replacing the file's contents.
    ''' </summary>
    Sub SaveSettings()
        Dim oServSet As New dsServerSetBasic
        Dim drServSet As dsServerSetBasic.tblServerSetRow

        Dim oEnc As New clEncryption
        drServSet = oServSet.tblServerSet.NewtblServerSetRow()

        drServSet.InstanceName = Me.InstanceName

        ' Both credentials are encrypted with Ownership. Unlike the clServerSet save, these calls
        ' have no Try, so a failing encryption throws to the caller before anything is written.
        drServSet.UserName = oEnc.uEncryptString(Me.UserName, Ownership)
        drServSet.Password = oEnc.uEncryptString(Me.Password, Ownership)

        oServSet.tblServerSet.AddtblServerSetRow(drServSet)

        If Not Directory.Exists(FolderLocation) Then
            Directory.CreateDirectory(FolderLocation)
        End If

        ' Always writes to the file kept in IndividualServerSet, whatever member the object was
        ' constructed with. Because the constructor reads that file for Individual2017 with the
        ' same Ownership key, a save then reload round-trips for that member.
        oServSet.WriteXml(IndividualServerSet, XmlWriteMode.IgnoreSchema)
    End Sub


End Class
End Namespace

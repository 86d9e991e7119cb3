Imports System
Imports System.IO
Imports System.Security.Cryptography
Namespace Ralrario.Obberen.Common.Settings
''' <summary>
''' Keeps a list of database server entries. Each entry holds connection details plus numbered
''' filter, field, operator and text settings. The constructor loads the entries from one XML file,
''' and SaveSettings rewrites that file in full.
''' </summary>
Public Class clServerSetDBSMS
    Inherits CollectionBase

    Private oEnc As clEncryption
    Private AppSettingFor As ObberenApplication
    ''' <summary>
    ''' Used as the second argument to every credential encrypt and decrypt call. Load and save
    ''' share it, so stored values can be decrypted again.
    ''' </summary>
    Private Const Ownership As String = "Obberen Accounting (c) 2011 Obberen Software - All Rights Reserved"
    Private FolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & "Obberen" & "\"
    ''' <summary>
    ''' The only file this class reads and writes. It is selected when the application value is
    ''' SMS2011.
    ''' </summary>
    Private SMSDBServerSet As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & "Obberen" & "\" & "SMSDBServSet11.xml"

    Public Sub New(ByVal RalrarioApplication As ObberenApplication)
        oEnc = New clEncryption
        AppSettingFor = RalrarioApplication
        Dim ServerSetLocation As String = ""
        ' Only SMS2011 sets a path. Any other value leaves it empty, FileInfo throws, and the
        ' outer Catch leaves the list empty.
        Select Case AppSettingFor
            Case ObberenApplication.SMS2011
                ServerSetLocation = SMSDBServerSet
        End Select
        ' Errors anywhere in the load end it silently. Rows already added remain in the list.
        Try
            Dim FileInfo As New FileInfo(ServerSetLocation)
            If FileInfo.Exists = True Then
                Dim dsSetting As New dsServerSet
                Dim dtrSetting As dsServerSet.tblServersRow
                ' Uses the same typed dataset, dsServerSet, as clServerSet, so both classes share
                ' one table definition. IgnoreSchema skips elements that dataset does not define.
                dsSetting.ReadXml(ServerSetLocation, XmlReadMode.IgnoreSchema)
                If dsSetting.tblServers.Rows.Count > 0 Then
                    For i = 0 To dsSetting.tblServers.Rows.Count - 1
                        dtrSetting = CType(dsSetting.tblServers.Rows(i), dsServerSet.tblServersRow)
                        Dim EntryDT As New clServerSetDB
                        ' Each column is copied only when not null, so absent values keep the
                        ' defaults declared on clServerSetDB.
                        If dtrSetting.IsServerNameNull = False Then EntryDT.ServerName = dtrSetting.ServerName
                        If dtrSetting.IsServerLocationNull = False Then EntryDT.ServerLocation = dtrSetting.ServerLocation
                        If dtrSetting.IsUserNameNull = False Then
                            Try
                                ' A credential that cannot be decrypted becomes an empty string
                                ' instead of aborting the load.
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
                        If dtrSetting.IsDatabaseNameNull = False Then EntryDT.DatabaseName = dtrSetting.DatabaseName
                        If dtrSetting.IsTableNameNull = False Then EntryDT.TableName = dtrSetting.TableName
                        ' Filter flags are stored as text and turned back into Boolean with CBool,
                        ' which accepts the "True" or "False" that CStr writes in SaveSettings.
                        ' Text that cannot convert throws, and through the outer Catch this stops
                        ' loading the rows that follow.
                        If dtrSetting.IsFilter1Null = False Then EntryDT.mFilter1Checked = CBool(dtrSetting.Filter1)
                        If dtrSetting.IsFilter2Null = False Then EntryDT.mFilter2Checked = CBool(dtrSetting.Filter2)
                        If dtrSetting.IsFilter3Null = False Then EntryDT.mFilter3Checked = CBool(dtrSetting.Filter3)
                        If dtrSetting.IsFilter4Null = False Then EntryDT.mFilter4Checked = CBool(dtrSetting.Filter4)
                        If dtrSetting.IsField1Null = False Then EntryDT.mField1 = dtrSetting.Field1
                        If dtrSetting.IsField2Null = False Then EntryDT.mField2 = dtrSetting.Field2
                        If dtrSetting.IsField3Null = False Then EntryDT.mField3 = dtrSetting.Field3
                        If dtrSetting.IsField4Null = False Then EntryDT.mField4 = dtrSetting.Field4
                        ' Operator numbers round-trip through text; for example 2 is saved as "2"
                        ' and CInt reads it back as 2.
                        If dtrSetting.IsOperator1Null = False Then EntryDT.mOperator1 = CInt(dtrSetting.Operator1)
                        If dtrSetting.IsOperator2Null = False Then EntryDT.mOperator2 = CInt(dtrSetting.Operator2)
                        If dtrSetting.IsOperator3Null = False Then EntryDT.mOperator3 = CInt(dtrSetting.Operator3)
                        If dtrSetting.IsOperator4Null = False Then EntryDT.mOperator4 = CInt(dtrSetting.Operator4)
                        If dtrSetting.IsFiltText1Null = False Then EntryDT.mFiltText1 = dtrSetting.FiltText1
                        If dtrSetting.IsFiltText2Null = False Then EntryDT.mFiltText2 = dtrSetting.FiltText2
                        If dtrSetting.IsFiltText3Null = False Then EntryDT.mFiltText3 = dtrSetting.FiltText3
                        If dtrSetting.IsFiltText4Null = False Then EntryDT.mFiltText4 = dtrSetting.FiltText4
                        If dtrSetting.IsNameFieldNull = False Then EntryDT.mNameField = dtrSetting.NameField
                        If dtrSetting.IsCellFieldNull = False Then EntryDT.mCellField = dtrSetting.CellField
                        If dtrSetting.IsCompanyFieldNull = False Then EntryDT.mCompanyField = dtrSetting.CompanyField
                        If dtrSetting.IsSortFieldNull = False Then EntryDT.mSortField = dtrSetting.SortField
                        Me.Add(EntryDT)
                    Next i
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Builds a fresh dataset from the in-memory list, one row per entry in list order, and
    ''' replaces the file with it.
    ''' </summary>
    Public Sub SaveSettings()
        Dim dsSetting As New dsServerSet
        Dim dtrSetting As dsServerSet.tblServersRow
        For i = 0 To InnerList.Count - 1
            Dim EntryDT As clServerSetDB
            EntryDT = CType(InnerList.Item(i), clServerSetDB)
            dtrSetting = dsSetting.tblServers.NewtblServersRow
            dtrSetting.ServerName = EntryDT.ServerName
            dtrSetting.ServerLocation = EntryDT.ServerLocation
            Try
                ' If encryption throws, the credential column is set to an empty string and the
                ' save continues.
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
            dtrSetting.DatabaseName = EntryDT.DatabaseName
            dtrSetting.TableName = EntryDT.TableName
            ' CStr turns the Boolean and integer settings into text for the string columns. This
            ' is the inverse of the CBool and CInt calls in the constructor.
            dtrSetting.Filter1 = CStr(EntryDT.mFilter1Checked)
            dtrSetting.Filter2 = CStr(EntryDT.mFilter2Checked)
            dtrSetting.Filter3 = CStr(EntryDT.mFilter3Checked)
            dtrSetting.Filter4 = CStr(EntryDT.mFilter4Checked)
            dtrSetting.Field1 = EntryDT.mField1
            dtrSetting.Field2 = EntryDT.mField2
            dtrSetting.Field3 = EntryDT.mField3
            dtrSetting.Field4 = EntryDT.mField4
            dtrSetting.Operator1 = CStr(EntryDT.mOperator1)
            dtrSetting.Operator2 = CStr(EntryDT.mOperator2)
            dtrSetting.Operator3 = CStr(EntryDT.mOperator3)
            dtrSetting.Operator4 = CStr(EntryDT.mOperator4)
            dtrSetting.FiltText1 = EntryDT.mFiltText1
            dtrSetting.FiltText2 = EntryDT.mFiltText2
            dtrSetting.FiltText3 = EntryDT.mFiltText3
            dtrSetting.FiltText4 = EntryDT.mFiltText4
            dtrSetting.NameField = EntryDT.mNameField
            dtrSetting.CellField = EntryDT.mCellField
            dtrSetting.CompanyField = EntryDT.mCompanyField
            dtrSetting.SortField = EntryDT.mSortField
            dsSetting.tblServers.AddtblServersRow(dtrSetting)
        Next i
        Dim ServerSetLocation As String = ""
        ' As in the constructor, only SMS2011 produces a file path.
        Select Case AppSettingFor
            Case ObberenApplication.SMS2011
                ServerSetLocation = SMSDBServerSet
        End Select
        ' The folder is created on first save so that WriteXml has a directory to write into.
        If Directory.Exists(FolderLocation) = False Then
            Directory.CreateDirectory(FolderLocation)
        End If
        ' Writes data only, without a schema, and overwrites any earlier file.
        dsSetting.WriteXml(ServerSetLocation, XmlWriteMode.IgnoreSchema)
    End Sub

    ''' <summary>
    ''' Appends without checking whether the name already exists; Contains can be called first.
    ''' </summary>
    Public Sub Add(ByVal Entry As clServerSetDB)
        InnerList.Add(Entry)
    End Sub

    ''' <summary>
    ''' An index outside 0 to Count - 1 makes the ArrayList throw ArgumentOutOfRangeException.
    ''' </summary>
    Default Public ReadOnly Property Server(ByVal Index As Integer) As clServerSetDB
        Get
            Server = CType(InnerList.Item(Index), clServerSetDB)
        End Get
    End Property

    ''' <summary>
    ''' Case-insensitive search that returns the first entry with a matching name. If none matches,
    ''' it returns a new blank entry that is not added to the list.
    ''' </summary>
    Default Public ReadOnly Property Server(ByVal ServerName As String) As clServerSetDB
        Get
            For i = 0 To InnerList.Count - 1
                Dim EntryDT As clServerSetDB
                EntryDT = CType(InnerList.Item(i), clServerSetDB)
                If StrComp(EntryDT.ServerName, ServerName, CompareMethod.Text) = 0 Then
                    Server = EntryDT
                    Exit Property
                End If
            Next
            Server = New clServerSetDB
        End Get
    End Property

    ''' <summary>
    ''' Returns the first entry in the list regardless of its ActiveServer field. When the list is
    ''' empty, it returns a new blank entry outside the list.
    ''' </summary>
    Public ReadOnly Property ActiveServer() As clServerSetDB
        Get
            For i = 0 To InnerList.Count - 1
                Dim EntryDT As clServerSetDB
                EntryDT = CType(InnerList.Item(i), clServerSetDB)
                ActiveServer = EntryDT
                Exit Property
            Next
            ActiveServer = New clServerSetDB
        End Get
    End Property

    ''' <summary>
    ''' Matches names ignoring case, the same way the name indexer does.
    ''' </summary>
    Public Function Contains(ByVal ServerName As String) As Boolean
        For i = 0 To InnerList.Count - 1
            Dim EntryDT As clServerSetDB
            EntryDT = CType(InnerList.Item(i), clServerSetDB)
            If StrComp(EntryDT.ServerName, ServerName, CompareMethod.Text) = 0 Then
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Walks backward and removes only one matching entry, so with duplicate names the last one is
    ''' removed.
    ''' </summary>
    Public Overloads Sub Remove(ByVal ServerName As String)
        For i = InnerList.Count - 1 To 0 Step -1
            Dim EntryDT As clServerSetDB
            EntryDT = CType(InnerList.Item(i), clServerSetDB)
            If StrComp(EntryDT.ServerName, ServerName, CompareMethod.Text) = 0 Then
                InnerList.RemoveAt(i)
                Exit Sub
            End If
        Next
    End Sub

    Public Enum ObberenApplication
        SMS2011 = 5
    End Enum
End Class

''' <summary>
''' Plain settings record for one database entry. Every field has a default, so values absent from
''' the file are still defined after loading.
''' </summary>
Public Class clServerSetDB
    Public ServerName As String = ""
    Public ServerLocation As String = ""
    Public UserName As String = ""
    Public Password As String = ""
    Public DatabaseName As String = ""
    Public TableName As String = ""
    Public Port As Integer = 1433
    ''' <summary>
    ''' Port is compared as text: 1433 yields an empty string, and any other port yields a comma
    ''' plus the number, so 1500 gives ",1500".
    ''' </summary>
    Public ReadOnly Property PortString() As String
        Get
            If StrComp(Port, "1433") = 0 Then
                Return ""
            Else
                Return "," & Port
            End If
        End Get
    End Property
    Public ActiveServer As Boolean = False
    Public VPNMode As Boolean = False
    ''' <summary>
    ''' The numbered Checked, Field, Operator and FiltText fields are each saved to and loaded from
    ''' the column with the same number.
    ''' </summary>
    Public mFilter1Checked As Boolean = False
    Public mFilter2Checked As Boolean = False
    Public mFilter3Checked As Boolean = False
    Public mFilter4Checked As Boolean = False
    Public mField1 As String = ""
    Public mField2 As String = ""
    Public mField3 As String = ""
    Public mField4 As String = ""
    Public mOperator1 As Integer = 0
    Public mOperator2 As Integer = 0
    Public mOperator3 As Integer = 0
    Public mOperator4 As Integer = 0
    Public mFiltText1 As String = ""
    Public mFiltText2 As String = ""
    Public mFiltText3 As String = ""
    Public mFiltText4 As String = ""
    ''' <summary>
    ''' These four field names are stored as plain text columns, with no conversion on save or load.
    ''' </summary>
    Public mNameField As String = ""
    Public mCellField As String = ""
    Public mCompanyField As String = ""
    Public mSortField As String = ""
End Class
End Namespace

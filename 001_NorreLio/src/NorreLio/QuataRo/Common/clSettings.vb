Imports System.IO
Imports NorreLio.Obberen.Common.Settings

Namespace NorreLio.QuataRo.Common
''' <summary>
''' The service's settings, shared by the service and the controller: the servers (clSettingsServers)
''' and one value per tblSettings column. The store is dsServSettings as XML, one row per server, each
''' row carrying the settings; with no server the single row has no InstanceName. Passwords are
''' written encrypted with clEncryption and the IsEncrypted column says so.
''' </summary>
Public Class clSettings
    Inherits System.Collections.CollectionBase

    ''' <summary>
    ''' Every uEncryptString and uDecryptString call in this class passes this constant as its
    ''' second argument, so the constructor and SaveSettings always use the same value.
    ''' </summary>
    Private Const Ownership2017 As String = "Obberen Accounting (c) 2017 NorreLio - All Rights Reserved"
    ''' <summary>
    ''' Resolved once per process from the ApplicationData folder of the account the code runs
    ''' under, so processes running under different accounts read different stores. The trailing
    ''' backslash lets SettingsFile be built by plain concatenation, and SaveSettings creates the
    ''' folder before it writes.
    ''' </summary>
    Private Shared ReadOnly FolderLocation As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Obberen\"
    ''' <summary>
    ''' Shared and ReadOnly, so every instance in the process reads and writes the same path.
    ''' </summary>
    Private Shared ReadOnly SettingsFile As String = FolderLocation & "ServerProdSet14.xml"

    ''' <summary>
    ''' The row behind every settings property: the first table row, or a fresh row when the file
    ''' had none. After New it holds the three row-level passwords in plain text. SaveSettings only
    ''' reads it and builds new rows for the file.
    ''' </summary>
    Private m_Settings As dsServSettings.tblSettingsRow
    ''' <summary>
    ''' Says whether the store on disk holds encrypted passwords. It is set from the first row on
    ''' load and to True after each save, and nothing sets it back to False.
    ''' </summary>
    Private m_IsEncrypted As Boolean = False

    ''' <summary>
    ''' Reads the store; a missing file gives no servers and every setting at its default.
    ''' </summary>
    Public Sub New()
        ' A fresh typed dataset gives tblSettings and its column defaults even when no file
        ' exists.
        Dim oSettings As New dsServSettings
        Dim oEnc As New clEncryption
        If File.Exists(SettingsFile) Then
            ' IgnoreSchema fits the rows to the columns dsServSettings already declares, and it
            ' drops data that does not match them.
            oSettings.ReadXml(SettingsFile, System.Data.XmlReadMode.IgnoreSchema)
        End If
        ' Values the file leaves out take the column defaults.
        For Each drSettings As dsServSettings.tblSettingsRow In oSettings.tblSettings
            ' Typed-row getters throw on DBNull, so each missing value is replaced with its column
            ' default before any property reads it. For example, a row with no PortNumber element
            ' gets the PortNumber column default here.
            For Each dcColumn As System.Data.DataColumn In oSettings.tblSettings.Columns
                ' InstanceName is left null because a null InstanceName marks the row with no
                ' server. Filling it would make the loop below read that row as a server.
                If drSettings.IsNull(dcColumn) AndAlso dcColumn IsNot oSettings.tblSettings.InstanceNameColumn Then drSettings(dcColumn) = dcColumn.DefaultValue
            Next
        Next
        ' A missing file, an empty file and zero rows all lead here. One new row is added so that
        ' tblSettings(0) below exists and the properties have a row to read and write.
        If oSettings.tblSettings.Count = 0 Then
            oSettings.tblSettings.AddtblSettingsRow(oSettings.tblSettings.NewtblSettingsRow)
        End If
        ' Only the first row backs the properties. SaveSettings writes the same settings columns
        ' into every row, so for a file it wrote, any row would give the same values.
        m_Settings = oSettings.tblSettings(0)
        ' The first row's flag decides decryption for every row, which matches SaveSettings
        ' setting IsEncrypted alike on all rows. It must be read before the passwords below are
        ' decrypted.
        m_IsEncrypted = m_Settings.IsEncrypted

        ' Each named row becomes one clSettingsServers in InnerList, in file order. With no
        ' server, the single row is skipped and IsSetupCompleted stays False.
        For Each drSettings As dsServSettings.tblSettingsRow In oSettings.tblSettings
            If Not drSettings.IsInstanceNameNull Then
                Dim oServer As New clSettingsServers
                oServer.InstanceName = drSettings.InstanceName
                oServer.PortNumber = drSettings.PortNumber
                oServer.UserName = drSettings.UserName
                ' Only the in-memory server gets the plain password, and the row keeps the text as
                ' read. SaveSettings re-encrypts from the server object, not from the row.
                oServer.Password = If(m_IsEncrypted, oEnc.uDecryptString(drSettings.Password, Ownership2017), drSettings.Password)
                InnerList.Add(oServer)
            End If
        Next
        ' The three passwords on the settings row are decrypted in place, so their properties
        ' return plain text and SaveSettings can encrypt them again. With a plain-text store they
        ' are used exactly as read.
        If m_IsEncrypted Then
            m_Settings.RemotePassword = oEnc.uDecryptString(m_Settings.RemotePassword, Ownership2017)
            m_Settings.ErrorSMTPPassword = oEnc.uDecryptString(m_Settings.ErrorSMTPPassword, Ownership2017)
            m_Settings.PromtekEmailPassword = oEnc.uDecryptString(m_Settings.PromtekEmailPassword, Ownership2017)
        End If
    End Sub

    ''' <summary>
    ''' Writes the servers and settings back, every password encrypted.
    ''' </summary>
    Public Sub SaveSettings()
        ' A new dataset is built instead of editing the loaded one, so the file is rewritten
        ' whole. Servers removed with Remove disappear, and rows come out in InnerList order.
        Dim oSettings As New dsServSettings
        Dim oEnc As New clEncryption
        Dim drTemplate As dsServSettings.tblSettingsRow = oSettings.tblSettings.NewtblSettingsRow
        ' Copying ItemArray copies every column value, including InstanceName and the server
        ' columns of the first row. The following lines overwrite the values that must differ.
        drTemplate.ItemArray = m_Settings.ItemArray
        ' Encrypts from m_Settings, which holds plain text after New, and writes only into the
        ' template. The in-memory properties therefore keep returning plain text after the save.
        drTemplate.RemotePassword = oEnc.uEncryptString(m_Settings.RemotePassword, Ownership2017)
        drTemplate.ErrorSMTPPassword = oEnc.uEncryptString(m_Settings.ErrorSMTPPassword, Ownership2017)
        drTemplate.PromtekEmailPassword = oEnc.uEncryptString(m_Settings.PromtekEmailPassword, Ownership2017)
        ' Set here because each server row below is copied from this template, so every row
        ' written carries it.
        drTemplate.IsEncrypted = True
        ' Clears the InstanceName copied from the first row, so a template written alone reads
        ' back as the row with no server.
        drTemplate.SetInstanceNameNull()

        ' With no servers, the template is the only row, which keeps the settings on disk.
        ' Otherwise the template itself is never added: two servers give exactly two rows, each
        ' carrying the full settings.
        If InnerList.Count = 0 Then oSettings.tblSettings.AddtblSettingsRow(drTemplate)
        For Each oServer As clSettingsServers In InnerList
            Dim drSettings As dsServSettings.tblSettingsRow = oSettings.tblSettings.NewtblSettingsRow
            ' Each row starts as a copy of the already-encrypted template and then takes the four
            ' server columns.
            drSettings.ItemArray = drTemplate.ItemArray
            drSettings.InstanceName = oServer.InstanceName
            drSettings.PortNumber = oServer.PortNumber
            drSettings.UserName = oServer.UserName
            ' Encrypted on every save from the plain text held by the server object.
            drSettings.Password = oEnc.uEncryptString(oServer.Password, Ownership2017)
            oSettings.tblSettings.AddtblSettingsRow(drSettings)
        Next

        ' CreateDirectory also creates any missing parent folders, and WriteXml cannot create a
        ' file in a folder that does not exist.
        If Not Directory.Exists(FolderLocation) Then
            Directory.CreateDirectory(FolderLocation)
        End If
        ' Writes the rows with no inline schema, which matches the IgnoreSchema read in the
        ' constructor.
        oSettings.WriteXml(SettingsFile, System.Data.XmlWriteMode.IgnoreSchema)
        ' The file now holds encrypted passwords, while m_Settings still holds plain text for the
        ' next save to encrypt again.
        m_IsEncrypted = True
    End Sub

    ''' <summary>
    ''' There is no duplicate check, so a second server with the same name is stored too. Server and
    ''' Remove only ever find the first match.
    ''' </summary>
    Public Sub Add(ByVal Server As clSettingsServers)
        InnerList.Add(Server)
    End Sub

    ''' <summary>
    ''' Matches the name as shown in the lists (InstanceNameFormatted) or as stored, ignoring case.
    ''' Nothing when no server has that name.
    ''' </summary>
    Public ReadOnly Property Server(ByVal InstanceName As String) As clSettingsServers
        Get
            ' Scans InnerList in order and returns the first server that matches either form, so
            ' with duplicate names only the earliest one added is reachable.
            For Each oServer As clSettingsServers In InnerList
                ' CompareMethod.Text ignores case, so "SRV01" matches "srv01". The formatted name
                ' is tried before the stored one.
                If StrComp(oServer.InstanceNameFormatted, InstanceName, CompareMethod.Text) = 0 OrElse StrComp(oServer.InstanceName, InstanceName, CompareMethod.Text) = 0 Then
                    Return oServer
                End If
            Next
            ' Callers such as Remove have to handle Nothing.
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Removes at most one server, the one Server finds, and an unknown name changes nothing. The
    ''' file changes only after SaveSettings.
    ''' </summary>
    Public Sub Remove(ByVal InstanceName As String)
        Dim oServer As clSettingsServers = Server(InstanceName)
        If oServer IsNot Nothing Then InnerList.Remove(oServer)
    End Sub

    ''' <summary>
    ''' Setup is complete once at least one server is defined.
    ''' </summary>
    Public ReadOnly Property IsSetupCompleted() As Boolean
        Get
            ' Counts servers loaded or added since, not what is on disk. Removing the last server
            ' makes this False before any save.
            Return InnerList.Count > 0
        End Get
    End Property

    ''' <summary>
    ''' True when the passwords in the store were read encrypted (or have been saved since).
    ''' </summary>
    Public ReadOnly Property IsEncrypted() As Boolean
        Get
            ' False after loading a missing or plain-text store, until SaveSettings runs.
            Return m_IsEncrypted
        End Get
    End Property

    ''' <summary>
    ''' Each property from here on reads or writes one column of m_Settings directly. A value
    ''' reaches the file only when SaveSettings runs, and a new instance reads the file again
    ''' instead of these in-memory values.
    ''' </summary>
    Public Property AESEncryption() As Boolean
        Get
            Return m_Settings.AESEncryption
        End Get
        Set(ByVal value As Boolean)
            m_Settings.AESEncryption = value
        End Set
    End Property

    Public Property ZipFiles() As Boolean
        Get
            Return m_Settings.ZipFiles
        End Get
        Set(ByVal value As Boolean)
            m_Settings.ZipFiles = value
        End Set
    End Property

    Public Property ZipPassword() As Boolean
        Get
            Return m_Settings.ZipPassword
        End Get
        Set(ByVal value As Boolean)
            m_Settings.ZipPassword = value
        End Set
    End Property

    Public Property ZipEncryption() As Boolean
        Get
            Return m_Settings.ZipEncryption
        End Get
        Set(ByVal value As Boolean)
            m_Settings.ZipEncryption = value
        End Set
    End Property

    ''' <summary>
    ''' After New, a date missing from the file holds its column default rather than DBNull.
    ''' </summary>
    Public Property LastBackup() As Date
        Get
            Return m_Settings.LastBackup
        End Get
        Set(ByVal value As Date)
            m_Settings.LastBackup = value
        End Set
    End Property

    Public Property LastBackupRemote() As Date
        Get
            Return m_Settings.LastBackupRemote
        End Get
        Set(ByVal value As Date)
            m_Settings.LastBackupRemote = value
        End Set
    End Property

    Public Property EveryNumber() As Integer
        Get
            Return m_Settings.EveryNumber
        End Get
        Set(ByVal value As Integer)
            m_Settings.EveryNumber = value
        End Set
    End Property

    Public Property EveryHours() As Boolean
        Get
            Return m_Settings.EveryHours
        End Get
        Set(ByVal value As Boolean)
            m_Settings.EveryHours = value
        End Set
    End Property

    Public Property OncePerDayTime() As Date
        Get
            Return m_Settings.OncePerDayTime
        End Get
        Set(ByVal value As Date)
            m_Settings.OncePerDayTime = value
        End Set
    End Property

    Public Property OncePerDay() As Boolean
        Get
            Return m_Settings.OncePerDay
        End Get
        Set(ByVal value As Boolean)
            m_Settings.OncePerDay = value
        End Set
    End Property

    Public Property LocalBakOn() As Boolean
        Get
            Return m_Settings.LocalBakOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.LocalBakOn = value
        End Set
    End Property

    Public Property BackupLocation() As String
        Get
            Return m_Settings.BackupLocation
        End Get
        Set(ByVal value As String)
            m_Settings.BackupLocation = value
        End Set
    End Property

    Public Property RemoveDays() As Integer
        Get
            Return m_Settings.RemoveDays
        End Get
        Set(ByVal value As Integer)
            m_Settings.RemoveDays = value
        End Set
    End Property

    Public Property RemoveOn() As Boolean
        Get
            Return m_Settings.RemoveOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.RemoveOn = value
        End Set
    End Property

    Public Property RemoteBakOn() As Boolean
        Get
            Return m_Settings.RemoteBakOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.RemoteBakOn = value
        End Set
    End Property

    Public Property RemoteUserName() As String
        Get
            Return m_Settings.RemoteUserName
        End Get
        Set(ByVal value As String)
            m_Settings.RemoteUserName = value
        End Set
    End Property

    Public Property RemotePassword() As String
        Get
            ' Plain text whatever the store holds, because New decrypts it. A value set here must
            ' be plain text too, since SaveSettings does the encryption.
            Return m_Settings.RemotePassword
        End Get
        Set(ByVal value As String)
            m_Settings.RemotePassword = value
        End Set
    End Property

    Public Property RemoteBakDays() As Integer
        Get
            Return m_Settings.RemoteBakDays
        End Get
        Set(ByVal value As Integer)
            m_Settings.RemoteBakDays = value
        End Set
    End Property

    Public Property RemoteBakTime() As Date
        Get
            Return m_Settings.RemoteBakTime
        End Get
        Set(ByVal value As Date)
            m_Settings.RemoteBakTime = value
        End Set
    End Property

    Public Property RemoteBakFolder() As String
        Get
            Return m_Settings.RemoteBakFolder
        End Get
        Set(ByVal value As String)
            m_Settings.RemoteBakFolder = value
        End Set
    End Property

    Public Property ErrorReportOn() As Boolean
        Get
            Return m_Settings.ErrorReportOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.ErrorReportOn = value
        End Set
    End Property

    Public Property SuccessReportOn() As Boolean
        Get
            Return m_Settings.SuccessReportOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.SuccessReportOn = value
        End Set
    End Property

    Public Property ErrorTo() As String
        Get
            Return m_Settings.ErrorTo
        End Get
        Set(ByVal value As String)
            m_Settings.ErrorTo = value
        End Set
    End Property

    Public Property ErrorFrom() As String
        Get
            Return m_Settings.ErrorFrom
        End Get
        Set(ByVal value As String)
            m_Settings.ErrorFrom = value
        End Set
    End Property

    Public Property ErrorSMTP() As String
        Get
            Return m_Settings.ErrorSMTP
        End Get
        Set(ByVal value As String)
            m_Settings.ErrorSMTP = value
        End Set
    End Property

    Public Property ErrorAuthenticationOn() As Boolean
        Get
            Return m_Settings.ErrorAuthenticationOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.ErrorAuthenticationOn = value
        End Set
    End Property

    Public Property ErrorSMTPUser() As String
        Get
            Return m_Settings.ErrorSMTPUser
        End Get
        Set(ByVal value As String)
            m_Settings.ErrorSMTPUser = value
        End Set
    End Property

    Public Property ErrorSMTPPassword() As String
        Get
            ' Handled like RemotePassword: decrypted by New and encrypted again by SaveSettings.
            Return m_Settings.ErrorSMTPPassword
        End Get
        Set(ByVal value As String)
            m_Settings.ErrorSMTPPassword = value
        End Set
    End Property

    Public Property ECommerceOn() As Boolean
        Get
            Return m_Settings.ECommerceOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.ECommerceOn = value
        End Set
    End Property

    Public Property ECommerceInstance() As String
        Get
            Return m_Settings.ECommerceInstance
        End Get
        Set(ByVal value As String)
            m_Settings.ECommerceInstance = value
        End Set
    End Property

    Public Property ECommerceDatabase() As String
        Get
            Return m_Settings.ECommerceDatabase
        End Get
        Set(ByVal value As String)
            m_Settings.ECommerceDatabase = value
        End Set
    End Property

    Public Property ECommerceTimeDelay() As Long
        Get
            Return m_Settings.ECommerceTimeDelay
        End Get
        Set(ByVal value As Long)
            m_Settings.ECommerceTimeDelay = value
        End Set
    End Property

    Public Property ECommerceTimeOut() As Long
        Get
            Return m_Settings.ECommerceTimeOut
        End Get
        Set(ByVal value As Long)
            m_Settings.ECommerceTimeOut = value
        End Set
    End Property

    Public Property ImportPODOn() As Boolean
        Get
            Return m_Settings.ImportPODOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.ImportPODOn = value
        End Set
    End Property

    Public Property PODInstance() As String
        Get
            Return m_Settings.PODInstance
        End Get
        Set(ByVal value As String)
            m_Settings.PODInstance = value
        End Set
    End Property

    Public Property PODDatabase() As String
        Get
            Return m_Settings.PODDatabase
        End Get
        Set(ByVal value As String)
            m_Settings.PODDatabase = value
        End Set
    End Property

    Public Property PODTimeDelay() As Long
        Get
            Return m_Settings.PODTimeDelay
        End Get
        Set(ByVal value As Long)
            m_Settings.PODTimeDelay = value
        End Set
    End Property

    Public Property PODTimeOut() As Long
        Get
            Return m_Settings.PODTimeOut
        End Get
        Set(ByVal value As Long)
            m_Settings.PODTimeOut = value
        End Set
    End Property

    Public Property PODFolderPath() As String
        Get
            Return m_Settings.PODFolderPath
        End Get
        Set(ByVal value As String)
            m_Settings.PODFolderPath = value
        End Set
    End Property

    Public Property ERSyncOn() As Boolean
        Get
            Return m_Settings.ERSyncOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.ERSyncOn = value
        End Set
    End Property

    Public Property ERInstance() As String
        Get
            Return m_Settings.ERInstance
        End Get
        Set(ByVal value As String)
            m_Settings.ERInstance = value
        End Set
    End Property

    Public Property ERDatabase() As String
        Get
            Return m_Settings.ERDatabase
        End Get
        Set(ByVal value As String)
            m_Settings.ERDatabase = value
        End Set
    End Property

    Public Property ERTimeDelay() As String
        Get
            Return m_Settings.ERTimeDelay
        End Get
        Set(ByVal value As String)
            m_Settings.ERTimeDelay = value
        End Set
    End Property

    Public Property ERTimeOut() As String
        Get
            Return m_Settings.ERTimeOut
        End Get
        Set(ByVal value As String)
            m_Settings.ERTimeOut = value
        End Set
    End Property

    Public Property PromtekIntegrationOn() As Boolean
        Get
            Return m_Settings.PromtekIntegrationOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.PromtekIntegrationOn = value
        End Set
    End Property

    Public Property PromtekInstance() As String
        Get
            Return m_Settings.PromtekInstance
        End Get
        Set(ByVal value As String)
            m_Settings.PromtekInstance = value
        End Set
    End Property

    Public Property PromtekDatabase() As String
        Get
            Return m_Settings.PromtekDatabase
        End Get
        Set(ByVal value As String)
            m_Settings.PromtekDatabase = value
        End Set
    End Property

    Public Property PromtekTimeDelay() As Long
        Get
            Return m_Settings.PromtekTimeDelay
        End Get
        Set(ByVal value As Long)
            m_Settings.PromtekTimeDelay = value
        End Set
    End Property

    Public Property PromtekTimeOut() As Long
        Get
            Return m_Settings.PromtekTimeOut
        End Get
        Set(ByVal value As Long)
            m_Settings.PromtekTimeOut = value
        End Set
    End Property

    Public Property RelatedCompanyInstance() As String
        Get
            Return m_Settings.RelatedCompanyInstance
        End Get
        Set(ByVal value As String)
            m_Settings.RelatedCompanyInstance = value
        End Set
    End Property

    Public Property RelatedCompanyDatabase() As String
        Get
            Return m_Settings.RelatedCompanyDatabase
        End Get
        Set(ByVal value As String)
            m_Settings.RelatedCompanyDatabase = value
        End Set
    End Property

    Public Property RelatedCompanyTimeDelay() As Long
        Get
            Return m_Settings.RelatedCompanyTimeDelay
        End Get
        Set(ByVal value As Long)
            m_Settings.RelatedCompanyTimeDelay = value
        End Set
    End Property

    Public Property RelatedCompanyTimeOut() As Long
        Get
            Return m_Settings.RelatedCompanyTimeOut
        End Get
        Set(ByVal value As Long)
            m_Settings.RelatedCompanyTimeOut = value
        End Set
    End Property

    Public Property RelatedCmpSyncOn() As Boolean
        Get
            Return m_Settings.RelatedCmpSyncOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.RelatedCmpSyncOn = value
        End Set
    End Property

    Public Property PromtekEmailTo() As String
        Get
            Return m_Settings.PromtekEmailTo
        End Get
        Set(ByVal value As String)
            m_Settings.PromtekEmailTo = value
        End Set
    End Property

    Public Property PromtekEmailFrom() As String
        Get
            Return m_Settings.PromtekEmailFrom
        End Get
        Set(ByVal value As String)
            m_Settings.PromtekEmailFrom = value
        End Set
    End Property

    Public Property PromtekSMTPServer() As String
        Get
            ' The property name differs from its column: this reads and writes PromtekEmailServer.
            Return m_Settings.PromtekEmailServer
        End Get
        Set(ByVal value As String)
            m_Settings.PromtekEmailServer = value
        End Set
    End Property

    Public Property PromtekSMTPUserName() As String
        Get
            ' Backed by the PromtekEmailUserId column.
            Return m_Settings.PromtekEmailUserId
        End Get
        Set(ByVal value As String)
            m_Settings.PromtekEmailUserId = value
        End Set
    End Property

    Public Property PromtekSMTPUserPassword() As String
        Get
            ' Backed by PromtekEmailPassword, one of the three passwords New decrypts and
            ' SaveSettings encrypts, so this returns plain text.
            Return m_Settings.PromtekEmailPassword
        End Get
        Set(ByVal value As String)
            m_Settings.PromtekEmailPassword = value
        End Set
    End Property

    Public Property PromtekMailAuthenticate() As String
        Get
            ' Backed by the PromtekMailAuth column and typed as String here.
            Return m_Settings.PromtekMailAuth
        End Get
        Set(ByVal value As String)
            m_Settings.PromtekMailAuth = value
        End Set
    End Property

    Public Property VectaSyncOn() As Boolean
        Get
            Return m_Settings.VectaSyncOn
        End Get
        Set(ByVal value As Boolean)
            m_Settings.VectaSyncOn = value
        End Set
    End Property

    Public Property VectaInstance() As String
        Get
            Return m_Settings.VectaInstance
        End Get
        Set(ByVal value As String)
            m_Settings.VectaInstance = value
        End Set
    End Property

    Public Property VectaDatabase() As String
        Get
            Return m_Settings.VectaDatabase
        End Get
        Set(ByVal value As String)
            m_Settings.VectaDatabase = value
        End Set
    End Property

    Public Property VectaEveryNumber() As Integer
        Get
            Return m_Settings.VectaEveryNumber
        End Get
        Set(ByVal value As Integer)
            m_Settings.VectaEveryNumber = value
        End Set
    End Property

    Public Property VectaEveryHours() As Boolean
        Get
            Return m_Settings.VectaEveryHours
        End Get
        Set(ByVal value As Boolean)
            m_Settings.VectaEveryHours = value
        End Set
    End Property

    Public Property VectaOncePerDayTime() As Date
        Get
            Return m_Settings.VectaOncePerDayTime
        End Get
        Set(ByVal value As Date)
            m_Settings.VectaOncePerDayTime = value
        End Set
    End Property

    Public Property VectaOncePerDay() As Boolean
        Get
            Return m_Settings.VectaOncePerDay
        End Get
        Set(ByVal value As Boolean)
            m_Settings.VectaOncePerDay = value
        End Set
    End Property

    Public Property VectaTimeOut() As Long
        Get
            Return m_Settings.VectaTimeOut
        End Get
        Set(ByVal value As Long)
            m_Settings.VectaTimeOut = value
        End Set
    End Property

    Public Property VectaLastSync() As Date
        Get
            Return m_Settings.VectaLastSync
        End Get
        Set(ByVal value As Date)
            m_Settings.VectaLastSync = value
        End Set
    End Property
End Class
End Namespace

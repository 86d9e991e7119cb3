Option Strict Off
Option Explicit On

Namespace NorreLio.QuataRo.Common
Partial Public Class dsServSettings
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblSettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSettingsRow)
        
        Private columnAESEncryption As Global.System.Data.DataColumn
        
        Private columnZipFiles As Global.System.Data.DataColumn
        
        Private columnZipPassword As Global.System.Data.DataColumn
        
        Private columnZipEncryption As Global.System.Data.DataColumn
        
        Private columnInstanceName As Global.System.Data.DataColumn
        
        Private columnPortNumber As Global.System.Data.DataColumn
        
        Private columnLastBackup As Global.System.Data.DataColumn
        
        Private columnLastBackupRemote As Global.System.Data.DataColumn
        
        Private columnEveryNumber As Global.System.Data.DataColumn
        
        Private columnEveryHours As Global.System.Data.DataColumn
        
        Private columnOncePerDayTime As Global.System.Data.DataColumn
        
        Private columnOncePerDay As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnPassword As Global.System.Data.DataColumn
        
        Private columnLocalBakOn As Global.System.Data.DataColumn
        
        Private columnBackupLocation As Global.System.Data.DataColumn
        
        Private columnRemoveDays As Global.System.Data.DataColumn
        
        Private columnRemoveOn As Global.System.Data.DataColumn
        
        Private columnRemoteBakOn As Global.System.Data.DataColumn
        
        Private columnRemoteUserName As Global.System.Data.DataColumn
        
        Private columnRemotePassword As Global.System.Data.DataColumn
        
        Private columnRemoteBakDays As Global.System.Data.DataColumn
        
        Private columnRemoteBakTime As Global.System.Data.DataColumn
        
        Private columnRemoteBakFolder As Global.System.Data.DataColumn
        
        Private columnErrorReportOn As Global.System.Data.DataColumn
        
        Private columnSuccessReportOn As Global.System.Data.DataColumn
        
        Private columnErrorTo As Global.System.Data.DataColumn
        
        Private columnErrorFrom As Global.System.Data.DataColumn
        
        Private columnErrorSMTP As Global.System.Data.DataColumn
        
        Private columnErrorAuthenticationOn As Global.System.Data.DataColumn
        
        Private columnErrorSMTPUser As Global.System.Data.DataColumn
        
        Private columnErrorSMTPPassword As Global.System.Data.DataColumn
        
        Private columnECommerceOn As Global.System.Data.DataColumn
        
        Private columnECommerceInstance As Global.System.Data.DataColumn
        
        Private columnECommerceDatabase As Global.System.Data.DataColumn
        
        Private columnECommerceTimeDelay As Global.System.Data.DataColumn
        
        Private columnECommerceTimeOut As Global.System.Data.DataColumn
        
        Private columnImportPODOn As Global.System.Data.DataColumn
        
        Private columnPODInstance As Global.System.Data.DataColumn
        
        Private columnPODDatabase As Global.System.Data.DataColumn
        
        Private columnPODTimeDelay As Global.System.Data.DataColumn
        
        Private columnPODTimeOut As Global.System.Data.DataColumn
        
        Private columnPODFolderPath As Global.System.Data.DataColumn
        
        Private columnERSyncOn As Global.System.Data.DataColumn
        
        Private columnERInstance As Global.System.Data.DataColumn
        
        Private columnERDatabase As Global.System.Data.DataColumn
        
        Private columnERTimeDelay As Global.System.Data.DataColumn
        
        Private columnERTimeOut As Global.System.Data.DataColumn
        
        Private columnPromtekIntegrationOn As Global.System.Data.DataColumn
        
        Private columnPromtekInstance As Global.System.Data.DataColumn
        
        Private columnPromtekDatabase As Global.System.Data.DataColumn
        
        Private columnPromtekTimeDelay As Global.System.Data.DataColumn
        
        Private columnPromtekTimeOut As Global.System.Data.DataColumn
        
        Private columnRelatedCompanyInstance As Global.System.Data.DataColumn
        
        Private columnRelatedCompanyDatabase As Global.System.Data.DataColumn
        
        Private columnRelatedCompanyTimeDelay As Global.System.Data.DataColumn
        
        Private columnRelatedCompanyTimeOut As Global.System.Data.DataColumn
        
        Private columnRelatedCmpSyncOn As Global.System.Data.DataColumn
        
        Private columnPromtekEmailTo As Global.System.Data.DataColumn
        
        Private columnPromtekEmailFrom As Global.System.Data.DataColumn
        
        Private columnPromtekEmailServer As Global.System.Data.DataColumn
        
        Private columnPromtekEmailUserId As Global.System.Data.DataColumn
        
        Private columnPromtekEmailPassword As Global.System.Data.DataColumn
        
        Private columnPromtekMailAuth As Global.System.Data.DataColumn
        
        Private columnVectaSyncOn As Global.System.Data.DataColumn
        
        Private columnVectaInstance As Global.System.Data.DataColumn
        
        Private columnVectaDatabase As Global.System.Data.DataColumn
        
        Private columnVectaEveryNumber As Global.System.Data.DataColumn
        
        Private columnVectaEveryHours As Global.System.Data.DataColumn
        
        Private columnVectaOncePerDayTime As Global.System.Data.DataColumn
        
        Private columnVectaOncePerDay As Global.System.Data.DataColumn
        
        Private columnVectaTimeOut As Global.System.Data.DataColumn
        
        Private columnVectaLastSync As Global.System.Data.DataColumn
        
        Private columnIsEncrypted As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PODFolderPathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPODFolderPath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ERSyncOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnERSyncOn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ERInstanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnERInstance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ERDatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnERDatabase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ERTimeDelayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnERTimeDelay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ERTimeOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnERTimeOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekIntegrationOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekIntegrationOn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekInstanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekInstance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekDatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekDatabase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekTimeDelayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekTimeDelay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekTimeOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekTimeOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RelatedCompanyInstanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelatedCompanyInstance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RelatedCompanyDatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelatedCompanyDatabase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RelatedCompanyTimeDelayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelatedCompanyTimeDelay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RelatedCompanyTimeOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelatedCompanyTimeOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property RelatedCmpSyncOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRelatedCmpSyncOn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekEmailToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekEmailTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekEmailFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekEmailFrom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekEmailServerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekEmailServer
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekEmailUserIdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekEmailUserId
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekEmailPasswordColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekEmailPassword
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property PromtekMailAuthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPromtekMailAuth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VectaSyncOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVectaSyncOn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VectaInstanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVectaInstance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VectaDatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVectaDatabase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VectaEveryNumberColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVectaEveryNumber
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VectaEveryHoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVectaEveryHours
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VectaOncePerDayTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVectaOncePerDayTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VectaOncePerDayColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVectaOncePerDay
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VectaTimeOutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVectaTimeOut
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property VectaLastSyncColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnVectaLastSync
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property IsEncryptedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsEncrypted
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblSettingsRow
            Get
                Return CType(Me.Rows(index),tblSettingsRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tblSettingsRowChanging As tblSettingsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tblSettingsRowChanged As tblSettingsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tblSettingsRowDeleting As tblSettingsRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tblSettingsRowDeleted As tblSettingsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddtblSettingsRow(ByVal row As tblSettingsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddtblSettingsRow( _
                    ByVal AESEncryption As Boolean,  _
                    ByVal ZipFiles As Boolean,  _
                    ByVal ZipPassword As Boolean,  _
                    ByVal ZipEncryption As Boolean,  _
                    ByVal InstanceName As String,  _
                    ByVal PortNumber As Integer,  _
                    ByVal LastBackup As Date,  _
                    ByVal LastBackupRemote As Date,  _
                    ByVal EveryNumber As Integer,  _
                    ByVal EveryHours As Boolean,  _
                    ByVal OncePerDayTime As Date,  _
                    ByVal OncePerDay As Boolean,  _
                    ByVal UserName As String,  _
                    ByVal Password As String,  _
                    ByVal LocalBakOn As Boolean,  _
                    ByVal BackupLocation As String,  _
                    ByVal RemoveDays As Integer,  _
                    ByVal RemoveOn As Boolean,  _
                    ByVal RemoteBakOn As Boolean,  _
                    ByVal RemoteUserName As String,  _
                    ByVal RemotePassword As String,  _
                    ByVal RemoteBakDays As Integer,  _
                    ByVal RemoteBakTime As Date,  _
                    ByVal RemoteBakFolder As String,  _
                    ByVal ErrorReportOn As Boolean,  _
                    ByVal SuccessReportOn As Boolean,  _
                    ByVal ErrorTo As String,  _
                    ByVal ErrorFrom As String,  _
                    ByVal ErrorSMTP As String,  _
                    ByVal ErrorAuthenticationOn As Boolean,  _
                    ByVal ErrorSMTPUser As String,  _
                    ByVal ErrorSMTPPassword As String,  _
                    ByVal ECommerceOn As Boolean,  _
                    ByVal ECommerceInstance As String,  _
                    ByVal ECommerceDatabase As String,  _
                    ByVal ECommerceTimeDelay As Long,  _
                    ByVal ECommerceTimeOut As Long,  _
                    ByVal ImportPODOn As Boolean,  _
                    ByVal PODInstance As String,  _
                    ByVal PODDatabase As String,  _
                    ByVal PODTimeDelay As Long,  _
                    ByVal PODTimeOut As Long,  _
                    ByVal PODFolderPath As String,  _
                    ByVal ERSyncOn As Boolean,  _
                    ByVal ERInstance As String,  _
                    ByVal ERDatabase As String,  _
                    ByVal ERTimeDelay As String,  _
                    ByVal ERTimeOut As String,  _
                    ByVal PromtekIntegrationOn As Boolean,  _
                    ByVal PromtekInstance As String,  _
                    ByVal PromtekDatabase As String,  _
                    ByVal PromtekTimeDelay As Long,  _
                    ByVal PromtekTimeOut As Long,  _
                    ByVal RelatedCompanyInstance As String,  _
                    ByVal RelatedCompanyDatabase As String,  _
                    ByVal RelatedCompanyTimeDelay As Long,  _
                    ByVal RelatedCompanyTimeOut As Long,  _
                    ByVal RelatedCmpSyncOn As Boolean,  _
                    ByVal PromtekEmailTo As String,  _
                    ByVal PromtekEmailFrom As String,  _
                    ByVal PromtekEmailServer As String,  _
                    ByVal PromtekEmailUserId As String,  _
                    ByVal PromtekEmailPassword As String,  _
                    ByVal PromtekMailAuth As String,  _
                    ByVal VectaSyncOn As Boolean,  _
                    ByVal VectaInstance As String,  _
                    ByVal VectaDatabase As String,  _
                    ByVal VectaEveryNumber As Integer,  _
                    ByVal VectaEveryHours As Boolean,  _
                    ByVal VectaOncePerDayTime As Date,  _
                    ByVal VectaOncePerDay As Boolean,  _
                    ByVal VectaTimeOut As Long,  _
                    ByVal VectaLastSync As Date,  _
                    ByVal IsEncrypted As Boolean) As tblSettingsRow
            Dim rowtblSettingsRow As tblSettingsRow = CType(Me.NewRow,tblSettingsRow)
            Dim columnValuesArray() As Object = New Object() {AESEncryption, ZipFiles, ZipPassword, ZipEncryption, InstanceName, PortNumber, LastBackup, LastBackupRemote, EveryNumber, EveryHours, OncePerDayTime, OncePerDay, UserName, Password, LocalBakOn, BackupLocation, RemoveDays, RemoveOn, RemoteBakOn, RemoteUserName, RemotePassword, RemoteBakDays, RemoteBakTime, RemoteBakFolder, ErrorReportOn, SuccessReportOn, ErrorTo, ErrorFrom, ErrorSMTP, ErrorAuthenticationOn, ErrorSMTPUser, ErrorSMTPPassword, ECommerceOn, ECommerceInstance, ECommerceDatabase, ECommerceTimeDelay, ECommerceTimeOut, ImportPODOn, PODInstance, PODDatabase, PODTimeDelay, PODTimeOut, PODFolderPath, ERSyncOn, ERInstance, ERDatabase, ERTimeDelay, ERTimeOut, PromtekIntegrationOn, PromtekInstance, PromtekDatabase, PromtekTimeDelay, PromtekTimeOut, RelatedCompanyInstance, RelatedCompanyDatabase, RelatedCompanyTimeDelay, RelatedCompanyTimeOut, RelatedCmpSyncOn, PromtekEmailTo, PromtekEmailFrom, PromtekEmailServer, PromtekEmailUserId, PromtekEmailPassword, PromtekMailAuth, VectaSyncOn, VectaInstance, VectaDatabase, VectaEveryNumber, VectaEveryHours, VectaOncePerDayTime, VectaOncePerDay, VectaTimeOut, VectaLastSync, IsEncrypted}
            rowtblSettingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblSettingsRow)
            Return rowtblSettingsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblSettingsDataTable = CType(MyBase.Clone,tblSettingsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblSettingsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnAESEncryption = MyBase.Columns("AESEncryption")
            Me.columnZipFiles = MyBase.Columns("ZipFiles")
            Me.columnZipPassword = MyBase.Columns("ZipPassword")
            Me.columnZipEncryption = MyBase.Columns("ZipEncryption")
            Me.columnInstanceName = MyBase.Columns("InstanceName")
            Me.columnPortNumber = MyBase.Columns("PortNumber")
            Me.columnLastBackup = MyBase.Columns("LastBackup")
            Me.columnLastBackupRemote = MyBase.Columns("LastBackupRemote")
            Me.columnEveryNumber = MyBase.Columns("EveryNumber")
            Me.columnEveryHours = MyBase.Columns("EveryHours")
            Me.columnOncePerDayTime = MyBase.Columns("OncePerDayTime")
            Me.columnOncePerDay = MyBase.Columns("OncePerDay")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnLocalBakOn = MyBase.Columns("LocalBakOn")
            Me.columnBackupLocation = MyBase.Columns("BackupLocation")
            Me.columnRemoveDays = MyBase.Columns("RemoveDays")
            Me.columnRemoveOn = MyBase.Columns("RemoveOn")
            Me.columnRemoteBakOn = MyBase.Columns("RemoteBakOn")
            Me.columnRemoteUserName = MyBase.Columns("RemoteUserName")
            Me.columnRemotePassword = MyBase.Columns("RemotePassword")
            Me.columnRemoteBakDays = MyBase.Columns("RemoteBakDays")
            Me.columnRemoteBakTime = MyBase.Columns("RemoteBakTime")
            Me.columnRemoteBakFolder = MyBase.Columns("RemoteBakFolder")
            Me.columnErrorReportOn = MyBase.Columns("ErrorReportOn")
            Me.columnSuccessReportOn = MyBase.Columns("SuccessReportOn")
            Me.columnErrorTo = MyBase.Columns("ErrorTo")
            Me.columnErrorFrom = MyBase.Columns("ErrorFrom")
            Me.columnErrorSMTP = MyBase.Columns("ErrorSMTP")
            Me.columnErrorAuthenticationOn = MyBase.Columns("ErrorAuthenticationOn")
            Me.columnErrorSMTPUser = MyBase.Columns("ErrorSMTPUser")
            Me.columnErrorSMTPPassword = MyBase.Columns("ErrorSMTPPassword")
            Me.columnECommerceOn = MyBase.Columns("ECommerceOn")
            Me.columnECommerceInstance = MyBase.Columns("ECommerceInstance")
            Me.columnECommerceDatabase = MyBase.Columns("ECommerceDatabase")
            Me.columnECommerceTimeDelay = MyBase.Columns("ECommerceTimeDelay")
            Me.columnECommerceTimeOut = MyBase.Columns("ECommerceTimeOut")
            Me.columnImportPODOn = MyBase.Columns("ImportPODOn")
            Me.columnPODInstance = MyBase.Columns("PODInstance")
            Me.columnPODDatabase = MyBase.Columns("PODDatabase")
            Me.columnPODTimeDelay = MyBase.Columns("PODTimeDelay")
            Me.columnPODTimeOut = MyBase.Columns("PODTimeOut")
            Me.columnPODFolderPath = MyBase.Columns("PODFolderPath")
            Me.columnERSyncOn = MyBase.Columns("ERSyncOn")
            Me.columnERInstance = MyBase.Columns("ERInstance")
            Me.columnERDatabase = MyBase.Columns("ERDatabase")
            Me.columnERTimeDelay = MyBase.Columns("ERTimeDelay")
            Me.columnERTimeOut = MyBase.Columns("ERTimeOut")
            Me.columnPromtekIntegrationOn = MyBase.Columns("PromtekIntegrationOn")
            Me.columnPromtekInstance = MyBase.Columns("PromtekInstance")
            Me.columnPromtekDatabase = MyBase.Columns("PromtekDatabase")
            Me.columnPromtekTimeDelay = MyBase.Columns("PromtekTimeDelay")
            Me.columnPromtekTimeOut = MyBase.Columns("PromtekTimeOut")
            Me.columnRelatedCompanyInstance = MyBase.Columns("RelatedCompanyInstance")
            Me.columnRelatedCompanyDatabase = MyBase.Columns("RelatedCompanyDatabase")
            Me.columnRelatedCompanyTimeDelay = MyBase.Columns("RelatedCompanyTimeDelay")
            Me.columnRelatedCompanyTimeOut = MyBase.Columns("RelatedCompanyTimeOut")
            Me.columnRelatedCmpSyncOn = MyBase.Columns("RelatedCmpSyncOn")
            Me.columnPromtekEmailTo = MyBase.Columns("PromtekEmailTo")
            Me.columnPromtekEmailFrom = MyBase.Columns("PromtekEmailFrom")
            Me.columnPromtekEmailServer = MyBase.Columns("PromtekEmailServer")
            Me.columnPromtekEmailUserId = MyBase.Columns("PromtekEmailUserId")
            Me.columnPromtekEmailPassword = MyBase.Columns("PromtekEmailPassword")
            Me.columnPromtekMailAuth = MyBase.Columns("PromtekMailAuth")
            Me.columnVectaSyncOn = MyBase.Columns("VectaSyncOn")
            Me.columnVectaInstance = MyBase.Columns("VectaInstance")
            Me.columnVectaDatabase = MyBase.Columns("VectaDatabase")
            Me.columnVectaEveryNumber = MyBase.Columns("VectaEveryNumber")
            Me.columnVectaEveryHours = MyBase.Columns("VectaEveryHours")
            Me.columnVectaOncePerDayTime = MyBase.Columns("VectaOncePerDayTime")
            Me.columnVectaOncePerDay = MyBase.Columns("VectaOncePerDay")
            Me.columnVectaTimeOut = MyBase.Columns("VectaTimeOut")
            Me.columnVectaLastSync = MyBase.Columns("VectaLastSync")
            Me.columnIsEncrypted = MyBase.Columns("IsEncrypted")
        End Sub
        
    End Class
    
End Class
End Namespace

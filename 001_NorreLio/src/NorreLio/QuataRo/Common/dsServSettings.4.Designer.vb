Option Strict Off
Option Explicit On

Namespace NorreLio.QuataRo.Common
    
    Partial Public Class dsServSettings
        Inherits Global.System.Data.DataSet
        
        Partial Public Class tblSettingsRow
            Inherits Global.System.Data.DataRow
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekIntegrationOn() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekIntegrationOnColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekIntegrationOn' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekIntegrationOnColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekInstance() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekInstanceColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekInstance' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekInstanceColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekDatabase() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekDatabaseColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekDatabase' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekDatabaseColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekTimeDelay() As Long
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekTimeDelayColumn),Long)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekTimeDelay' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekTimeDelayColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekTimeOut() As Long
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekTimeOutColumn),Long)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekTimeOut' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekTimeOutColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property RelatedCompanyInstance() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.RelatedCompanyInstanceColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'RelatedCompanyInstance' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.RelatedCompanyInstanceColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property RelatedCompanyDatabase() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.RelatedCompanyDatabaseColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'RelatedCompanyDatabase' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.RelatedCompanyDatabaseColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property RelatedCompanyTimeDelay() As Long
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.RelatedCompanyTimeDelayColumn),Long)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'RelatedCompanyTimeDelay' in table 'tblSettings' is DBNull.",e _
                                    )
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.RelatedCompanyTimeDelayColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property RelatedCompanyTimeOut() As Long
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.RelatedCompanyTimeOutColumn),Long)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'RelatedCompanyTimeOut' in table 'tblSettings' is DBNull.",e _
                                    )
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.RelatedCompanyTimeOutColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property RelatedCmpSyncOn() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.RelatedCmpSyncOnColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'RelatedCmpSyncOn' in table 'tblSettings' is DBNull.",e _
                                    )
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.RelatedCmpSyncOnColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekEmailTo() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekEmailToColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekEmailTo' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekEmailToColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekEmailFrom() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekEmailFromColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekEmailFrom' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekEmailFromColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekEmailServer() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekEmailServerColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekEmailServer' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekEmailServerColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekEmailUserId() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekEmailUserIdColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekEmailUserId' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekEmailUserIdColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekEmailPassword() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekEmailPasswordColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekEmailPassword' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekEmailPasswordColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property PromtekMailAuth() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.PromtekMailAuthColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'PromtekMailAuth' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.PromtekMailAuthColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property VectaSyncOn() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.VectaSyncOnColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'VectaSyncOn' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.VectaSyncOnColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property VectaInstance() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.VectaInstanceColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'VectaInstance' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.VectaInstanceColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property VectaDatabase() As String
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.VectaDatabaseColumn),String)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'VectaDatabase' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.VectaDatabaseColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property VectaEveryNumber() As Integer
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.VectaEveryNumberColumn),Integer)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'VectaEveryNumber' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.VectaEveryNumberColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property VectaEveryHours() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.VectaEveryHoursColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'VectaEveryHours' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.VectaEveryHoursColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property VectaOncePerDayTime() As Date
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.VectaOncePerDayTimeColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'VectaOncePerDayTime' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.VectaOncePerDayTimeColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property VectaOncePerDay() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.VectaOncePerDayColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'VectaOncePerDay' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.VectaOncePerDayColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property VectaTimeOut() As Long
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.VectaTimeOutColumn),Long)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'VectaTimeOut' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.VectaTimeOutColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property VectaLastSync() As Date
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.VectaLastSyncColumn),Date)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'VectaLastSync' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.VectaLastSyncColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Property IsEncrypted() As Boolean
                Get
                    Try 
                        Return CType(Me(Me.tabletblSettings.IsEncryptedColumn),Boolean)
                    Catch e As Global.System.InvalidCastException
                        Throw New Global.System.Data.StrongTypingException("The value for column 'IsEncrypted' in table 'tblSettings' is DBNull.", e)
                    End Try
                End Get
                Set
                    Me(Me.tabletblSettings.IsEncryptedColumn) = value
                End Set
            End Property
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsAESEncryptionNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.AESEncryptionColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetAESEncryptionNull()
                Me(Me.tabletblSettings.AESEncryptionColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsZipFilesNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.ZipFilesColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetZipFilesNull()
                Me(Me.tabletblSettings.ZipFilesColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsZipPasswordNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.ZipPasswordColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetZipPasswordNull()
                Me(Me.tabletblSettings.ZipPasswordColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsZipEncryptionNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.ZipEncryptionColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetZipEncryptionNull()
                Me(Me.tabletblSettings.ZipEncryptionColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsInstanceNameNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.InstanceNameColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetInstanceNameNull()
                Me(Me.tabletblSettings.InstanceNameColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsPortNumberNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.PortNumberColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetPortNumberNull()
                Me(Me.tabletblSettings.PortNumberColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsLastBackupNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.LastBackupColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetLastBackupNull()
                Me(Me.tabletblSettings.LastBackupColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsLastBackupRemoteNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.LastBackupRemoteColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetLastBackupRemoteNull()
                Me(Me.tabletblSettings.LastBackupRemoteColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsEveryNumberNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.EveryNumberColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetEveryNumberNull()
                Me(Me.tabletblSettings.EveryNumberColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsEveryHoursNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.EveryHoursColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetEveryHoursNull()
                Me(Me.tabletblSettings.EveryHoursColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsOncePerDayTimeNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.OncePerDayTimeColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetOncePerDayTimeNull()
                Me(Me.tabletblSettings.OncePerDayTimeColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsOncePerDayNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.OncePerDayColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetOncePerDayNull()
                Me(Me.tabletblSettings.OncePerDayColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsUserNameNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.UserNameColumn)
            End Function
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Sub SetUserNameNull()
                Me(Me.tabletblSettings.UserNameColumn) = Global.System.Convert.DBNull
            End Sub
            
            <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
             Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
            Public Function IsPasswordNull() As Boolean
                Return Me.IsNull(Me.tabletblSettings.PasswordColumn)
            End Function
            
        End Class
        
    End Class
    
End Namespace

Namespace NorreLio.QuataRo.Common
Partial Public Class dsServSettings
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblSettingsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OncePerDayTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.OncePerDayTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OncePerDayTime' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.OncePerDayTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property OncePerDay() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.OncePerDayColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'OncePerDay' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.OncePerDayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property UserName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.UserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserName' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.UserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property Password() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.PasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Password' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.PasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LocalBakOn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.LocalBakOnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LocalBakOn' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.LocalBakOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property BackupLocation() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.BackupLocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BackupLocation' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.BackupLocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemoveDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.RemoveDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemoveDays' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.RemoveDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemoveOn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.RemoveOnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemoveOn' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.RemoveOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemoteBakOn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.RemoteBakOnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemoteBakOn' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.RemoteBakOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemoteUserName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.RemoteUserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemoteUserName' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.RemoteUserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemotePassword() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.RemotePasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemotePassword' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.RemotePasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemoteBakDays() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.RemoteBakDaysColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemoteBakDays' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.RemoteBakDaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemoteBakTime() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.RemoteBakTimeColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemoteBakTime' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.RemoteBakTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property RemoteBakFolder() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.RemoteBakFolderColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'RemoteBakFolder' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.RemoteBakFolderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErrorReportOn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ErrorReportOnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorReportOn' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ErrorReportOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property SuccessReportOn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.SuccessReportOnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SuccessReportOn' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.SuccessReportOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErrorTo() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ErrorToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorTo' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ErrorToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErrorFrom() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ErrorFromColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorFrom' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ErrorFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErrorSMTP() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ErrorSMTPColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorSMTP' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ErrorSMTPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErrorAuthenticationOn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ErrorAuthenticationOnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorAuthenticationOn' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ErrorAuthenticationOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErrorSMTPUser() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ErrorSMTPUserColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorSMTPUser' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ErrorSMTPUserColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErrorSMTPPassword() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ErrorSMTPPasswordColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorSMTPPassword' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ErrorSMTPPasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECommerceOn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ECommerceOnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECommerceOn' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ECommerceOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECommerceInstance() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ECommerceInstanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECommerceInstance' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ECommerceInstanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECommerceDatabase() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ECommerceDatabaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECommerceDatabase' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ECommerceDatabaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECommerceTimeDelay() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ECommerceTimeDelayColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECommerceTimeDelay' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ECommerceTimeDelayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ECommerceTimeOut() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ECommerceTimeOutColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ECommerceTimeOut' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ECommerceTimeOutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ImportPODOn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ImportPODOnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ImportPODOn' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ImportPODOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PODInstance() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.PODInstanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PODInstance' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.PODInstanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PODDatabase() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.PODDatabaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PODDatabase' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.PODDatabaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PODTimeDelay() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.PODTimeDelayColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PODTimeDelay' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.PODTimeDelayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PODTimeOut() As Long
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.PODTimeOutColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PODTimeOut' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.PODTimeOutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PODFolderPath() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.PODFolderPathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PODFolderPath' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.PODFolderPathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ERSyncOn() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ERSyncOnColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ERSyncOn' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ERSyncOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ERInstance() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ERInstanceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ERInstance' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ERInstanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ERDatabase() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ERDatabaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ERDatabase' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ERDatabaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ERTimeDelay() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ERTimeDelayColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ERTimeDelay' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ERTimeDelayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ERTimeOut() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ERTimeOutColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ERTimeOut' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ERTimeOutColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace

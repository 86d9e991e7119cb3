Namespace NorreLio.QuataRo.Common
Partial Public Class dsServSettings
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblSettingsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSettingsRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnAESEncryption = New Global.System.Data.DataColumn("AESEncryption", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAESEncryption)
            Me.columnZipFiles = New Global.System.Data.DataColumn("ZipFiles", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZipFiles)
            Me.columnZipPassword = New Global.System.Data.DataColumn("ZipPassword", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZipPassword)
            Me.columnZipEncryption = New Global.System.Data.DataColumn("ZipEncryption", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnZipEncryption)
            Me.columnInstanceName = New Global.System.Data.DataColumn("InstanceName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInstanceName)
            Me.columnPortNumber = New Global.System.Data.DataColumn("PortNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPortNumber)
            Me.columnLastBackup = New Global.System.Data.DataColumn("LastBackup", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastBackup)
            Me.columnLastBackupRemote = New Global.System.Data.DataColumn("LastBackupRemote", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastBackupRemote)
            Me.columnEveryNumber = New Global.System.Data.DataColumn("EveryNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEveryNumber)
            Me.columnEveryHours = New Global.System.Data.DataColumn("EveryHours", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEveryHours)
            Me.columnOncePerDayTime = New Global.System.Data.DataColumn("OncePerDayTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOncePerDayTime)
            Me.columnOncePerDay = New Global.System.Data.DataColumn("OncePerDay", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOncePerDay)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnPassword = New Global.System.Data.DataColumn("Password", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnLocalBakOn = New Global.System.Data.DataColumn("LocalBakOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocalBakOn)
            Me.columnBackupLocation = New Global.System.Data.DataColumn("BackupLocation", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBackupLocation)
            Me.columnRemoveDays = New Global.System.Data.DataColumn("RemoveDays", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemoveDays)
            Me.columnRemoveOn = New Global.System.Data.DataColumn("RemoveOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemoveOn)
            Me.columnRemoteBakOn = New Global.System.Data.DataColumn("RemoteBakOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemoteBakOn)
            Me.columnRemoteUserName = New Global.System.Data.DataColumn("RemoteUserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemoteUserName)
            Me.columnRemotePassword = New Global.System.Data.DataColumn("RemotePassword", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemotePassword)
            Me.columnRemoteBakDays = New Global.System.Data.DataColumn("RemoteBakDays", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemoteBakDays)
            Me.columnRemoteBakTime = New Global.System.Data.DataColumn("RemoteBakTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemoteBakTime)
            Me.columnRemoteBakFolder = New Global.System.Data.DataColumn("RemoteBakFolder", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRemoteBakFolder)
            Me.columnErrorReportOn = New Global.System.Data.DataColumn("ErrorReportOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorReportOn)
            Me.columnSuccessReportOn = New Global.System.Data.DataColumn("SuccessReportOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSuccessReportOn)
            Me.columnErrorTo = New Global.System.Data.DataColumn("ErrorTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorTo)
            Me.columnErrorFrom = New Global.System.Data.DataColumn("ErrorFrom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorFrom)
            Me.columnErrorSMTP = New Global.System.Data.DataColumn("ErrorSMTP", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorSMTP)
            Me.columnErrorAuthenticationOn = New Global.System.Data.DataColumn("ErrorAuthenticationOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorAuthenticationOn)
            Me.columnErrorSMTPUser = New Global.System.Data.DataColumn("ErrorSMTPUser", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorSMTPUser)
            Me.columnErrorSMTPPassword = New Global.System.Data.DataColumn("ErrorSMTPPassword", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorSMTPPassword)
            Me.columnECommerceOn = New Global.System.Data.DataColumn("ECommerceOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECommerceOn)
            Me.columnECommerceInstance = New Global.System.Data.DataColumn("ECommerceInstance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECommerceInstance)
            Me.columnECommerceDatabase = New Global.System.Data.DataColumn("ECommerceDatabase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECommerceDatabase)
            Me.columnECommerceTimeDelay = New Global.System.Data.DataColumn("ECommerceTimeDelay", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECommerceTimeDelay)
            Me.columnECommerceTimeOut = New Global.System.Data.DataColumn("ECommerceTimeOut", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnECommerceTimeOut)
            Me.columnImportPODOn = New Global.System.Data.DataColumn("ImportPODOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnImportPODOn)
            Me.columnPODInstance = New Global.System.Data.DataColumn("PODInstance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPODInstance)
            Me.columnPODDatabase = New Global.System.Data.DataColumn("PODDatabase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPODDatabase)
            Me.columnPODTimeDelay = New Global.System.Data.DataColumn("PODTimeDelay", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPODTimeDelay)
            Me.columnPODTimeOut = New Global.System.Data.DataColumn("PODTimeOut", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPODTimeOut)
            Me.columnPODFolderPath = New Global.System.Data.DataColumn("PODFolderPath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPODFolderPath)
            Me.columnERSyncOn = New Global.System.Data.DataColumn("ERSyncOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnERSyncOn)
            Me.columnERInstance = New Global.System.Data.DataColumn("ERInstance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnERInstance)
            Me.columnERDatabase = New Global.System.Data.DataColumn("ERDatabase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnERDatabase)
            Me.columnERTimeDelay = New Global.System.Data.DataColumn("ERTimeDelay", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnERTimeDelay)
            Me.columnERTimeOut = New Global.System.Data.DataColumn("ERTimeOut", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnERTimeOut)
            Me.columnPromtekIntegrationOn = New Global.System.Data.DataColumn("PromtekIntegrationOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekIntegrationOn)
            Me.columnPromtekInstance = New Global.System.Data.DataColumn("PromtekInstance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekInstance)
            Me.columnPromtekDatabase = New Global.System.Data.DataColumn("PromtekDatabase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekDatabase)
            Me.columnPromtekTimeDelay = New Global.System.Data.DataColumn("PromtekTimeDelay", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekTimeDelay)
            Me.columnPromtekTimeOut = New Global.System.Data.DataColumn("PromtekTimeOut", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekTimeOut)
            Me.columnRelatedCompanyInstance = New Global.System.Data.DataColumn("RelatedCompanyInstance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelatedCompanyInstance)
            Me.columnRelatedCompanyDatabase = New Global.System.Data.DataColumn("RelatedCompanyDatabase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelatedCompanyDatabase)
            Me.columnRelatedCompanyTimeDelay = New Global.System.Data.DataColumn("RelatedCompanyTimeDelay", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelatedCompanyTimeDelay)
            Me.columnRelatedCompanyTimeOut = New Global.System.Data.DataColumn("RelatedCompanyTimeOut", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelatedCompanyTimeOut)
            Me.columnRelatedCmpSyncOn = New Global.System.Data.DataColumn("RelatedCmpSyncOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnRelatedCmpSyncOn)
            Me.columnPromtekEmailTo = New Global.System.Data.DataColumn("PromtekEmailTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekEmailTo)
            Me.columnPromtekEmailFrom = New Global.System.Data.DataColumn("PromtekEmailFrom", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekEmailFrom)
            Me.columnPromtekEmailServer = New Global.System.Data.DataColumn("PromtekEmailServer", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekEmailServer)
            Me.columnPromtekEmailUserId = New Global.System.Data.DataColumn("PromtekEmailUserId", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekEmailUserId)
            Me.columnPromtekEmailPassword = New Global.System.Data.DataColumn("PromtekEmailPassword", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekEmailPassword)
            Me.columnPromtekMailAuth = New Global.System.Data.DataColumn("PromtekMailAuth", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPromtekMailAuth)
            Me.columnVectaSyncOn = New Global.System.Data.DataColumn("VectaSyncOn", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVectaSyncOn)
            Me.columnVectaInstance = New Global.System.Data.DataColumn("VectaInstance", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVectaInstance)
            Me.columnVectaDatabase = New Global.System.Data.DataColumn("VectaDatabase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVectaDatabase)
            Me.columnVectaEveryNumber = New Global.System.Data.DataColumn("VectaEveryNumber", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVectaEveryNumber)
            Me.columnVectaEveryHours = New Global.System.Data.DataColumn("VectaEveryHours", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVectaEveryHours)
            Me.columnVectaOncePerDayTime = New Global.System.Data.DataColumn("VectaOncePerDayTime", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVectaOncePerDayTime)
            Me.columnVectaOncePerDay = New Global.System.Data.DataColumn("VectaOncePerDay", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVectaOncePerDay)
            Me.columnVectaTimeOut = New Global.System.Data.DataColumn("VectaTimeOut", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVectaTimeOut)
            Me.columnVectaLastSync = New Global.System.Data.DataColumn("VectaLastSync", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVectaLastSync)
            Me.columnIsEncrypted = New Global.System.Data.DataColumn("IsEncrypted", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsEncrypted)
            Me.columnIsEncrypted.DefaultValue = CType(((False)  _
                            Or (False)),Boolean)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewtblSettingsRow() As tblSettingsRow
            Return CType(Me.NewRow,tblSettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblSettingsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblSettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblSettingsRowChanged(Me, New tblSettingsRowChangeEvent(CType(e.Row,tblSettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblSettingsRowChanging(Me, New tblSettingsRowChangeEvent(CType(e.Row,tblSettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblSettingsRowDeleted(Me, New tblSettingsRowChangeEvent(CType(e.Row,tblSettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblSettingsRowDeleting(Me, New tblSettingsRowChangeEvent(CType(e.Row,tblSettingsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovetblSettingsRow(ByVal row As tblSettingsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsServSettings = New dsServSettings()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblSettingsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
                Try 
                    Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0
                            
                            Do While ((s1.Position <> s1.Length)  _
                                        AndAlso (s1.ReadByte = s2.ReadByte))
                                
                                
                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If
                        
                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close
                    End If
                End Try
            End If
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblSettingsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSettings As tblSettingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSettings = CType(Me.Table,tblSettingsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AESEncryption() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.AESEncryptionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AESEncryption' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.AESEncryptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZipFiles() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ZipFilesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZipFiles' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ZipFilesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZipPassword() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ZipPasswordColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZipPassword' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ZipPasswordColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ZipEncryption() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.ZipEncryptionColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ZipEncryption' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.ZipEncryptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InstanceName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.InstanceNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InstanceName' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.InstanceNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property PortNumber() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.PortNumberColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PortNumber' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.PortNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LastBackup() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.LastBackupColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastBackup' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.LastBackupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LastBackupRemote() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.LastBackupRemoteColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastBackupRemote' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.LastBackupRemoteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EveryNumber() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.EveryNumberColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EveryNumber' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.EveryNumberColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property EveryHours() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSettings.EveryHoursColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EveryHours' in table 'tblSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSettings.EveryHoursColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
End Namespace

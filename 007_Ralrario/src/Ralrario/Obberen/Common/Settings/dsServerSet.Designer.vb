Option Strict Off
Option Explicit On

Namespace Ralrario.Obberen.Common.Settings
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 System.Serializable(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(true),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("dsServerSet"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Friend Class dsServerSet
    Inherits System.Data.DataSet
    
    Private tabletblServers As tblServersDataTable
    
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("tblServers")) Is Nothing) Then
                MyBase.Tables.Add(New tblServersDataTable(ds.Tables("tblServers")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblServers() As tblServersDataTable
        Get
            Return Me.tabletblServers
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.BrowsableAttribute(true),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsServerSet = CType(MyBase.Clone,dsServerSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("tblServers")) Is Nothing) Then
                MyBase.Tables.Add(New tblServersDataTable(ds.Tables("tblServers")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletblServers = CType(MyBase.Tables("tblServers"),tblServersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblServers) Is Nothing) Then
                Me.tabletblServers.InitVars
            End If
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsServerSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsServerSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblServers = New tblServersDataTable()
        MyBase.Tables.Add(Me.tabletblServers)
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblServers() As Boolean
        Return false
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsServerSet = New dsServerSet()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Try 
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    
    Public Delegate Sub tblServersRowChangeEventHandler(ByVal sender As Object, ByVal e As tblServersRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Serializable(),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tblServersDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        Private columnServerName As System.Data.DataColumn
        
        Private columnServerLocation As System.Data.DataColumn
        
        Private columnUserName As System.Data.DataColumn
        
        Private columnPassword As System.Data.DataColumn
        
        Private columnPort As System.Data.DataColumn
        
        Private columnActiveServer As System.Data.DataColumn
        
        Private columnVPNMode As System.Data.DataColumn
        
        Private columnDatabaseName As System.Data.DataColumn
        
        Private columnTableName As System.Data.DataColumn
        
        Private columnFilter1 As System.Data.DataColumn
        
        Private columnFilter2 As System.Data.DataColumn
        
        Private columnFilter3 As System.Data.DataColumn
        
        Private columnFilter4 As System.Data.DataColumn
        
        Private columnField1 As System.Data.DataColumn
        
        Private columnField2 As System.Data.DataColumn
        
        Private columnField3 As System.Data.DataColumn
        
        Private columnField4 As System.Data.DataColumn
        
        Private columnOperator1 As System.Data.DataColumn
        
        Private columnOperator2 As System.Data.DataColumn
        
        Private columnOperator3 As System.Data.DataColumn
        
        Private columnOperator4 As System.Data.DataColumn
        
        Private columnFiltText1 As System.Data.DataColumn
        
        Private columnFiltText2 As System.Data.DataColumn
        
        Private columnFiltText3 As System.Data.DataColumn
        
        Private columnFiltText4 As System.Data.DataColumn
        
        Private columnNameField As System.Data.DataColumn
        
        Private columnCellField As System.Data.DataColumn
        
        Private columnCompanyField As System.Data.DataColumn
        
        Private columnSortField As System.Data.DataColumn
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblServers"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServerNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnServerName
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServerLocationColumn() As System.Data.DataColumn
            Get
                Return Me.columnServerLocation
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PasswordColumn() As System.Data.DataColumn
            Get
                Return Me.columnPassword
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PortColumn() As System.Data.DataColumn
            Get
                Return Me.columnPort
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ActiveServerColumn() As System.Data.DataColumn
            Get
                Return Me.columnActiveServer
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property VPNModeColumn() As System.Data.DataColumn
            Get
                Return Me.columnVPNMode
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DatabaseNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnDatabaseName
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property TableNameColumn() As System.Data.DataColumn
            Get
                Return Me.columnTableName
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Filter1Column() As System.Data.DataColumn
            Get
                Return Me.columnFilter1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Filter2Column() As System.Data.DataColumn
            Get
                Return Me.columnFilter2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Filter3Column() As System.Data.DataColumn
            Get
                Return Me.columnFilter3
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Filter4Column() As System.Data.DataColumn
            Get
                Return Me.columnFilter4
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field1Column() As System.Data.DataColumn
            Get
                Return Me.columnField1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field2Column() As System.Data.DataColumn
            Get
                Return Me.columnField2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field3Column() As System.Data.DataColumn
            Get
                Return Me.columnField3
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Field4Column() As System.Data.DataColumn
            Get
                Return Me.columnField4
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Operator1Column() As System.Data.DataColumn
            Get
                Return Me.columnOperator1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Operator2Column() As System.Data.DataColumn
            Get
                Return Me.columnOperator2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Operator3Column() As System.Data.DataColumn
            Get
                Return Me.columnOperator3
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Operator4Column() As System.Data.DataColumn
            Get
                Return Me.columnOperator4
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FiltText1Column() As System.Data.DataColumn
            Get
                Return Me.columnFiltText1
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FiltText2Column() As System.Data.DataColumn
            Get
                Return Me.columnFiltText2
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FiltText3Column() As System.Data.DataColumn
            Get
                Return Me.columnFiltText3
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FiltText4Column() As System.Data.DataColumn
            Get
                Return Me.columnFiltText4
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameFieldColumn() As System.Data.DataColumn
            Get
                Return Me.columnNameField
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CellFieldColumn() As System.Data.DataColumn
            Get
                Return Me.columnCellField
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyFieldColumn() As System.Data.DataColumn
            Get
                Return Me.columnCompanyField
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SortFieldColumn() As System.Data.DataColumn
            Get
                Return Me.columnSortField
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblServersRow
            Get
                Return CType(Me.Rows(index),tblServersRow)
            End Get
        End Property
        
        Public Event tblServersRowChanging As tblServersRowChangeEventHandler
        
        Public Event tblServersRowChanged As tblServersRowChangeEventHandler
        
        Public Event tblServersRowDeleting As tblServersRowChangeEventHandler
        
        Public Event tblServersRowDeleted As tblServersRowChangeEventHandler
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblServersRow(ByVal row As tblServersRow)
            Me.Rows.Add(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblServersRow( _
                    ByVal ServerName As String,  _
                    ByVal ServerLocation As String,  _
                    ByVal UserName As String,  _
                    ByVal Password As String,  _
                    ByVal Port As Integer,  _
                    ByVal ActiveServer As Boolean,  _
                    ByVal VPNMode As Boolean,  _
                    ByVal DatabaseName As String,  _
                    ByVal TableName As String,  _
                    ByVal Filter1 As String,  _
                    ByVal Filter2 As String,  _
                    ByVal Filter3 As String,  _
                    ByVal Filter4 As String,  _
                    ByVal Field1 As String,  _
                    ByVal Field2 As String,  _
                    ByVal Field3 As String,  _
                    ByVal Field4 As String,  _
                    ByVal Operator1 As String,  _
                    ByVal Operator2 As String,  _
                    ByVal Operator3 As String,  _
                    ByVal Operator4 As String,  _
                    ByVal FiltText1 As String,  _
                    ByVal FiltText2 As String,  _
                    ByVal FiltText3 As String,  _
                    ByVal FiltText4 As String,  _
                    ByVal NameField As String,  _
                    ByVal CellField As String,  _
                    ByVal CompanyField As String,  _
                    ByVal SortField As String) As tblServersRow
            Dim rowtblServersRow As tblServersRow = CType(Me.NewRow,tblServersRow)
            Dim columnValuesArray() As Object = New Object() {ServerName, ServerLocation, UserName, Password, Port, ActiveServer, VPNMode, DatabaseName, TableName, Filter1, Filter2, Filter3, Filter4, Field1, Field2, Field3, Field4, Operator1, Operator2, Operator3, Operator4, FiltText1, FiltText2, FiltText3, FiltText4, NameField, CellField, CompanyField, SortField}
            rowtblServersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblServersRow)
            Return rowtblServersRow
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As tblServersDataTable = CType(MyBase.Clone,tblServersDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New tblServersDataTable()
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnServerName = MyBase.Columns("ServerName")
            Me.columnServerLocation = MyBase.Columns("ServerLocation")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnPassword = MyBase.Columns("Password")
            Me.columnPort = MyBase.Columns("Port")
            Me.columnActiveServer = MyBase.Columns("ActiveServer")
            Me.columnVPNMode = MyBase.Columns("VPNMode")
            Me.columnDatabaseName = MyBase.Columns("DatabaseName")
            Me.columnTableName = MyBase.Columns("TableName")
            Me.columnFilter1 = MyBase.Columns("Filter1")
            Me.columnFilter2 = MyBase.Columns("Filter2")
            Me.columnFilter3 = MyBase.Columns("Filter3")
            Me.columnFilter4 = MyBase.Columns("Filter4")
            Me.columnField1 = MyBase.Columns("Field1")
            Me.columnField2 = MyBase.Columns("Field2")
            Me.columnField3 = MyBase.Columns("Field3")
            Me.columnField4 = MyBase.Columns("Field4")
            Me.columnOperator1 = MyBase.Columns("Operator1")
            Me.columnOperator2 = MyBase.Columns("Operator2")
            Me.columnOperator3 = MyBase.Columns("Operator3")
            Me.columnOperator4 = MyBase.Columns("Operator4")
            Me.columnFiltText1 = MyBase.Columns("FiltText1")
            Me.columnFiltText2 = MyBase.Columns("FiltText2")
            Me.columnFiltText3 = MyBase.Columns("FiltText3")
            Me.columnFiltText4 = MyBase.Columns("FiltText4")
            Me.columnNameField = MyBase.Columns("NameField")
            Me.columnCellField = MyBase.Columns("CellField")
            Me.columnCompanyField = MyBase.Columns("CompanyField")
            Me.columnSortField = MyBase.Columns("SortField")
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnServerName = New System.Data.DataColumn("ServerName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServerName)
            Me.columnServerLocation = New System.Data.DataColumn("ServerLocation", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnServerLocation)
            Me.columnUserName = New System.Data.DataColumn("UserName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnPassword = New System.Data.DataColumn("Password", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPassword)
            Me.columnPort = New System.Data.DataColumn("Port", GetType(System.Int32), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPort)
            Me.columnActiveServer = New System.Data.DataColumn("ActiveServer", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnActiveServer)
            Me.columnVPNMode = New System.Data.DataColumn("VPNMode", GetType(System.Boolean), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnVPNMode)
            Me.columnDatabaseName = New System.Data.DataColumn("DatabaseName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatabaseName)
            Me.columnTableName = New System.Data.DataColumn("TableName", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnTableName)
            Me.columnFilter1 = New System.Data.DataColumn("Filter1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFilter1)
            Me.columnFilter2 = New System.Data.DataColumn("Filter2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFilter2)
            Me.columnFilter3 = New System.Data.DataColumn("Filter3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFilter3)
            Me.columnFilter4 = New System.Data.DataColumn("Filter4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFilter4)
            Me.columnField1 = New System.Data.DataColumn("Field1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField1)
            Me.columnField2 = New System.Data.DataColumn("Field2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField2)
            Me.columnField3 = New System.Data.DataColumn("Field3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField3)
            Me.columnField4 = New System.Data.DataColumn("Field4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnField4)
            Me.columnOperator1 = New System.Data.DataColumn("Operator1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOperator1)
            Me.columnOperator2 = New System.Data.DataColumn("Operator2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOperator2)
            Me.columnOperator3 = New System.Data.DataColumn("Operator3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOperator3)
            Me.columnOperator4 = New System.Data.DataColumn("Operator4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOperator4)
            Me.columnFiltText1 = New System.Data.DataColumn("FiltText1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFiltText1)
            Me.columnFiltText2 = New System.Data.DataColumn("FiltText2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFiltText2)
            Me.columnFiltText3 = New System.Data.DataColumn("FiltText3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFiltText3)
            Me.columnFiltText4 = New System.Data.DataColumn("FiltText4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFiltText4)
            Me.columnNameField = New System.Data.DataColumn("NameField", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNameField)
            Me.columnCellField = New System.Data.DataColumn("CellField", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCellField)
            Me.columnCompanyField = New System.Data.DataColumn("CompanyField", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompanyField)
            Me.columnSortField = New System.Data.DataColumn("SortField", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSortField)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblServersRow() As tblServersRow
            Return CType(Me.NewRow,tblServersRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New tblServersRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(tblServersRow)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblServersRowChangedEvent) Is Nothing) Then
                RaiseEvent tblServersRowChanged(Me, New tblServersRowChangeEvent(CType(e.Row,tblServersRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblServersRowChangingEvent) Is Nothing) Then
                RaiseEvent tblServersRowChanging(Me, New tblServersRowChangeEvent(CType(e.Row,tblServersRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblServersRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblServersRowDeleted(Me, New tblServersRowChangeEvent(CType(e.Row,tblServersRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblServersRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblServersRowDeleting(Me, New tblServersRowChangeEvent(CType(e.Row,tblServersRow), e.Action))
            End If
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblServersRow(ByVal row As tblServersRow)
            Me.Rows.Remove(row)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsServerSet = New dsServerSet()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblServersDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try 
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblServersRow
        Inherits System.Data.DataRow
        
        Private tabletblServers As tblServersDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblServers = CType(Me.Table,tblServersDataTable)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServerName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.ServerNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ServerName' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.ServerNameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ServerLocation() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.ServerLocationColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ServerLocation' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.ServerLocationColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UserName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.UserNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'UserName' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.UserNameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Password() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.PasswordColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Password' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.PasswordColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Port() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.PortColumn),Integer)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Port' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.PortColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ActiveServer() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.ActiveServerColumn),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ActiveServer' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.ActiveServerColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VPNMode() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.VPNModeColumn),Boolean)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'VPNMode' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.VPNModeColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property DatabaseName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.DatabaseNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'DatabaseName' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.DatabaseNameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TableName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.TableNameColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'TableName' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.TableNameColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Filter1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Filter1Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Filter1' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Filter1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Filter2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Filter2Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Filter2' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Filter2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Filter3() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Filter3Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Filter3' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Filter3Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Filter4() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Filter4Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Filter4' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Filter4Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Field1Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Field1' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Field1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Field2Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Field2' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Field2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field3() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Field3Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Field3' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Field3Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Field4() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Field4Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Field4' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Field4Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Operator1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Operator1Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Operator1' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Operator1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Operator2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Operator2Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Operator2' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Operator2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Operator3() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Operator3Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Operator3' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Operator3Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Operator4() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.Operator4Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Operator4' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.Operator4Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FiltText1() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.FiltText1Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'FiltText1' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.FiltText1Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FiltText2() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.FiltText2Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'FiltText2' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.FiltText2Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FiltText3() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.FiltText3Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'FiltText3' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.FiltText3Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FiltText4() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.FiltText4Column),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'FiltText4' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.FiltText4Column) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property NameField() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.NameFieldColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'NameField' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.NameFieldColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CellField() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.CellFieldColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'CellField' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.CellFieldColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CompanyField() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.CompanyFieldColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'CompanyField' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.CompanyFieldColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SortField() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblServers.SortFieldColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'SortField' in table 'tblServers' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblServers.SortFieldColumn) = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServerNameNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.ServerNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServerNameNull()
            Me(Me.tabletblServers.ServerNameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsServerLocationNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.ServerLocationColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetServerLocationNull()
            Me(Me.tabletblServers.ServerLocationColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.UserNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserNameNull()
            Me(Me.tabletblServers.UserNameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPasswordNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.PasswordColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPasswordNull()
            Me(Me.tabletblServers.PasswordColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPortNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.PortColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPortNull()
            Me(Me.tabletblServers.PortColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsActiveServerNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.ActiveServerColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetActiveServerNull()
            Me(Me.tabletblServers.ActiveServerColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVPNModeNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.VPNModeColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVPNModeNull()
            Me(Me.tabletblServers.VPNModeColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDatabaseNameNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.DatabaseNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDatabaseNameNull()
            Me(Me.tabletblServers.DatabaseNameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTableNameNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.TableNameColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTableNameNull()
            Me(Me.tabletblServers.TableNameColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilter1Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Filter1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilter1Null()
            Me(Me.tabletblServers.Filter1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilter2Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Filter2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilter2Null()
            Me(Me.tabletblServers.Filter2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilter3Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Filter3Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilter3Null()
            Me(Me.tabletblServers.Filter3Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFilter4Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Filter4Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFilter4Null()
            Me(Me.tabletblServers.Filter4Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField1Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Field1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField1Null()
            Me(Me.tabletblServers.Field1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField2Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Field2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField2Null()
            Me(Me.tabletblServers.Field2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField3Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Field3Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField3Null()
            Me(Me.tabletblServers.Field3Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsField4Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Field4Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetField4Null()
            Me(Me.tabletblServers.Field4Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOperator1Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Operator1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOperator1Null()
            Me(Me.tabletblServers.Operator1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOperator2Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Operator2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOperator2Null()
            Me(Me.tabletblServers.Operator2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOperator3Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Operator3Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOperator3Null()
            Me(Me.tabletblServers.Operator3Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOperator4Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.Operator4Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOperator4Null()
            Me(Me.tabletblServers.Operator4Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFiltText1Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.FiltText1Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFiltText1Null()
            Me(Me.tabletblServers.FiltText1Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFiltText2Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.FiltText2Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFiltText2Null()
            Me(Me.tabletblServers.FiltText2Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFiltText3Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.FiltText3Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFiltText3Null()
            Me(Me.tabletblServers.FiltText3Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFiltText4Null() As Boolean
            Return Me.IsNull(Me.tabletblServers.FiltText4Column)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFiltText4Null()
            Me(Me.tabletblServers.FiltText4Column) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameFieldNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.NameFieldColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameFieldNull()
            Me(Me.tabletblServers.NameFieldColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCellFieldNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.CellFieldColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCellFieldNull()
            Me(Me.tabletblServers.CellFieldColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyFieldNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.CompanyFieldColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyFieldNull()
            Me(Me.tabletblServers.CompanyFieldColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSortFieldNull() As Boolean
            Return Me.IsNull(Me.tabletblServers.SortFieldColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSortFieldNull()
            Me(Me.tabletblServers.SortFieldColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblServersRowChangeEvent
        Inherits System.EventArgs
        
        Private eventRow As tblServersRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblServersRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblServersRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace

' Defines a strongly typed ADO.NET DataSet holding one table, tblProdSet, with four string columns
' (ProdID, InstallKey, HDDSerial, Company), plus its typed row class and row-event argument class.
' Constructors build the table and its columns through InitClass. Deserialization and XML loading
' instead rebuild the table from a stored schema and then call InitVars, which looks up the table
' and columns by name and caches them in fields. Typed rows read and write values through those
' cached column fields, so the cache must be refreshed whenever tables are replaced or removed,
' which is what the SchemaChanged handler does. The shared schema-provider methods add this
' DataSet's XML schema to a schema set only once.
Option Strict Off
Option Explicit On


Namespace Ralrario.Obberen.Common.Settings
<System.Serializable(),  _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.ComponentModel.ToolboxItem(True),  _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 System.Xml.Serialization.XmlRootAttribute("dsProdSet"),  _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Friend Class dsProdSet
    Inherits System.Data.DataSet
    
    ''' <summary>
    ''' Cached reference to the typed table, assigned by InitClass or by InitVars looking up
    ''' "tblProdSet" by name; it is Nothing if that table was removed or was absent from a
    ''' deserialized schema.
    ''' </summary>
    Private tabletblProdSet As tblProdSetDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode; InitClass sets the same
    ''' IncludeSchema value again, and Clone copies it to the clone.
    ''' </summary>
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
    
    ''' <summary>
    ''' BeginInit and EndInit bracket the schema build in InitClass; the collection handlers are
    ''' attached afterwards, so later removal of a table or relation re-runs InitVars.
    ''' </summary>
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
    
    ''' <summary>
    ''' Serialization constructor; passing False to the base constructor leaves schema construction
    ''' to this body, which rebuilds it from the serialized XML schema unless the payload is binary.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In binary form the base has already restored the tables, and the typed table's own
        ' serialization constructor binds its columns, so only the table field is rebound here;
        ' the early Return skips the schema parsing and GetSerializationData below.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' The schema travels as a string under the "XmlSchema" key and is parsed through a
        ' StringReader either way.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With IncludeSchema the schema is loaded into a plain DataSet first so the typed table
        ' class can be substituted before merging; otherwise the schema is read straight into this
        ' instance.
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("tblProdSet")) Is Nothing) Then
                ' The wrapping constructor copies only table-level properties, not columns; the
                ' columns arrive through the Merge below, whose MissingSchemaAction.Add also
                ' brings in any other tables found in the schema.
                MyBase.Tables.Add(New tblProdSetDataTable(ds.Tables("tblProdSet")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, System.Data.MissingSchemaAction.Add)
            ' Runs after the Merge so the column fields bind to the merged columns; InitVars()
            ' passes True, so the table's columns are bound too.
            Me.InitVars
        Else
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Row data is loaded only now, once the schema and typed table are in place.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Returns the cached field, so it reflects the last InitVars and can be Nothing after the
    ''' table is removed.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.Browsable(false),  _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblProdSet() As tblProdSetDataTable
        Get
            Return Me.tabletblProdSet
        End Get
    End Property
    
    ''' <summary>
    ''' Overridden to keep the mode in a local field, which Clone and the deserialization paths
    ''' read.
    ''' </summary>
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
    
    ''' <summary>
    ''' Shadowed only to carry the Hidden designer-serialization attribute; it returns the base
    ''' collection unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    ''' <summary>
    ''' Shadowed only to carry the Hidden designer-serialization attribute; it returns the base
    ''' collection unchanged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    ''' <summary>
    ''' Rebuilds the schema through InitClass inside BeginInit/EndInit, the same way the default
    ''' constructor does.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The cast relies on the base Clone producing a dsProdSet; InitVars then points the clone's
    ''' cached fields at its own table and columns rather than the originals.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsProdSet = CType(MyBase.Clone,dsProdSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from serializing tables, which InitClass recreates
    ''' anyway.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Returning False keeps the designer from serializing relations; InitClass defines none.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' With IncludeSchema, Reset discards the current schema and the whole XML, schema and data, is
    ''' read into a scratch DataSet, wrapped and merged; otherwise the XML is read into the existing
    ''' typed schema.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("tblProdSet")) Is Nothing) Then
                MyBase.Tables.Add(New tblProdSetDataTable(ds.Tables("tblProdSet")))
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
    
    ''' <summary>
    ''' Writes this DataSet's schema to memory and parses it back as an XmlSchema object.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        ' Rewinding is required; without it the reader would start at the end of the stream and
        ' find no schema.
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' The CType cast throws InvalidCastException if a table named "tblProdSet" exists but is a
    ''' plain DataTable; if no such table exists the field becomes Nothing and the column binding is
    ''' skipped.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletblProdSet = CType(MyBase.Tables("tblProdSet"),tblProdSetDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblProdSet) Is Nothing) Then
                Me.tabletblProdSet.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Sets the DataSet's identity and creates the typed table, whose default constructor adds the
    ''' four columns, then registers it in Tables.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsProdSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsProdSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblProdSet = New tblProdSetDataTable()
        MyBase.Tables.Add(Me.tabletblProdSet)
    End Sub
    
    ''' <summary>
    ''' Returning False keeps the designer from serializing the tblProdSet property separately.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblProdSet() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals trigger a rebind; after the typed table is removed, InitVars finds no table
    ''' and the cached field becomes Nothing, while additions leave the field as it was.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Schema provider for XML serialization: returns a complex type that accepts any element in
    ''' this DataSet's namespace, and adds the DataSet schema to xs unless an identical one is
    ''' already there.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsProdSet = New dsProdSet()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Only schemas sharing the target namespace are candidates for the duplicate check; with
        ' none, the schema is added directly.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Try 
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,System.Xml.Schema.XmlSchema)
                    ' s2 is reused for every candidate, so it is truncated before each write.
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different lengths cannot be identical, so the byte-by-byte
                    ' comparison runs only on equal lengths.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        ' Both streams advance one byte per test; with equal 3-byte streams
                        ' Position reaches 3, the length, whereas a mismatch at the second byte
                        ' stops the loop at Position 2.
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            ' An identical schema is already registered, so the type is returned
                            ' without adding a duplicate.
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                ' The Finally block closes both streams on every exit, including the early Return
                ' inside the loop.
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        ' Reached when no schema shares the namespace or none matched byte for byte.
        xs.Add(dsSchema)
        Return type
    End Function
    
    ''' <summary>
    ''' Signature shared by the table's four typed row events.
    ''' </summary>
    Public Delegate Sub tblProdSetRowChangeEventHandler(ByVal sender As Object, ByVal e As tblProdSetRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <System.Serializable(),  _
     System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblProdSetDataTable
        Inherits System.Data.DataTable
        Implements System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references, set by InitClass or rebound by name in InitVars; the row
        ''' properties read through them, so each is Nothing if its column is missing.
        ''' </summary>
        Private columnProdID As System.Data.DataColumn
        
        Private columnInstallKey As System.Data.DataColumn
        
        Private columnHDDSerial As System.Data.DataColumn
        
        Private columnCompany As System.Data.DataColumn
        
        ''' <summary>
        ''' The table name is set before InitClass so the columns are created on an already named
        ''' table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblProdSet"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Builds an empty typed table, without columns or rows, that mirrors another table's
        ''' settings; table must belong to a DataSet, since that DataSet's properties are read.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only when they differ from the
            ' source DataSet's, so matching values stay inherited from whatever DataSet this table
            ' joins.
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
        
        ''' <summary>
        ''' The base constructor restores the columns from serialized data; InitVars then binds the
        ''' cached column fields to them.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProdIDColumn() As System.Data.DataColumn
            Get
                Return Me.columnProdID
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InstallKeyColumn() As System.Data.DataColumn
            Get
                Return Me.columnInstallKey
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HDDSerialColumn() As System.Data.DataColumn
            Get
                Return Me.columnHDDSerial
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CompanyColumn() As System.Data.DataColumn
            Get
                Return Me.columnCompany
            End Get
        End Property
        
        ''' <summary>
        ''' Same value as Rows.Count, exposed directly on the typed table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast holds because NewRowFromBuilder creates every row as a tblProdSetRow; an
        ''' out-of-range index throws from Rows.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblProdSetRow
            Get
                Return CType(Me.Rows(index),tblProdSetRow)
            End Get
        End Property
        
        Public Event tblProdSetRowChanging As tblProdSetRowChangeEventHandler
        
        Public Event tblProdSetRowChanged As tblProdSetRowChangeEventHandler
        
        Public Event tblProdSetRowDeleting As tblProdSetRowChangeEventHandler
        
        Public Event tblProdSetRowDeleted As tblProdSetRowChangeEventHandler
        
        ''' <summary>
        ''' The row must come from this table's NewtblProdSetRow, since DataRowCollection.Add
        ''' rejects rows created by another table.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblProdSetRow(ByVal row As tblProdSetRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' The array order must match the column order built in InitClass: ProdID, InstallKey,
        ''' HDDSerial, Company; the row is added to Rows before it is returned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblProdSetRow(ByVal ProdID As String, ByVal InstallKey As String, ByVal HDDSerial As String, ByVal Company As String) As tblProdSetRow
            Dim rowtblProdSetRow As tblProdSetRow = CType(Me.NewRow,tblProdSetRow)
            Dim columnValuesArray() As Object = New Object() {ProdID, InstallKey, HDDSerial, Company}
            rowtblProdSetRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblProdSetRow)
            Return rowtblProdSetRow
        End Function
        
        ''' <summary>
        ''' Enumerates the underlying Rows, so each item is a tblProdSetRow typed as Object.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' After the base clone, InitVars rebinds the column fields to the clone's own columns
        ''' instead of the original's.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As System.Data.DataTable
            Dim cln As tblProdSetDataTable = CType(MyBase.Clone,tblProdSetDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Returns a new typed table so base operations that create a fresh instance, such as
        ''' Clone, produce a tblProdSetDataTable.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As System.Data.DataTable
            Return New tblProdSetDataTable()
        End Function
        
        ''' <summary>
        ''' Binds by column name; it is used after schema loading and cloning, when the columns
        ''' exist but the fields are not yet set.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnProdID = MyBase.Columns("ProdID")
            Me.columnInstallKey = MyBase.Columns("InstallKey")
            Me.columnHDDSerial = MyBase.Columns("HDDSerial")
            Me.columnCompany = MyBase.Columns("Company")
        End Sub
        
        ''' <summary>
        ''' Creates four String columns with no expression, mapped as XML elements, with no key or
        ''' unique constraint, so duplicate and DBNull values are accepted.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnProdID = New System.Data.DataColumn("ProdID", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProdID)
            Me.columnInstallKey = New System.Data.DataColumn("InstallKey", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInstallKey)
            Me.columnHDDSerial = New System.Data.DataColumn("HDDSerial", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnHDDSerial)
            Me.columnCompany = New System.Data.DataColumn("Company", GetType(String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCompany)
        End Sub
        
        ''' <summary>
        ''' Returns a detached typed row with this table's columns; it joins the table only through
        ''' AddtblProdSetRow or Rows.Add.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblProdSetRow() As tblProdSetRow
            Return CType(Me.NewRow,tblProdSetRow)
        End Function
        
        ''' <summary>
        ''' Makes every row this table creates a tblProdSetRow, which the casts in Item and the
        ''' event overrides rely on.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As System.Data.DataRowBuilder) As System.Data.DataRow
            Return New tblProdSetRow(builder)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(tblProdSetRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, then the typed event is raised with the row cast to
        ''' tblProdSetRow and the same action.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblProdSetRowChanged(Me, New tblProdSetRowChangeEvent(CType(e.Row,tblProdSetRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before a change is committed, after the base DataTable handler has run.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblProdSetRowChanging(Me, New tblProdSetRowChangeEvent(CType(e.Row,tblProdSetRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised after a deletion, once the base DataTable handler has run.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblProdSetRowDeleted(Me, New tblProdSetRowChangeEvent(CType(e.Row,tblProdSetRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Raised before a deletion, after the base DataTable handler has run.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblProdSetRowDeleting(Me, New tblProdSetRowChangeEvent(CType(e.Row,tblProdSetRow), e.Action))
        End Sub
        
        ''' <summary>
        ''' Rows.Remove takes the row out of the collection entirely rather than marking it Deleted,
        ''' so no change is recorded for it.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblProdSetRow(ByVal row As tblProdSetRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Schema provider for the table alone: the type allows any number of XML Schema elements,
        ''' then at least one diffgram element, and carries fixed namespace and tableTypeName
        ''' attributes; the DataSet schema is added to xs with the same duplicate check as
        ''' GetTypedDataSetSchema.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsProdSet = New dsProdSet()
            Dim any1 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' MinOccurs 0 with MaxOccurs Decimal.MaxValue lets the inline schema be absent or
            ' repeated without bound.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' The diffgram element is required at least once, and Lax processing validates it only
            ' where a matching schema is known.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As System.Xml.Schema.XmlSchemaAttribute = New System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblProdSetDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            ' A new dsProdSet is built on each call just to obtain its namespace and schema.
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
            ' Reached when no schema shares the namespace or none matched byte for byte.
            xs.Add(dsSchema)
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblProdSetRow
        Inherits System.Data.DataRow
        
        ''' <summary>
        ''' Owning typed table, captured once at construction; every property and null helper reads
        ''' its column references through it.
        ''' </summary>
        Private tabletblProdSet As tblProdSetDataTable
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As System.Data.DataRowBuilder)
            MyBase.New(rb)
            ' The builder has already attached the row to its table, so the cast yields the
            ' creating tblProdSetDataTable.
            Me.tabletblProdSet = CType(Me.Table,tblProdSetDataTable)
        End Sub
        
        ''' <summary>
        ''' Reading a DBNull value makes the String cast throw InvalidCastException, which is
        ''' rethrown as StrongTypingException; call IsProdIDNull first when the column may be empty.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProdID() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProdSet.ProdIDColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'ProdID' in table 'tblProdSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProdSet.ProdIDColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull InstallKey raises StrongTypingException on read; call IsInstallKeyNull first.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InstallKey() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProdSet.InstallKeyColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'InstallKey' in table 'tblProdSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProdSet.InstallKeyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull HDDSerial raises StrongTypingException on read; call IsHDDSerialNull first.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HDDSerial() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProdSet.HDDSerialColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'HDDSerial' in table 'tblProdSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProdSet.HDDSerialColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' A DBNull Company raises StrongTypingException on read; call IsCompanyNull first.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Company() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblProdSet.CompanyColumn),String)
                Catch e As System.InvalidCastException
                    Throw New System.Data.StrongTypingException("The value for column 'Company' in table 'tblProdSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProdSet.CompanyColumn) = value
            End Set
        End Property
        
        ''' <summary>
        ''' Lets callers test for DBNull before the ProdID getter would throw.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProdIDNull() As Boolean
            Return Me.IsNull(Me.tabletblProdSet.ProdIDColumn)
        End Function
        
        ''' <summary>
        ''' After this call, reading ProdID throws StrongTypingException until a value is assigned.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProdIDNull()
            Me(Me.tabletblProdSet.ProdIDColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInstallKeyNull() As Boolean
            Return Me.IsNull(Me.tabletblProdSet.InstallKeyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInstallKeyNull()
            ' After this call, reading InstallKey throws StrongTypingException until a value is
            ' assigned.
            Me(Me.tabletblProdSet.InstallKeyColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHDDSerialNull() As Boolean
            Return Me.IsNull(Me.tabletblProdSet.HDDSerialColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHDDSerialNull()
            ' After this call, reading HDDSerial throws StrongTypingException until a value is
            ' assigned.
            Me(Me.tabletblProdSet.HDDSerialColumn) = System.Convert.DBNull
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCompanyNull() As Boolean
            Return Me.IsNull(Me.tabletblProdSet.CompanyColumn)
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCompanyNull()
            ' After this call, reading Company throws StrongTypingException until a value is
            ' assigned.
            Me(Me.tabletblProdSet.CompanyColumn) = System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblProdSetRowChangeEvent
        Inherits System.EventArgs
        
        ''' <summary>
        ''' Row and action are set once in the constructor and exposed read-only, so handlers all
        ''' see the values the table passed.
        ''' </summary>
        Private eventRow As tblProdSetRow
        
        Private eventAction As System.Data.DataRowAction
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New(ByVal row As tblProdSetRow, ByVal action As System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Row() As tblProdSetRow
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

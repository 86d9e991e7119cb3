' Defines an ADO.NET data set holding one table of seven string columns, GUID and Set1 through
' Set6, with nested classes for that table, its rows and its row-change event arguments.
' Construction, deserialization, XML reading and cloning all end with InitVars, which looks the
' table up by name and refreshes the cached table and column fields. Row properties and the
' IsNull/SetNull helpers read through those cached fields, so they must be current before rows are
' used. The table raises typed events after the base DataTable events. Two shared schema providers
' describe the types to XML serialization and add the set's schema to a schema set only when no
' matching copy is already there.
Option Strict Off
Option Explicit On

Namespace Ralrario.Obberen.Common.Settings
<Serializable(), _
 System.ComponentModel.DesignerCategoryAttribute("code"), _
 System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
 System.ComponentModel.ToolboxItem(True), _
 System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 System.Xml.Serialization.XmlRootAttribute("dsGProdSet"), _
 System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")> _
Friend Class dsGProdSet
    Inherits DataSet

    ''' <summary>
    ''' Cached reference to the table named "tblGProdSet", used by the tblGProdSet property.
    ''' InitVars sets it, and it becomes Nothing if that table is removed from Tables.
    ''' </summary>
    Private tabletblGProdSet As tblGProdSetDataTable

    ''' <summary>
    ''' Starts as IncludeSchema, and InitClass sets the same value again, so an instance serializes
    ''' its schema with its data unless a caller changes the mode.
    ''' </summary>
    Private _schemaSerializationMode As System.Data.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema

    ''' <summary>
    ''' Builds the schema between BeginInit and EndInit. The collection handlers are attached only
    ''' after InitClass, so adding the table there does not reach SchemaChanged.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        Me.BeginInit()
        Me.InitClass()
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit()
    End Sub

    ''' <summary>
    ''' Deserialization constructor. Passing False to the base stops it from building a schema,
    ''' because the steps below restore the schema themselves.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, False)
        ' For binary data the base has already rebuilt the tables, and the table's own
        ' deserialization constructor has bound its columns. InitVars(False) therefore only
        ' re-points the cached table field.
        If Me.IsBinarySerialized(info, context) = True Then
            Me.InitVars(False)
            Dim schemaChangedHandler1 As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        ' Outside the binary case the schema arrives as an XML string under the "XmlSchema" key
        ' and is read before the data.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(System.String)), String)
        ' With IncludeSchema, the schema is read into a plain DataSet first. The typed table is
        ' built from it, then the set-level properties are copied, and the rest of the schema is
        ' merged in.
        If (Me.DetermineSchemaSerializationMode(info, context) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
            If Not ds.Tables("tblGProdSet") Is Nothing Then
                ' This constructor copies only the table's name and properties. Its columns come
                ' from the Merge below, which adds missing schema because of
                ' MissingSchemaAction.Add.
                Me.Tables.Add(New tblGProdSetDataTable(ds.Tables("tblGProdSet")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            ' Runs after Merge so the column fields bind to the columns Merge just added.
            Me.InitVars()
        Else
            ' In any other mode the serialized schema is applied directly to this instance.
            Me.ReadXmlSchema(New System.Xml.XmlTextReader(New System.IO.StringReader(strSchema)))
        End If
        ' Loads the row data only after the schema is in place, so the values have matching
        ' columns.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler Me.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub

    ''' <summary>
    ''' Returns the cached field, not a fresh lookup. After the table is removed it returns Nothing.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Content), _
     System.ComponentModel.Browsable(False)> _
    Public ReadOnly Property tblGProdSet() As tblGProdSetDataTable
        Get
            Return Me.tabletblGProdSet
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.BrowsableAttribute(True), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Visible)> _
    Public Overrides Property SchemaSerializationMode() As System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set(ByVal value As System.Data.SchemaSerializationMode)
            Me._schemaSerializationMode = value
        End Set
    End Property

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Tables() As System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property

    <System.Diagnostics.DebuggerNonUserCode(), _
     System.ComponentModel.DesignerSerializationVisibilityAttribute(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Shadows ReadOnly Property Relations() As System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property

    ''' <summary>
    ''' The base DataSet calls this to build the typed schema. It repeats the default constructor's
    ''' setup but attaches no collection handlers.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit()
        Me.InitClass()
        Me.EndInit()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Overrides Function Clone() As System.Data.DataSet
        Dim cln As dsGProdSet = CType(MyBase.Clone, dsGProdSet)
        cln.InitVars()
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function

    ''' <summary>
    ''' Returning False keeps designers from writing out the tables. The typed constructor recreates
    ''' them.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return False
    End Function

    ''' <summary>
    ''' Called when the set is read from XML. It follows the same two paths as the deserialization
    ''' constructor, but reads schema and data together from one reader.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Clears existing tables and data so the typed table can be added again from what was
            ' read.
            Me.Reset()
            Dim ds As System.Data.DataSet = New System.Data.DataSet()
            ds.ReadXml(reader)
            If Not ds.Tables("tblGProdSet") Is Nothing Then
                Me.Tables.Add(New tblGProdSetDataTable(ds.Tables("tblGProdSet")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, False, System.Data.MissingSchemaAction.Add)
            Me.InitVars()
        Else
            Me.ReadXml(reader)
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Function GetSchemaSerializable() As System.Xml.Schema.XmlSchema
        Dim stream As System.IO.MemoryStream = New System.IO.MemoryStream()
        Me.WriteXmlSchema(New System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return System.Xml.Schema.XmlSchema.Read(New System.Xml.XmlTextReader(stream), Nothing)
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(True)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletblGProdSet = CType(Me.Tables("tblGProdSet"), tblGProdSetDataTable)
        If initTable = True Then
            If Not Me.tabletblGProdSet Is Nothing Then
                Me.tabletblGProdSet.InitVars()
            End If
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub InitClass()
        Me.DataSetName = "dsGProdSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsGProdSet.xsd"
        Me.EnforceConstraints = True
        Me.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblGProdSet = New tblGProdSetDataTable()
        Me.Tables.Add(Me.tabletblGProdSet)
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Function ShouldSerializetblGProdSet() As Boolean
        Return False
    End Function

    <System.Diagnostics.DebuggerNonUserCode()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars()
        End If
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsGProdSet = New dsGProdSet()
        Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
        Dim any As System.Xml.Schema.XmlSchemaAny = New System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        ' Compares only against schemas under the same target namespace. When xs has none, the
        ' code skips straight to Add.
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
            Try
                Dim schema As System.Xml.Schema.XmlSchema = Nothing
                ' Serializes this schema once into s1. Each candidate is written into s2 after
                ' clearing it with SetLength(0).
                dsSchema.Write(s1)
                Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    ' Streams of different lengths cannot match, so the byte comparison runs only
                    ' when the lengths are equal.
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0

                        ' Reads both streams in step and stops at the end of s1 or after the first
                        ' unequal pair. For example, with two 120-byte streams that differ at
                        ' index 39, s1.Position stops at 40, not 120, and the next schema is
                        ' tried.
                        Do While ((s1.Position <> s1.Length) _
                                    AndAlso (s1.ReadByte = s2.ReadByte))


                        Loop
                        ' s1 reached its end, so the schema counts as already present. The type is
                        ' returned without adding a duplicate.
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If

                Loop
            Finally
                ' Closes both memory streams whether the loop returns early or runs to the end.
                If (Not (s1) Is Nothing) Then
                    s1.Close()
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close()
                End If
            End Try
        End If
        ' No equal copy was found, so this schema is added to the set.
        xs.Add(dsSchema)
        Return type
    End Function

    ''' <summary>
    ''' Signature shared by the four typed row events. It passes a tblGProdSetRowChangeEvent instead
    ''' of the base DataRowChangeEventArgs.
    ''' </summary>
    Public Delegate Sub tblGProdSetRowChangeEventHandler(ByVal sender As Object, ByVal e As tblGProdSetRowChangeEvent)

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"), _
     System.Serializable(), _
     System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")> _
    Public Class tblGProdSetDataTable
        Inherits DataTable
        Implements System.Collections.IEnumerable

        ''' <summary>
        ''' Each column field is set by InitClass when the table is built fresh, and by InitVars
        ''' when columns are found by name after cloning or deserialization.
        ''' </summary>
        Private columnGUID As DataColumn

        Private columnSet1 As DataColumn

        Private columnSet2 As DataColumn

        Private columnSet3 As DataColumn

        Private columnSet4 As DataColumn

        Private columnSet5 As DataColumn

        Private columnSet6 As DataColumn

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New()
            MyBase.New()
            Me.TableName = "tblGProdSet"
            Me.BeginInit()
            Me.InitClass()
            Me.EndInit()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Friend Sub New(ByVal table As DataTable)
            MyBase.New()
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

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Sub New(ByVal info As System.Runtime.Serialization.SerializationInfo, ByVal context As System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars()
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property GUIDColumn() As DataColumn
            Get
                Return Me.columnGUID
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Set1Column() As DataColumn
            Get
                Return Me.columnSet1
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Set2Column() As DataColumn
            Get
                Return Me.columnSet2
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Set3Column() As DataColumn
            Get
                Return Me.columnSet3
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Set4Column() As DataColumn
            Get
                Return Me.columnSet4
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Set5Column() As DataColumn
            Get
                Return Me.columnSet5
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Set6Column() As DataColumn
            Get
                Return Me.columnSet6
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode(), _
         System.ComponentModel.Browsable(False)> _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblGProdSetRow
            Get
                Return CType(Me.Rows(index), tblGProdSetRow)
            End Get
        End Property

        Public Event tblGProdSetRowChanging As tblGProdSetRowChangeEventHandler

        Public Event tblGProdSetRowChanged As tblGProdSetRowChangeEventHandler

        Public Event tblGProdSetRowDeleting As tblGProdSetRowChangeEventHandler

        Public Event tblGProdSetRowDeleted As tblGProdSetRowChangeEventHandler

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overloads Sub AddtblGProdSetRow(ByVal row As tblGProdSetRow)
            Me.Rows.Add(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overloads Function AddtblGProdSetRow(ByVal GUID As String, ByVal Set1 As String, ByVal Set2 As String, ByVal Set3 As String, ByVal Set4 As String, ByVal Set5 As String, ByVal Set6 As String) As tblGProdSetRow
            Dim rowtblGProdSetRow As tblGProdSetRow = CType(Me.NewRow, tblGProdSetRow)
            Dim columnValuesArray() As Object = New Object() {GUID, Set1, Set2, Set3, Set4, Set5, Set6}
            rowtblGProdSetRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblGProdSetRow)
            Return rowtblGProdSetRow
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overridable Function GetEnumerator() As System.Collections.IEnumerator Implements System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Overrides Function Clone() As DataTable
            Dim cln As tblGProdSetDataTable = CType(MyBase.Clone, tblGProdSetDataTable)
            cln.InitVars()
            Return cln
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Function CreateInstance() As DataTable
            Return New tblGProdSetDataTable()
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Friend Sub InitVars()
            Me.columnGUID = MyBase.Columns("GUID")
            Me.columnSet1 = MyBase.Columns("Set1")
            Me.columnSet2 = MyBase.Columns("Set2")
            Me.columnSet3 = MyBase.Columns("Set3")
            Me.columnSet4 = MyBase.Columns("Set4")
            Me.columnSet5 = MyBase.Columns("Set5")
            Me.columnSet6 = MyBase.Columns("Set6")
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Private Sub InitClass()
            ' MappingType.Element writes each value as a child element of the row in XML, not as
            ' an attribute. No default value, and null values are allowed.
            Me.columnGUID = New DataColumn("GUID", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGUID)
            Me.columnSet1 = New DataColumn("Set1", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSet1)
            Me.columnSet2 = New DataColumn("Set2", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSet2)
            Me.columnSet3 = New DataColumn("Set3", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSet3)
            Me.columnSet4 = New DataColumn("Set4", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSet4)
            Me.columnSet5 = New DataColumn("Set5", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSet5)
            Me.columnSet6 = New DataColumn("Set6", GetType(System.String), Nothing, System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSet6)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Function NewtblGProdSetRow() As tblGProdSetRow
            Return CType(Me.NewRow, tblGProdSetRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As DataRowBuilder) As DataRow
            Return New tblGProdSetRow(builder)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Function GetRowType() As System.Type
            Return GetType(tblGProdSetRow)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub OnRowChanged(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblGProdSetRowChanged(Me, New tblGProdSetRowChangeEvent(CType(e.Row, tblGProdSetRow), e.Action))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub OnRowChanging(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblGProdSetRowChanging(Me, New tblGProdSetRowChangeEvent(CType(e.Row, tblGProdSetRow), e.Action))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblGProdSetRowDeleted(Me, New tblGProdSetRowChangeEvent(CType(e.Row, tblGProdSetRow), e.Action))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblGProdSetRowDeleting(Me, New tblGProdSetRowChangeEvent(CType(e.Row, tblGProdSetRow), e.Action))
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub RemovetblGProdSetRow(ByVal row As tblGProdSetRow)
            Me.Rows.Remove(row)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Shared Function GetTypedTableSchema(ByVal xs As System.Xml.Schema.XmlSchemaSet) As System.Xml.Schema.XmlSchemaComplexType
            Dim type As System.Xml.Schema.XmlSchemaComplexType = New System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As System.Xml.Schema.XmlSchemaSequence = New System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsGProdSet = New dsGProdSet()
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
            attribute2.FixedValue = "tblGProdSetDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Dim dsSchema As System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
            ' Same comparison as in GetTypedDataSetSchema: the schema is skipped when a copy under
            ' the same target namespace matches byte by byte up to the end of s1.
            If xs.Contains(dsSchema.TargetNamespace) Then
                Dim s1 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Dim s2 As System.IO.MemoryStream = New System.IO.MemoryStream()
                Try
                    Dim schema As System.Xml.Schema.XmlSchema = Nothing
                    dsSchema.Write(s1)
                    Dim schemas As System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                    Do While schemas.MoveNext
                        schema = CType(schemas.Current, System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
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
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblGProdSetRow
        Inherits DataRow

        ''' <summary>
        ''' Typed owner table cached at construction. It gives the accessors the column objects,
        ''' which are faster than lookups by name.
        ''' </summary>
        Private tabletblGProdSet As tblGProdSetDataTable

        <System.Diagnostics.DebuggerNonUserCode()> _
        Friend Sub New(ByVal rb As DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblGProdSet = CType(Me.Table, tblGProdSetDataTable)
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Property GUID() As String
            Get
                ' Reading a DBNull value fails the String conversion with InvalidCastException.
                ' That is rethrown as StrongTypingException, naming the column and keeping the
                ' original as the inner exception.
                Try
                    Return CType(Me(Me.tabletblGProdSet.GUIDColumn), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'GUID' in table 'tblGProdSet' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                ' Writing through the indexer runs the table's change events and constraint
                ' checks. Setting Nothing stores a null value.
                Me(Me.tabletblGProdSet.GUIDColumn) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Property Set1() As String
            Get
                Try
                    Return CType(Me(Me.tabletblGProdSet.Set1Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Set1' in table 'tblGProdSet' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblGProdSet.Set1Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Property Set2() As String
            Get
                Try
                    Return CType(Me(Me.tabletblGProdSet.Set2Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Set2' in table 'tblGProdSet' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblGProdSet.Set2Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Property Set3() As String
            Get
                Try
                    Return CType(Me(Me.tabletblGProdSet.Set3Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Set3' in table 'tblGProdSet' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblGProdSet.Set3Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Property Set4() As String
            Get
                Try
                    Return CType(Me(Me.tabletblGProdSet.Set4Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Set4' in table 'tblGProdSet' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblGProdSet.Set4Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Property Set5() As String
            Get
                Try
                    Return CType(Me(Me.tabletblGProdSet.Set5Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Set5' in table 'tblGProdSet' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblGProdSet.Set5Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Property Set6() As String
            Get
                Try
                    Return CType(Me(Me.tabletblGProdSet.Set6Column), String)
                Catch e As InvalidCastException
                    Throw New StrongTypingException("The value for column 'Set6' in table 'tblGProdSet' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblGProdSet.Set6Column) = value
            End Set
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Function IsGUIDNull() As Boolean
            Return Me.IsNull(Me.tabletblGProdSet.GUIDColumn)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub SetGUIDNull()
            Me(Me.tabletblGProdSet.GUIDColumn) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Function IsSet1Null() As Boolean
            Return Me.IsNull(Me.tabletblGProdSet.Set1Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub SetSet1Null()
            Me(Me.tabletblGProdSet.Set1Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Function IsSet2Null() As Boolean
            Return Me.IsNull(Me.tabletblGProdSet.Set2Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub SetSet2Null()
            Me(Me.tabletblGProdSet.Set2Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Function IsSet3Null() As Boolean
            Return Me.IsNull(Me.tabletblGProdSet.Set3Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub SetSet3Null()
            Me(Me.tabletblGProdSet.Set3Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Function IsSet4Null() As Boolean
            Return Me.IsNull(Me.tabletblGProdSet.Set4Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub SetSet4Null()
            Me(Me.tabletblGProdSet.Set4Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Function IsSet5Null() As Boolean
            Return Me.IsNull(Me.tabletblGProdSet.Set5Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub SetSet5Null()
            Me(Me.tabletblGProdSet.Set5Column) = System.Convert.DBNull
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Function IsSet6Null() As Boolean
            Return Me.IsNull(Me.tabletblGProdSet.Set6Column)
        End Function

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub SetSet6Null()
            Me(Me.tabletblGProdSet.Set6Column) = System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Row event argument class
    '''</summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblGProdSetRowChangeEvent
        Inherits EventArgs

        Private eventRow As tblGProdSetRow

        ''' <summary>
        ''' The DataRowAction passed on unchanged from the base event, such as Add, Change or
        ''' Delete.
        ''' </summary>
        Private eventAction As DataRowAction

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblGProdSetRow, ByVal action As DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblGProdSetRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace

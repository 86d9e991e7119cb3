Option Strict Off
Option Explicit On

Namespace NorreLio.Obberen.Common.Settings
'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsGlobalSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsGlobalSet
    Inherits Global.System.Data.DataSet
    
    Private tabletblGlobalSet As tblGlobalSetDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("tblGlobalSet")) Is Nothing) Then
                MyBase.Tables.Add(New tblGlobalSetDataTable(ds.Tables("tblGlobalSet")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblGlobalSet() As tblGlobalSetDataTable
        Get
            Return Me.tabletblGlobalSet
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsGlobalSet = CType(MyBase.Clone,dsGlobalSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("tblGlobalSet")) Is Nothing) Then
                MyBase.Tables.Add(New tblGlobalSetDataTable(ds.Tables("tblGlobalSet")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletblGlobalSet = CType(MyBase.Tables("tblGlobalSet"),tblGlobalSetDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblGlobalSet) Is Nothing) Then
                Me.tabletblGlobalSet.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "dsGlobalSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsUserSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblGlobalSet = New tblGlobalSetDataTable()
        MyBase.Tables.Add(Me.tabletblGlobalSet)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Function ShouldSerializetblGlobalSet() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsGlobalSet = New dsGlobalSet()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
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
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub tblGlobalSetRowChangeEventHandler(ByVal sender As Object, ByVal e As tblGlobalSetRowChangeEvent)
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblGlobalSetDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblGlobalSetRow)
        
        Private columnShowOptsDoc As Global.System.Data.DataColumn
        
        Private columnLastUpdateReminder As Global.System.Data.DataColumn
        
        Private columnLastUsedDatabase As Global.System.Data.DataColumn
        
        Private columnLastUsedUserName As Global.System.Data.DataColumn
        
        Private columnErrorSendProdKey As Global.System.Data.DataColumn
        
        Private columnErrorContactMe As Global.System.Data.DataColumn
        
        Private columnErrorEmailAddress As Global.System.Data.DataColumn
        
        Private columnMainHeight As Global.System.Data.DataColumn
        
        Private columnMainWidth As Global.System.Data.DataColumn
        
        Private columnMainState As Global.System.Data.DataColumn
        
        Private columnMainPanelLeftWidth As Global.System.Data.DataColumn
        
        Private columnMainPanelRigthWidth As Global.System.Data.DataColumn
        
        Private columnMainPanelBottomHeight As Global.System.Data.DataColumn
        
        Private columnMainSplitContainRightDistance As Global.System.Data.DataColumn
        
        Private columnMainDisplayCriteriaAP As Global.System.Data.DataColumn
        
        Private columnMainDisplayCriteriaAR As Global.System.Data.DataColumn
        
        Private columnAREnquiriesTimeFrame As Global.System.Data.DataColumn
        
        Private columnAREnquiriesDateFrom As Global.System.Data.DataColumn
        
        Private columnAREnquiriesDateToo As Global.System.Data.DataColumn
        
        Private columnAREnquiriesSOSelection As Global.System.Data.DataColumn
        
        Private columnAREnquiriesSQSelection As Global.System.Data.DataColumn
        
        Private columnAPEnquiriesTimeFrame As Global.System.Data.DataColumn
        
        Private columnAPEnquiriesDateFrom As Global.System.Data.DataColumn
        
        Private columnAPEnquiriesDateTo As Global.System.Data.DataColumn
        
        Private columnAPEnquiriesPOSelection As Global.System.Data.DataColumn
        
        Private columnAPEnquiriesPRSelection As Global.System.Data.DataColumn
        
        Private columnInvEnquiriesTimeFrame As Global.System.Data.DataColumn
        
        Private columnInvEnquiriesDateFrom As Global.System.Data.DataColumn
        
        Private columnInvEnquiriesDateTo As Global.System.Data.DataColumn
        
        Private columnInvEnquiriesSelection As Global.System.Data.DataColumn
        
        Private columnPOSState As Global.System.Data.DataColumn
        
        Private columnPOSHeight As Global.System.Data.DataColumn
        
        Private columnPOSWidth As Global.System.Data.DataColumn
        
        Private columnPOSPanel2Height As Global.System.Data.DataColumn
        
        Private columnPOSPanel3Width As Global.System.Data.DataColumn
        
        Private columnPOSNumberWidth As Global.System.Data.DataColumn
        
        Private columnPOSDescriptionWidth As Global.System.Data.DataColumn
        
        Private columnPOSQtyWidth As Global.System.Data.DataColumn
        
        Private columnPOSPriceWidth As Global.System.Data.DataColumn
        
        Private columnPOSDiscountWidth As Global.System.Data.DataColumn
        
        Private columnPOSAmountWidth As Global.System.Data.DataColumn
        
        Private columnPOSTaxWidth As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblGlobalSet"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ShowOptsDocColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnShowOptsDoc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LastUpdateReminderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastUpdateReminder
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LastUsedDatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastUsedDatabase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property LastUsedUserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLastUsedUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ErrorSendProdKeyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorSendProdKey
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ErrorContactMeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorContactMe
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property ErrorEmailAddressColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnErrorEmailAddress
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MainHeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainHeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MainWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MainStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MainPanelLeftWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainPanelLeftWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MainPanelRigthWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainPanelRigthWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MainPanelBottomHeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainPanelBottomHeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MainSplitContainRightDistanceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainSplitContainRightDistance
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MainDisplayCriteriaAPColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainDisplayCriteriaAP
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property MainDisplayCriteriaARColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMainDisplayCriteriaAR
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AREnquiriesTimeFrameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAREnquiriesTimeFrame
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AREnquiriesDateFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAREnquiriesDateFrom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AREnquiriesDateTooColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAREnquiriesDateToo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AREnquiriesSOSelectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAREnquiriesSOSelection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property AREnquiriesSQSelectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAREnquiriesSQSelection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property APEnquiriesTimeFrameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPEnquiriesTimeFrame
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property APEnquiriesDateFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPEnquiriesDateFrom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property APEnquiriesDateToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPEnquiriesDateTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property APEnquiriesPOSelectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPEnquiriesPOSelection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property APEnquiriesPRSelectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAPEnquiriesPRSelection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvEnquiriesTimeFrameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvEnquiriesTimeFrame
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvEnquiriesDateFromColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvEnquiriesDateFrom
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvEnquiriesDateToColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvEnquiriesDateTo
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property InvEnquiriesSelectionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInvEnquiriesSelection
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSStateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSState
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSHeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSHeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSPanel2HeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSPanel2Height
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSPanel3WidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSPanel3Width
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSNumberWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSNumberWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSDescriptionWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSDescriptionWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSQtyWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSQtyWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSPriceWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSPriceWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSDiscountWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSDiscountWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSAmountWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSAmountWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property POSTaxWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPOSTaxWidth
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblGlobalSetRow
            Get
                Return CType(Me.Rows(index),tblGlobalSetRow)
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tblGlobalSetRowChanging As tblGlobalSetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tblGlobalSetRowChanged As tblGlobalSetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tblGlobalSetRowDeleting As tblGlobalSetRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Event tblGlobalSetRowDeleted As tblGlobalSetRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Sub AddtblGlobalSetRow(ByVal row As tblGlobalSetRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overloads Function AddtblGlobalSetRow( _
                    ByVal ShowOptsDoc As Boolean,  _
                    ByVal LastUpdateReminder As Date,  _
                    ByVal LastUsedDatabase As String,  _
                    ByVal LastUsedUserName As String,  _
                    ByVal ErrorSendProdKey As Boolean,  _
                    ByVal ErrorContactMe As Boolean,  _
                    ByVal ErrorEmailAddress As String,  _
                    ByVal MainHeight As Integer,  _
                    ByVal MainWidth As Integer,  _
                    ByVal MainState As Integer,  _
                    ByVal MainPanelLeftWidth As Integer,  _
                    ByVal MainPanelRigthWidth As Integer,  _
                    ByVal MainPanelBottomHeight As Integer,  _
                    ByVal MainSplitContainRightDistance As Integer,  _
                    ByVal MainDisplayCriteriaAP As Integer,  _
                    ByVal MainDisplayCriteriaAR As Integer,  _
                    ByVal AREnquiriesTimeFrame As String,  _
                    ByVal AREnquiriesDateFrom As Date,  _
                    ByVal AREnquiriesDateToo As Date,  _
                    ByVal AREnquiriesSOSelection As String,  _
                    ByVal AREnquiriesSQSelection As String,  _
                    ByVal APEnquiriesTimeFrame As String,  _
                    ByVal APEnquiriesDateFrom As Date,  _
                    ByVal APEnquiriesDateTo As String,  _
                    ByVal APEnquiriesPOSelection As String,  _
                    ByVal APEnquiriesPRSelection As String,  _
                    ByVal InvEnquiriesTimeFrame As String,  _
                    ByVal InvEnquiriesDateFrom As Date,  _
                    ByVal InvEnquiriesDateTo As Date,  _
                    ByVal InvEnquiriesSelection As String,  _
                    ByVal POSState As Integer,  _
                    ByVal POSHeight As Integer,  _
                    ByVal POSWidth As Integer,  _
                    ByVal POSPanel2Height As Integer,  _
                    ByVal POSPanel3Width As Integer,  _
                    ByVal POSNumberWidth As Integer,  _
                    ByVal POSDescriptionWidth As Integer,  _
                    ByVal POSQtyWidth As Integer,  _
                    ByVal POSPriceWidth As Integer,  _
                    ByVal POSDiscountWidth As Integer,  _
                    ByVal POSAmountWidth As Integer,  _
                    ByVal POSTaxWidth As Integer) As tblGlobalSetRow
            Dim rowtblGlobalSetRow As tblGlobalSetRow = CType(Me.NewRow,tblGlobalSetRow)
            Dim columnValuesArray() As Object = New Object() {ShowOptsDoc, LastUpdateReminder, LastUsedDatabase, LastUsedUserName, ErrorSendProdKey, ErrorContactMe, ErrorEmailAddress, MainHeight, MainWidth, MainState, MainPanelLeftWidth, MainPanelRigthWidth, MainPanelBottomHeight, MainSplitContainRightDistance, MainDisplayCriteriaAP, MainDisplayCriteriaAR, AREnquiriesTimeFrame, AREnquiriesDateFrom, AREnquiriesDateToo, AREnquiriesSOSelection, AREnquiriesSQSelection, APEnquiriesTimeFrame, APEnquiriesDateFrom, APEnquiriesDateTo, APEnquiriesPOSelection, APEnquiriesPRSelection, InvEnquiriesTimeFrame, InvEnquiriesDateFrom, InvEnquiriesDateTo, InvEnquiriesSelection, POSState, POSHeight, POSWidth, POSPanel2Height, POSPanel3Width, POSNumberWidth, POSDescriptionWidth, POSQtyWidth, POSPriceWidth, POSDiscountWidth, POSAmountWidth, POSTaxWidth}
            rowtblGlobalSetRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblGlobalSetRow)
            Return rowtblGlobalSetRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblGlobalSetDataTable = CType(MyBase.Clone,tblGlobalSetDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblGlobalSetDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub InitVars()
            Me.columnShowOptsDoc = MyBase.Columns("ShowOptsDoc")
            Me.columnLastUpdateReminder = MyBase.Columns("LastUpdateReminder")
            Me.columnLastUsedDatabase = MyBase.Columns("LastUsedDatabase")
            Me.columnLastUsedUserName = MyBase.Columns("LastUsedUserName")
            Me.columnErrorSendProdKey = MyBase.Columns("ErrorSendProdKey")
            Me.columnErrorContactMe = MyBase.Columns("ErrorContactMe")
            Me.columnErrorEmailAddress = MyBase.Columns("ErrorEmailAddress")
            Me.columnMainHeight = MyBase.Columns("MainHeight")
            Me.columnMainWidth = MyBase.Columns("MainWidth")
            Me.columnMainState = MyBase.Columns("MainState")
            Me.columnMainPanelLeftWidth = MyBase.Columns("MainPanelLeftWidth")
            Me.columnMainPanelRigthWidth = MyBase.Columns("MainPanelRigthWidth")
            Me.columnMainPanelBottomHeight = MyBase.Columns("MainPanelBottomHeight")
            Me.columnMainSplitContainRightDistance = MyBase.Columns("MainSplitContainRightDistance")
            Me.columnMainDisplayCriteriaAP = MyBase.Columns("MainDisplayCriteriaAP")
            Me.columnMainDisplayCriteriaAR = MyBase.Columns("MainDisplayCriteriaAR")
            Me.columnAREnquiriesTimeFrame = MyBase.Columns("AREnquiriesTimeFrame")
            Me.columnAREnquiriesDateFrom = MyBase.Columns("AREnquiriesDateFrom")
            Me.columnAREnquiriesDateToo = MyBase.Columns("AREnquiriesDateToo")
            Me.columnAREnquiriesSOSelection = MyBase.Columns("AREnquiriesSOSelection")
            Me.columnAREnquiriesSQSelection = MyBase.Columns("AREnquiriesSQSelection")
            Me.columnAPEnquiriesTimeFrame = MyBase.Columns("APEnquiriesTimeFrame")
            Me.columnAPEnquiriesDateFrom = MyBase.Columns("APEnquiriesDateFrom")
            Me.columnAPEnquiriesDateTo = MyBase.Columns("APEnquiriesDateTo")
            Me.columnAPEnquiriesPOSelection = MyBase.Columns("APEnquiriesPOSelection")
            Me.columnAPEnquiriesPRSelection = MyBase.Columns("APEnquiriesPRSelection")
            Me.columnInvEnquiriesTimeFrame = MyBase.Columns("InvEnquiriesTimeFrame")
            Me.columnInvEnquiriesDateFrom = MyBase.Columns("InvEnquiriesDateFrom")
            Me.columnInvEnquiriesDateTo = MyBase.Columns("InvEnquiriesDateTo")
            Me.columnInvEnquiriesSelection = MyBase.Columns("InvEnquiriesSelection")
            Me.columnPOSState = MyBase.Columns("POSState")
            Me.columnPOSHeight = MyBase.Columns("POSHeight")
            Me.columnPOSWidth = MyBase.Columns("POSWidth")
            Me.columnPOSPanel2Height = MyBase.Columns("POSPanel2Height")
            Me.columnPOSPanel3Width = MyBase.Columns("POSPanel3Width")
            Me.columnPOSNumberWidth = MyBase.Columns("POSNumberWidth")
            Me.columnPOSDescriptionWidth = MyBase.Columns("POSDescriptionWidth")
            Me.columnPOSQtyWidth = MyBase.Columns("POSQtyWidth")
            Me.columnPOSPriceWidth = MyBase.Columns("POSPriceWidth")
            Me.columnPOSDiscountWidth = MyBase.Columns("POSDiscountWidth")
            Me.columnPOSAmountWidth = MyBase.Columns("POSAmountWidth")
            Me.columnPOSTaxWidth = MyBase.Columns("POSTaxWidth")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitClass()
            Me.columnShowOptsDoc = New Global.System.Data.DataColumn("ShowOptsDoc", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnShowOptsDoc)
            Me.columnLastUpdateReminder = New Global.System.Data.DataColumn("LastUpdateReminder", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUpdateReminder)
            Me.columnLastUsedDatabase = New Global.System.Data.DataColumn("LastUsedDatabase", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUsedDatabase)
            Me.columnLastUsedUserName = New Global.System.Data.DataColumn("LastUsedUserName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLastUsedUserName)
            Me.columnErrorSendProdKey = New Global.System.Data.DataColumn("ErrorSendProdKey", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorSendProdKey)
            Me.columnErrorContactMe = New Global.System.Data.DataColumn("ErrorContactMe", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorContactMe)
            Me.columnErrorEmailAddress = New Global.System.Data.DataColumn("ErrorEmailAddress", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnErrorEmailAddress)
            Me.columnMainHeight = New Global.System.Data.DataColumn("MainHeight", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainHeight)
            Me.columnMainWidth = New Global.System.Data.DataColumn("MainWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainWidth)
            Me.columnMainState = New Global.System.Data.DataColumn("MainState", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainState)
            Me.columnMainPanelLeftWidth = New Global.System.Data.DataColumn("MainPanelLeftWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainPanelLeftWidth)
            Me.columnMainPanelRigthWidth = New Global.System.Data.DataColumn("MainPanelRigthWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainPanelRigthWidth)
            Me.columnMainPanelBottomHeight = New Global.System.Data.DataColumn("MainPanelBottomHeight", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainPanelBottomHeight)
            Me.columnMainSplitContainRightDistance = New Global.System.Data.DataColumn("MainSplitContainRightDistance", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainSplitContainRightDistance)
            Me.columnMainDisplayCriteriaAP = New Global.System.Data.DataColumn("MainDisplayCriteriaAP", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainDisplayCriteriaAP)
            Me.columnMainDisplayCriteriaAR = New Global.System.Data.DataColumn("MainDisplayCriteriaAR", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMainDisplayCriteriaAR)
            Me.columnAREnquiriesTimeFrame = New Global.System.Data.DataColumn("AREnquiriesTimeFrame", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAREnquiriesTimeFrame)
            Me.columnAREnquiriesDateFrom = New Global.System.Data.DataColumn("AREnquiriesDateFrom", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAREnquiriesDateFrom)
            Me.columnAREnquiriesDateToo = New Global.System.Data.DataColumn("AREnquiriesDateToo", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAREnquiriesDateToo)
            Me.columnAREnquiriesSOSelection = New Global.System.Data.DataColumn("AREnquiriesSOSelection", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAREnquiriesSOSelection)
            Me.columnAREnquiriesSQSelection = New Global.System.Data.DataColumn("AREnquiriesSQSelection", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAREnquiriesSQSelection)
            Me.columnAPEnquiriesTimeFrame = New Global.System.Data.DataColumn("APEnquiriesTimeFrame", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPEnquiriesTimeFrame)
            Me.columnAPEnquiriesDateFrom = New Global.System.Data.DataColumn("APEnquiriesDateFrom", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPEnquiriesDateFrom)
            Me.columnAPEnquiriesDateTo = New Global.System.Data.DataColumn("APEnquiriesDateTo", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPEnquiriesDateTo)
            Me.columnAPEnquiriesPOSelection = New Global.System.Data.DataColumn("APEnquiriesPOSelection", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPEnquiriesPOSelection)
            Me.columnAPEnquiriesPRSelection = New Global.System.Data.DataColumn("APEnquiriesPRSelection", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAPEnquiriesPRSelection)
            Me.columnInvEnquiriesTimeFrame = New Global.System.Data.DataColumn("InvEnquiriesTimeFrame", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvEnquiriesTimeFrame)
            Me.columnInvEnquiriesDateFrom = New Global.System.Data.DataColumn("InvEnquiriesDateFrom", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvEnquiriesDateFrom)
            Me.columnInvEnquiriesDateTo = New Global.System.Data.DataColumn("InvEnquiriesDateTo", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvEnquiriesDateTo)
            Me.columnInvEnquiriesSelection = New Global.System.Data.DataColumn("InvEnquiriesSelection", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInvEnquiriesSelection)
            Me.columnPOSState = New Global.System.Data.DataColumn("POSState", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSState)
            Me.columnPOSHeight = New Global.System.Data.DataColumn("POSHeight", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSHeight)
            Me.columnPOSWidth = New Global.System.Data.DataColumn("POSWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSWidth)
            Me.columnPOSPanel2Height = New Global.System.Data.DataColumn("POSPanel2Height", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSPanel2Height)
            Me.columnPOSPanel3Width = New Global.System.Data.DataColumn("POSPanel3Width", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSPanel3Width)
            Me.columnPOSNumberWidth = New Global.System.Data.DataColumn("POSNumberWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSNumberWidth)
            Me.columnPOSDescriptionWidth = New Global.System.Data.DataColumn("POSDescriptionWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSDescriptionWidth)
            Me.columnPOSQtyWidth = New Global.System.Data.DataColumn("POSQtyWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSQtyWidth)
            Me.columnPOSPriceWidth = New Global.System.Data.DataColumn("POSPriceWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSPriceWidth)
            Me.columnPOSDiscountWidth = New Global.System.Data.DataColumn("POSDiscountWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSDiscountWidth)
            Me.columnPOSAmountWidth = New Global.System.Data.DataColumn("POSAmountWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSAmountWidth)
            Me.columnPOSTaxWidth = New Global.System.Data.DataColumn("POSTaxWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPOSTaxWidth)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function NewtblGlobalSetRow() As tblGlobalSetRow
            Return CType(Me.NewRow,tblGlobalSetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblGlobalSetRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblGlobalSetRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblGlobalSetRowChangedEvent) Is Nothing) Then
                RaiseEvent tblGlobalSetRowChanged(Me, New tblGlobalSetRowChangeEvent(CType(e.Row,tblGlobalSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblGlobalSetRowChangingEvent) Is Nothing) Then
                RaiseEvent tblGlobalSetRowChanging(Me, New tblGlobalSetRowChangeEvent(CType(e.Row,tblGlobalSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblGlobalSetRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblGlobalSetRowDeleted(Me, New tblGlobalSetRowChangeEvent(CType(e.Row,tblGlobalSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblGlobalSetRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblGlobalSetRowDeleting(Me, New tblGlobalSetRowChangeEvent(CType(e.Row,tblGlobalSetRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub RemovetblGlobalSetRow(ByVal row As tblGlobalSetRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsGlobalSet = New dsGlobalSet()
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
            attribute2.FixedValue = "tblGlobalSetDataTable"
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
    Partial Public Class tblGlobalSetRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblGlobalSet As tblGlobalSetDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblGlobalSet = CType(Me.Table,tblGlobalSetDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ShowOptsDoc() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.ShowOptsDocColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ShowOptsDoc' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.ShowOptsDocColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LastUpdateReminder() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.LastUpdateReminderColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastUpdateReminder' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.LastUpdateReminderColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LastUsedDatabase() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.LastUsedDatabaseColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastUsedDatabase' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.LastUsedDatabaseColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property LastUsedUserName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.LastUsedUserNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LastUsedUserName' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.LastUsedUserNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErrorSendProdKey() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.ErrorSendProdKeyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorSendProdKey' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.ErrorSendProdKeyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErrorContactMe() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.ErrorContactMeColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorContactMe' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.ErrorContactMeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ErrorEmailAddress() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.ErrorEmailAddressColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ErrorEmailAddress' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.ErrorEmailAddressColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MainHeight() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.MainHeightColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainHeight' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.MainHeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MainWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.MainWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.MainWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MainState() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.MainStateColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainState' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.MainStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MainPanelLeftWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.MainPanelLeftWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainPanelLeftWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.MainPanelLeftWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MainPanelRigthWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.MainPanelRigthWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainPanelRigthWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.MainPanelRigthWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MainPanelBottomHeight() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.MainPanelBottomHeightColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainPanelBottomHeight' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.MainPanelBottomHeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MainSplitContainRightDistance() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.MainSplitContainRightDistanceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainSplitContainRightDistance' in table 'tblGlobalSet' is DBNull." & _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.MainSplitContainRightDistanceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MainDisplayCriteriaAP() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.MainDisplayCriteriaAPColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainDisplayCriteriaAP' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.MainDisplayCriteriaAPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property MainDisplayCriteriaAR() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.MainDisplayCriteriaARColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainDisplayCriteriaAR' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.MainDisplayCriteriaARColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AREnquiriesTimeFrame() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.AREnquiriesTimeFrameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AREnquiriesTimeFrame' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.AREnquiriesTimeFrameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AREnquiriesDateFrom() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.AREnquiriesDateFromColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AREnquiriesDateFrom' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.AREnquiriesDateFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AREnquiriesDateToo() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.AREnquiriesDateTooColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AREnquiriesDateToo' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.AREnquiriesDateTooColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AREnquiriesSOSelection() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.AREnquiriesSOSelectionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AREnquiriesSOSelection' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.AREnquiriesSOSelectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property AREnquiriesSQSelection() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.AREnquiriesSQSelectionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AREnquiriesSQSelection' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.AREnquiriesSQSelectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property APEnquiriesTimeFrame() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.APEnquiriesTimeFrameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APEnquiriesTimeFrame' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.APEnquiriesTimeFrameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property APEnquiriesDateFrom() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.APEnquiriesDateFromColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APEnquiriesDateFrom' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.APEnquiriesDateFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property APEnquiriesDateTo() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.APEnquiriesDateToColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APEnquiriesDateTo' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.APEnquiriesDateToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property APEnquiriesPOSelection() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.APEnquiriesPOSelectionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APEnquiriesPOSelection' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.APEnquiriesPOSelectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property APEnquiriesPRSelection() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.APEnquiriesPRSelectionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'APEnquiriesPRSelection' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.APEnquiriesPRSelectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvEnquiriesTimeFrame() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.InvEnquiriesTimeFrameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvEnquiriesTimeFrame' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.InvEnquiriesTimeFrameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvEnquiriesDateFrom() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.InvEnquiriesDateFromColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvEnquiriesDateFrom' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.InvEnquiriesDateFromColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvEnquiriesDateTo() As Date
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.InvEnquiriesDateToColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvEnquiriesDateTo' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.InvEnquiriesDateToColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property InvEnquiriesSelection() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.InvEnquiriesSelectionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InvEnquiriesSelection' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.InvEnquiriesSelectionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSState() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSStateColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSState' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSStateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSHeight() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSHeightColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSHeight' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSHeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSPanel2Height() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSPanel2HeightColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSPanel2Height' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSPanel2HeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSPanel3Width() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSPanel3WidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSPanel3Width' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSPanel3WidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSNumberWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSNumberWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSNumberWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSNumberWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSDescriptionWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSDescriptionWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSDescriptionWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSDescriptionWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSQtyWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSQtyWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSQtyWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSQtyWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSPriceWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSPriceWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSPriceWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSPriceWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSDiscountWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSDiscountWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSDiscountWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSDiscountWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSAmountWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSAmountWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSAmountWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSAmountWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property POSTaxWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblGlobalSet.POSTaxWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'POSTaxWidth' in table 'tblGlobalSet' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblGlobalSet.POSTaxWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsShowOptsDocNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.ShowOptsDocColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetShowOptsDocNull()
            Me(Me.tabletblGlobalSet.ShowOptsDocColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLastUpdateReminderNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.LastUpdateReminderColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLastUpdateReminderNull()
            Me(Me.tabletblGlobalSet.LastUpdateReminderColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLastUsedDatabaseNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.LastUsedDatabaseColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLastUsedDatabaseNull()
            Me(Me.tabletblGlobalSet.LastUsedDatabaseColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsLastUsedUserNameNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.LastUsedUserNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetLastUsedUserNameNull()
            Me(Me.tabletblGlobalSet.LastUsedUserNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsErrorSendProdKeyNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.ErrorSendProdKeyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetErrorSendProdKeyNull()
            Me(Me.tabletblGlobalSet.ErrorSendProdKeyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsErrorContactMeNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.ErrorContactMeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetErrorContactMeNull()
            Me(Me.tabletblGlobalSet.ErrorContactMeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsErrorEmailAddressNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.ErrorEmailAddressColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetErrorEmailAddressNull()
            Me(Me.tabletblGlobalSet.ErrorEmailAddressColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMainHeightNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.MainHeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMainHeightNull()
            Me(Me.tabletblGlobalSet.MainHeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMainWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.MainWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMainWidthNull()
            Me(Me.tabletblGlobalSet.MainWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMainStateNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.MainStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMainStateNull()
            Me(Me.tabletblGlobalSet.MainStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMainPanelLeftWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.MainPanelLeftWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMainPanelLeftWidthNull()
            Me(Me.tabletblGlobalSet.MainPanelLeftWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMainPanelRigthWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.MainPanelRigthWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMainPanelRigthWidthNull()
            Me(Me.tabletblGlobalSet.MainPanelRigthWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMainPanelBottomHeightNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.MainPanelBottomHeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMainPanelBottomHeightNull()
            Me(Me.tabletblGlobalSet.MainPanelBottomHeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMainSplitContainRightDistanceNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.MainSplitContainRightDistanceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMainSplitContainRightDistanceNull()
            Me(Me.tabletblGlobalSet.MainSplitContainRightDistanceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMainDisplayCriteriaAPNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.MainDisplayCriteriaAPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMainDisplayCriteriaAPNull()
            Me(Me.tabletblGlobalSet.MainDisplayCriteriaAPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsMainDisplayCriteriaARNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.MainDisplayCriteriaARColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetMainDisplayCriteriaARNull()
            Me(Me.tabletblGlobalSet.MainDisplayCriteriaARColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAREnquiriesTimeFrameNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.AREnquiriesTimeFrameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAREnquiriesTimeFrameNull()
            Me(Me.tabletblGlobalSet.AREnquiriesTimeFrameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAREnquiriesDateFromNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.AREnquiriesDateFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAREnquiriesDateFromNull()
            Me(Me.tabletblGlobalSet.AREnquiriesDateFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAREnquiriesDateTooNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.AREnquiriesDateTooColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAREnquiriesDateTooNull()
            Me(Me.tabletblGlobalSet.AREnquiriesDateTooColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAREnquiriesSOSelectionNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.AREnquiriesSOSelectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAREnquiriesSOSelectionNull()
            Me(Me.tabletblGlobalSet.AREnquiriesSOSelectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAREnquiriesSQSelectionNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.AREnquiriesSQSelectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAREnquiriesSQSelectionNull()
            Me(Me.tabletblGlobalSet.AREnquiriesSQSelectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAPEnquiriesTimeFrameNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.APEnquiriesTimeFrameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAPEnquiriesTimeFrameNull()
            Me(Me.tabletblGlobalSet.APEnquiriesTimeFrameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAPEnquiriesDateFromNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.APEnquiriesDateFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAPEnquiriesDateFromNull()
            Me(Me.tabletblGlobalSet.APEnquiriesDateFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAPEnquiriesDateToNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.APEnquiriesDateToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAPEnquiriesDateToNull()
            Me(Me.tabletblGlobalSet.APEnquiriesDateToColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAPEnquiriesPOSelectionNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.APEnquiriesPOSelectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAPEnquiriesPOSelectionNull()
            Me(Me.tabletblGlobalSet.APEnquiriesPOSelectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsAPEnquiriesPRSelectionNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.APEnquiriesPRSelectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetAPEnquiriesPRSelectionNull()
            Me(Me.tabletblGlobalSet.APEnquiriesPRSelectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvEnquiriesTimeFrameNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.InvEnquiriesTimeFrameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvEnquiriesTimeFrameNull()
            Me(Me.tabletblGlobalSet.InvEnquiriesTimeFrameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvEnquiriesDateFromNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.InvEnquiriesDateFromColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvEnquiriesDateFromNull()
            Me(Me.tabletblGlobalSet.InvEnquiriesDateFromColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvEnquiriesDateToNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.InvEnquiriesDateToColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvEnquiriesDateToNull()
            Me(Me.tabletblGlobalSet.InvEnquiriesDateToColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsInvEnquiriesSelectionNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.InvEnquiriesSelectionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetInvEnquiriesSelectionNull()
            Me(Me.tabletblGlobalSet.InvEnquiriesSelectionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSStateNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSStateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSStateNull()
            Me(Me.tabletblGlobalSet.POSStateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSHeightNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSHeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSHeightNull()
            Me(Me.tabletblGlobalSet.POSHeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSWidthNull()
            Me(Me.tabletblGlobalSet.POSWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSPanel2HeightNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSPanel2HeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSPanel2HeightNull()
            Me(Me.tabletblGlobalSet.POSPanel2HeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSPanel3WidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSPanel3WidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSPanel3WidthNull()
            Me(Me.tabletblGlobalSet.POSPanel3WidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSNumberWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSNumberWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSNumberWidthNull()
            Me(Me.tabletblGlobalSet.POSNumberWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSDescriptionWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSDescriptionWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSDescriptionWidthNull()
            Me(Me.tabletblGlobalSet.POSDescriptionWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSQtyWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSQtyWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSQtyWidthNull()
            Me(Me.tabletblGlobalSet.POSQtyWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSPriceWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSPriceWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSPriceWidthNull()
            Me(Me.tabletblGlobalSet.POSPriceWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSDiscountWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSDiscountWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSDiscountWidthNull()
            Me(Me.tabletblGlobalSet.POSDiscountWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSAmountWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSAmountWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSAmountWidthNull()
            Me(Me.tabletblGlobalSet.POSAmountWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Function IsPOSTaxWidthNull() As Boolean
            Return Me.IsNull(Me.tabletblGlobalSet.POSTaxWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub SetPOSTaxWidthNull()
            Me(Me.tabletblGlobalSet.POSTaxWidthColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class tblGlobalSetRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As tblGlobalSetRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As tblGlobalSetRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As tblGlobalSetRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
End Class
End Namespace

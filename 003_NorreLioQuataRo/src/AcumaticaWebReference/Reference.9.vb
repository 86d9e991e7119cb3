' Defines plain data classes that the XML serializer turns into and out of messages in the generic
' endpoint's XML namespace, for the groups named GI009999, AR402000 and AR401000. GI009999Content
' and AR402000Content sit at the top: each holds an Actions object plus section objects, and each
' section holds a DisplayName string, Field-typed values and its own ServiceCommands object. The
' two ImportResult classes carry a Processed flag and an Error text. No member has logic: every
' property reads or writes one private field, so nothing is checked, copied or computed. Every
' reference member stays Nothing until assigned, so an object graph must be built from the top
' down before its inner members are set.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    ''' <summary>
    ''' The attribute set here repeats on every class below. XmlType places the type in the
    ''' endpoint's XML namespace, and element names come from the property names, because no member
    ''' overrides them. Serializable lets the runtime binary formatter store the private fields,
    ''' which works only if Value and the other member types can be serialized too.
    ''' DebuggerStepThrough makes the debugger step over these one-line accessors.
    ''' DesignerCategory("code") opens the file in code view rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class GI009999PrimaryKey
        
        ''' <summary>
        ''' A backing field like this one starts as Nothing and is touched only by its property.
        ''' XmlSerializer reads and writes the public property, while binary serialization stores
        ''' this field directly.
        ''' </summary>
        Private customerIDField As Value
        
        ''' <summary>
        ''' This member is declared as type Value, whereas GI009999Result.CustomerID below is
        ''' declared as Field, so the two are not interchangeable by name alone.
        ''' </summary>
        Public Property CustomerID() As Value
            Get
                Return Me.customerIDField
            End Get
            Set
                ' Inside a Set block, value is the setter's implicit parameter. The reference is
                ' stored as passed, with no copy, so one object assigned to two properties is
                ' shared and a later change to it shows in both.
                Me.customerIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the same four members as GI009999EnterKeysServiceCommands, but the two are separate
    ''' types, so an instance of one cannot be assigned to the other's ServiceCommands property.
    ''' Each section has to get its own ServiceCommands object.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class GI009999ValuesForUpdateServiceCommands
        
        ''' <summary>
        ''' Nothing until assigned. XmlSerializer omits reference-type members that are Nothing, so
        ''' only the commands a caller actually sets appear in the serialized section.
        ''' </summary>
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' Returns the stored reference, or Nothing if no NewRow was assigned or the incoming XML
        ''' had no NewRow element. Deserialization leaves absent members at their default.
        ''' </summary>
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The type is RowNumber, not Field. This command member is therefore distinct from any
        ''' Field-typed RowNumber on a section class, such as GI009999Result.RowNumber.
        ''' </summary>
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The serialized element is named after the property, DialogAnswer, not after its type
        ''' Answer. Renaming the property would change the element name the serializer reads and
        ''' writes.
        ''' </summary>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' One section of GI009999Content: a DisplayName string, four Field values and a
    ''' ServiceCommands object. No constructor is declared, so the implicit parameterless one
    ''' exists, and XmlSerializer needs it to create instances. Adding only a parameterized
    ''' constructor would stop deserialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class GI009999ValuesForUpdate
        
        ''' <summary>
        ''' DisplayName is the only member stored as a plain String. Every other value in this
        ''' section goes through the Field type.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Selected, FieldName, Name and Value are each held independently. Nothing in this class
        ''' ties one of them to another or checks that they match.
        ''' </summary>
        Private selectedField As Field
        
        Private fieldNameField As Field
        
        Private nameField As Field
        
        Private valueField As Field
        
        Private serviceCommandsField As GI009999ValuesForUpdateServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Selected() As Field
            Get
                Return Me.selectedField
            End Get
            Set
                Me.selectedField = value
            End Set
        End Property
        
        Public Property FieldName() As Field
            Get
                Return Me.fieldNameField
            End Get
            Set
                Me.fieldNameField = value
            End Set
        End Property
        
        Public Property Name() As Field
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A property named Value whose type is Field. VB names are case-insensitive, so inside
        ''' this Set the name value means the implicit parameter, not the property.
        ''' </summary>
        Public Property Value() As Field
            Get
                Return Me.valueField
            End Get
            Set
                ' Writing Me.Value = value here would call this same setter again and recurse
                ' until the stack overflows. The assignment must target the private field.
                Me.valueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Starts as Nothing like every other member. Given sv As New GI009999ValuesForUpdate(),
        ''' the statement sv.ServiceCommands.DeleteRow = d throws NullReferenceException until
        ''' sv.ServiceCommands has been set to a new GI009999ValuesForUpdateServiceCommands.
        ''' </summary>
        Public Property ServiceCommands() As GI009999ValuesForUpdateServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The command holder for GI009999EnterKeys. It has the same NewRow, RowNumber, DeleteRow and
    ''' DialogAnswer members as the ValuesForUpdate one but is a separate type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class GI009999EnterKeysServiceCommands
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Another GI009999Content section: a DisplayName, three Field values named FieldName, Key and
    ''' Value, and its own ServiceCommands object. Unlike GI009999ValuesForUpdate, it has no
    ''' Selected or Name member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class GI009999EnterKeys
        
        Private displayNameField As String
        
        Private fieldNameField As Field
        
        ''' <summary>
        ''' The property this field backs is named Key but declared as Field. It is a different
        ''' member from the Key-typed KeyCustomerID found in GI009999ResultServiceCommands.
        ''' </summary>
        Private keyField As Field
        
        Private valueField As Field
        
        Private serviceCommandsField As GI009999EnterKeysServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property FieldName() As Field
            Get
                Return Me.fieldNameField
            End Get
            Set
                Me.fieldNameField = value
            End Set
        End Property
        
        Public Property Key() As Field
            Get
                Return Me.keyField
            End Get
            Set
                Me.keyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The same name-and-parameter rule as in GI009999ValuesForUpdate.Value applies here:
        ''' inside the Set block, value means the incoming argument, so the store must go to
        ''' valueField.
        ''' </summary>
        Public Property Value() As Field
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed as GI009999EnterKeysServiceCommands. Assigning the ValuesForUpdate command type
        ''' here fails at compile time, even though the members look alike.
        ''' </summary>
        Public Property ServiceCommands() As GI009999EnterKeysServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Adds a Key-typed KeyCustomerID ahead of the four command members shared with the other
    ''' GI009999 command holders, giving five members in all.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class GI009999ResultServiceCommands
        
        ''' <summary>
        ''' Holds a Key object, separate from the Field stored in GI009999Result.CustomerID. Setting
        ''' one leaves the other as it was.
        ''' </summary>
        Private keyCustomerIDField As Key
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' Declared before NewRow, RowNumber, DeleteRow and DialogAnswer, matching the field order
        ''' above. The accessors do not depend on each other, so reading or setting them in any
        ''' order gives the same state.
        ''' </summary>
        Public Property KeyCustomerID() As Key
            Get
                Return Me.keyCustomerIDField
            End Get
            Set
                Me.keyCustomerIDField = value
            End Set
        End Property
        
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The result section of GI009999Content: a DisplayName, nine Field values and a
    ''' ServiceCommands object. All values are stored as received or assigned. CreditLimit,
    ''' ARBalancesCurrentBal and the rest are Field references, so no number or status is parsed or
    ''' checked by this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class GI009999Result
        
        Private displayNameField As String
        
        Private selectedField As Field
        
        ''' <summary>
        ''' Field-typed. Given a GI009999Result r, r.RowNumber and r.ServiceCommands.RowNumber are
        ''' two unrelated members with different types, and setting one does not affect the other.
        ''' </summary>
        Private rowNumberField As Field
        
        Private customerIDField As Field
        
        Private customerNameField As Field
        
        Private creditLimitField As Field
        
        Private statusField As Field
        
        Private accountRefField As Field
        
        Private customerClassField As Field
        
        Private aRBalancesCurrentBalField As Field
        
        Private serviceCommandsField As GI009999ResultServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Selected() As Field
            Get
                Return Me.selectedField
            End Get
            Set
                Me.selectedField = value
            End Set
        End Property
        
        Public Property RowNumber() As Field
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' A Field here, unlike the Value-typed CustomerID of GI009999PrimaryKey. Data moved
        ''' between the two classes has to go through those member types rather than one shared
        ''' object type.
        ''' </summary>
        Public Property CustomerID() As Field
            Get
                Return Me.customerIDField
            End Get
            Set
                Me.customerIDField = value
            End Set
        End Property
        
        Public Property CustomerName() As Field
            Get
                Return Me.customerNameField
            End Get
            Set
                Me.customerNameField = value
            End Set
        End Property
        
        Public Property CreditLimit() As Field
            Get
                Return Me.creditLimitField
            End Get
            Set
                Me.creditLimitField = value
            End Set
        End Property
        
        Public Property Status() As Field
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property AccountRef() As Field
            Get
                Return Me.accountRefField
            End Get
            Set
                Me.accountRefField = value
            End Set
        End Property
        
        Public Property CustomerClass() As Field
            Get
                Return Me.customerClassField
            End Get
            Set
                Me.customerClassField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name comes from the property name, ARBalancesCurrentBal. The field's
        ''' lower-case first letter, aRBalancesCurrentBalField, has no effect on the XML.
        ''' </summary>
        Public Property ARBalancesCurrentBal() As Field
            Get
                Return Me.aRBalancesCurrentBalField
            End Get
            Set
                Me.aRBalancesCurrentBalField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Nothing until assigned. Create a GI009999ResultServiceCommands first, then set its
        ''' KeyCustomerID or other commands through this property.
        ''' </summary>
        Public Property ServiceCommands() As GI009999ResultServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Four Action members, each stored on its own. An unset action is Nothing and is left out of
    ''' the serialized output, so only assigned actions are sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class GI009999Actions
        
        Private cancelField As Action
        
        Private insertField As Action
        
        Private editDetailField As Action
        
        Private actionsMenuField As Action
        
        Public Property Cancel() As Action
            Get
                Return Me.cancelField
            End Get
            Set
                Me.cancelField = value
            End Set
        End Property
        
        Public Property Insert() As Action
            Get
                Return Me.insertField
            End Get
            Set
                Me.insertField = value
            End Set
        End Property
        
        Public Property EditDetail() As Action
            Get
                Return Me.editDetailField
            End Get
            Set
                Me.editDetailField = value
            End Set
        End Property
        
        Public Property ActionsMenu() As Action
            Get
                Return Me.actionsMenuField
            End Get
            Set
                Me.actionsMenuField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The root object for GI009999. It holds one Actions object and three sections, all starting
    ''' as Nothing. A typical build order is: create the content, assign a new GI009999Result to
    ''' Result, then set Result.CustomerID. Reversing the last two steps throws
    ''' NullReferenceException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class GI009999Content
        
        Private actionsField As GI009999Actions
        
        Private resultField As GI009999Result
        
        Private enterKeysField As GI009999EnterKeys
        
        Private valuesForUpdateField As GI009999ValuesForUpdate
        
        Public Property Actions() As GI009999Actions
            Get
                Return Me.actionsField
            End Get
            Set
                Me.actionsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds exactly one GI009999Result reference. This class has no collection, so each
        ''' content object carries at most one result section.
        ''' </summary>
        Public Property Result() As GI009999Result
            Get
                Return Me.resultField
            End Get
            Set
                Me.resultField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Independent of Result. Assigning EnterKeys leaves Result and ValuesForUpdate untouched,
        ''' and any of them may stay Nothing.
        ''' </summary>
        Public Property EnterKeys() As GI009999EnterKeys
            Get
                Return Me.enterKeysField
            End Get
            Set
                Me.enterKeysField = value
            End Set
        End Property
        
        Public Property ValuesForUpdate() As GI009999ValuesForUpdate
            Get
                Return Me.valuesForUpdateField
            End Get
            Set
                Me.valuesForUpdateField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Carries an outcome for AR402000 as two members, a Boolean Processed and a String Error. This
    ''' class sets neither from the other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR402000ImportResult
        
        ''' <summary>
        ''' A Boolean is a value type, so it defaults to False and XmlSerializer always writes it.
        ''' If the incoming XML has no Processed element, the property reads False, which looks the
        ''' same as an explicit False.
        ''' </summary>
        Private processedField As Boolean
        
        ''' <summary>
        ''' Stays Nothing when no Error element arrives. Callers reading it should allow for Nothing
        ''' as well as for an empty string.
        ''' </summary>
        Private errorField As String
        
        Public Property Processed() As Boolean
            Get
                Return Me.processedField
            End Get
            Set
                Me.processedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the VB keyword Error. The property and its XML element are still
        ''' named Error.
        ''' </summary>
        Public Property [Error]() As String
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The command holder for AR402000Documents, with six members. Compared with the GI009999
    ''' holders, it adds KeyReferenceNbr, typed Key, first and Attachment last.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR402000DocumentsServiceCommands
        
        Private keyReferenceNbrField As Key
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' The Attachment type is used only on the AR402000 command holders in this file. Like the
        ''' other members, it is omitted from output while Nothing.
        ''' </summary>
        Private attachmentField As Attachment
        
        Public Property KeyReferenceNbr() As Key
            Get
                Return Me.keyReferenceNbrField
            End Get
            Set
                Me.keyReferenceNbrField = value
            End Set
        End Property
        
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The document section of AR402000Content: a DisplayName, twenty-one Field values and a
    ''' ServiceCommands object. The currency-prefixed members and their plain counterparts, such as
    ''' CurrencyBalance and Balance, are stored apart. Nothing here converts, totals or compares
    ''' amounts, so each must be set or read on its own.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR402000Documents
        
        Private displayNameField As String
        
        Private customerField As Field
        
        Private typeDisplayDocTypeField As Field
        
        ''' <summary>
        ''' A Field reference, not the Key-typed KeyReferenceNbr in
        ''' AR402000DocumentsServiceCommands. Both can exist on the same document object with
        ''' different contents.
        ''' </summary>
        Private referenceNbrField As Field
        
        Private postPeriodField As Field
        
        Private dateField As Field
        
        Private dueDateField As Field
        
        Private statusField As Field
        
        Private currencyField As Field
        
        Private currencyOriginAmountField As Field
        
        Private currencyPeriodBegBalanceField As Field
        
        Private currencyBalanceField As Field
        
        Private currencyCashDiscountTakenField As Field
        
        Private originAmountField As Field
        
        Private periodBegBalanceField As Field
        
        Private balanceField As Field
        
        Private cashDiscountTakenField As Field
        
        Private rGOLAmountField As Field
        
        Private paymentMethodField As Field
        
        Private customerInvoiceNbrPaymentNbrField As Field
        
        Private descriptionField As Field
        
        Private noteTextField As Field
        
        Private serviceCommandsField As AR402000DocumentsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Customer() As Field
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        Public Property TypeDisplayDocType() As Field
            Get
                Return Me.typeDisplayDocTypeField
            End Get
            Set
                Me.typeDisplayDocTypeField = value
            End Set
        End Property
        
        Public Property ReferenceNbr() As Field
            Get
                Return Me.referenceNbrField
            End Get
            Set
                Me.referenceNbrField = value
            End Set
        End Property
        
        Public Property PostPeriod() As Field
            Get
                Return Me.postPeriodField
            End Get
            Set
                Me.postPeriodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets escape the VB keyword Date. The property and its element are named Date,
        ''' and the member is a Field, not a System.DateTime, so no date parsing happens here.
        ''' </summary>
        Public Property [Date]() As Field
            Get
                Return Me.dateField
            End Get
            Set
                Me.dateField = value
            End Set
        End Property
        
        Public Property DueDate() As Field
            Get
                Return Me.dueDateField
            End Get
            Set
                Me.dueDateField = value
            End Set
        End Property
        
        Public Property Status() As Field
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        Public Property Currency() As Field
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting CurrencyOriginAmount leaves OriginAmount as it was, and the reverse holds too,
        ''' because each property writes only its own backing field.
        ''' </summary>
        Public Property CurrencyOriginAmount() As Field
            Get
                Return Me.currencyOriginAmountField
            End Get
            Set
                Me.currencyOriginAmountField = value
            End Set
        End Property
        
        Public Property CurrencyPeriodBegBalance() As Field
            Get
                Return Me.currencyPeriodBegBalanceField
            End Get
            Set
                Me.currencyPeriodBegBalanceField = value
            End Set
        End Property
        
        Public Property CurrencyBalance() As Field
            Get
                Return Me.currencyBalanceField
            End Get
            Set
                Me.currencyBalanceField = value
            End Set
        End Property
        
        Public Property CurrencyCashDiscountTaken() As Field
            Get
                Return Me.currencyCashDiscountTakenField
            End Get
            Set
                Me.currencyCashDiscountTakenField = value
            End Set
        End Property
        
        Public Property OriginAmount() As Field
            Get
                Return Me.originAmountField
            End Get
            Set
                Me.originAmountField = value
            End Set
        End Property
        
        Public Property PeriodBegBalance() As Field
            Get
                Return Me.periodBegBalanceField
            End Get
            Set
                Me.periodBegBalanceField = value
            End Set
        End Property
        
        Public Property Balance() As Field
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        Public Property CashDiscountTaken() As Field
            Get
                Return Me.cashDiscountTakenField
            End Get
            Set
                Me.cashDiscountTakenField = value
            End Set
        End Property
        
        Public Property RGOLAmount() As Field
            Get
                Return Me.rGOLAmountField
            End Get
            Set
                Me.rGOLAmountField = value
            End Set
        End Property
        
        Public Property PaymentMethod() As Field
            Get
                Return Me.paymentMethodField
            End Get
            Set
                Me.paymentMethodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' One Field member under one combined name, with a single backing field. It serializes as
        ''' a single CustomerInvoiceNbrPaymentNbr element.
        ''' </summary>
        Public Property CustomerInvoiceNbrPaymentNbr() As Field
            Get
                Return Me.customerInvoiceNbrPaymentNbrField
            End Get
            Set
                Me.customerInvoiceNbrPaymentNbrField = value
            End Set
        End Property
        
        Public Property Description() As Field
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property NoteText() As Field
            Get
                Return Me.noteTextField
            End Get
            Set
                Me.noteTextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed AR402000DocumentsServiceCommands. This is the only place in the document section
        ''' where KeyReferenceNbr or Attachment can be attached.
        ''' </summary>
        Public Property ServiceCommands() As AR402000DocumentsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The command holder for AR402000Selection, with nine members: six EveryValue members, then
    ''' DeleteRow, DialogAnswer and Attachment. Unlike every other command holder here, it has no
    ''' NewRow or RowNumber, so those commands cannot be set on the selection section.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR402000SelectionServiceCommands
        
        ''' <summary>
        ''' EveryBranch and the five EveryValue members after it each store their own reference.
        ''' Setting one does not set or clear the others.
        ''' </summary>
        Private everyBranchField As EveryValue
        
        Private everyCustomerField As EveryValue
        
        Private everyPeriodField As EveryValue
        
        Private everyCurrencyField As EveryValue
        
        Private everyARAccountField As EveryValue
        
        Private everyARSubaccountField As EveryValue
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        Public Property EveryBranch() As EveryValue
            Get
                Return Me.everyBranchField
            End Get
            Set
                Me.everyBranchField = value
            End Set
        End Property
        
        Public Property EveryCustomer() As EveryValue
            Get
                Return Me.everyCustomerField
            End Get
            Set
                Me.everyCustomerField = value
            End Set
        End Property
        
        Public Property EveryPeriod() As EveryValue
            Get
                Return Me.everyPeriodField
            End Get
            Set
                Me.everyPeriodField = value
            End Set
        End Property
        
        Public Property EveryCurrency() As EveryValue
            Get
                Return Me.everyCurrencyField
            End Get
            Set
                Me.everyCurrencyField = value
            End Set
        End Property
        
        Public Property EveryARAccount() As EveryValue
            Get
                Return Me.everyARAccountField
            End Get
            Set
                Me.everyARAccountField = value
            End Set
        End Property
        
        Public Property EveryARSubaccount() As EveryValue
            Get
                Return Me.everyARSubaccountField
            End Get
            Set
                Me.everyARSubaccountField = value
            End Set
        End Property
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The selection section of AR402000Content: a DisplayName, eighteen Field values and a
    ''' ServiceCommands object. Members like ShowAllDocuments and IncludeChildAccounts are Field
    ''' references, not Booleans, so the .NET type system does not restrict the values that can be
    ''' placed in them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR402000Selection
        
        Private displayNameField As String
        
        Private branchField As Field
        
        Private customerField As Field
        
        Private periodField As Field
        
        Private currencyField As Field
        
        Private aRAccountField As Field
        
        Private aRSubaccountField As Field
        
        Private showAllDocumentsField As Field
        
        Private includeUnreleasedDocumentsField As Field
        
        Private byFinancialPeriodField As Field
        
        Private balanceByDocumentsField As Field
        
        ''' <summary>
        ''' CurrentBalance is held separately from BalanceByDocuments and BalanceDiscrepancy. The
        ''' class computes none of them, and each property returns exactly what was assigned or
        ''' deserialized.
        ''' </summary>
        Private currentBalanceField As Field
        
        Private prepaymentsBalanceField As Field
        
        Private balanceDiscrepancyField As Field
        
        Private balanceByDocumentsCurrencyField As Field
        
        Private currentBalanceCurrencyField As Field
        
        Private prepaymentsBalanceCurrencyField As Field
        
        Private balanceDiscrepancyCurrencyField As Field
        
        Private includeChildAccountsField As Field
        
        Private serviceCommandsField As AR402000SelectionServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Branch() As Field
            Get
                Return Me.branchField
            End Get
            Set
                Me.branchField = value
            End Set
        End Property
        
        Public Property Customer() As Field
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        Public Property Period() As Field
            Get
                Return Me.periodField
            End Get
            Set
                Me.periodField = value
            End Set
        End Property
        
        Public Property Currency() As Field
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
            End Set
        End Property
        
        Public Property ARAccount() As Field
            Get
                Return Me.aRAccountField
            End Get
            Set
                Me.aRAccountField = value
            End Set
        End Property
        
        Public Property ARSubaccount() As Field
            Get
                Return Me.aRSubaccountField
            End Get
            Set
                Me.aRSubaccountField = value
            End Set
        End Property
        
        Public Property ShowAllDocuments() As Field
            Get
                Return Me.showAllDocumentsField
            End Get
            Set
                Me.showAllDocumentsField = value
            End Set
        End Property
        
        Public Property IncludeUnreleasedDocuments() As Field
            Get
                Return Me.includeUnreleasedDocumentsField
            End Get
            Set
                Me.includeUnreleasedDocumentsField = value
            End Set
        End Property
        
        Public Property ByFinancialPeriod() As Field
            Get
                Return Me.byFinancialPeriodField
            End Get
            Set
                Me.byFinancialPeriodField = value
            End Set
        End Property
        
        Public Property BalanceByDocuments() As Field
            Get
                Return Me.balanceByDocumentsField
            End Get
            Set
                Me.balanceByDocumentsField = value
            End Set
        End Property
        
        Public Property CurrentBalance() As Field
            Get
                Return Me.currentBalanceField
            End Get
            Set
                Me.currentBalanceField = value
            End Set
        End Property
        
        Public Property PrepaymentsBalance() As Field
            Get
                Return Me.prepaymentsBalanceField
            End Get
            Set
                Me.prepaymentsBalanceField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No code here subtracts one balance from another. If BalanceByDocuments and
        ''' CurrentBalance are assigned, BalanceDiscrepancy still returns Nothing until it is set
        ''' itself.
        ''' </summary>
        Public Property BalanceDiscrepancy() As Field
            Get
                Return Me.balanceDiscrepancyField
            End Get
            Set
                Me.balanceDiscrepancyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The four members ending in Currency are separate from the four balances above. Each
        ''' pair, such as BalanceByDocuments and BalanceByDocumentsCurrency, uses two independent
        ''' fields.
        ''' </summary>
        Public Property BalanceByDocumentsCurrency() As Field
            Get
                Return Me.balanceByDocumentsCurrencyField
            End Get
            Set
                Me.balanceByDocumentsCurrencyField = value
            End Set
        End Property
        
        Public Property CurrentBalanceCurrency() As Field
            Get
                Return Me.currentBalanceCurrencyField
            End Get
            Set
                Me.currentBalanceCurrencyField = value
            End Set
        End Property
        
        Public Property PrepaymentsBalanceCurrency() As Field
            Get
                Return Me.prepaymentsBalanceCurrencyField
            End Get
            Set
                Me.prepaymentsBalanceCurrencyField = value
            End Set
        End Property
        
        Public Property BalanceDiscrepancyCurrency() As Field
            Get
                Return Me.balanceDiscrepancyCurrencyField
            End Get
            Set
                Me.balanceDiscrepancyCurrencyField = value
            End Set
        End Property
        
        Public Property IncludeChildAccounts() As Field
            Get
                Return Me.includeChildAccountsField
            End Get
            Set
                Me.includeChildAccountsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Typed AR402000SelectionServiceCommands. It cannot take the documents command holder,
        ''' even though both include DeleteRow, DialogAnswer and Attachment.
        ''' </summary>
        Public Property ServiceCommands() As AR402000SelectionServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Twenty Action members for AR402000. Eight names come in pairs that differ only by an
    ''' Actionsfolder or Reportsfolder suffix, such as CreateInvoice and CreateInvoiceActionsfolder.
    ''' Each name has its own field and element, so the members of a pair are set and sent
    ''' independently.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR402000Actions
        
        Private cancelField As Action
        
        Private viewDocumentField As Action
        
        Private previousPeriodField As Action
        
        Private nextPeriodField As Action
        
        Private createInvoiceActionsfolderField As Action
        
        Private createPaymentActionsfolderField As Action
        
        Private payDocumentActionsfolderField As Action
        
        Private createInvoiceField As Action
        
        Private createPaymentField As Action
        
        Private payDocumentField As Action
        
        Private aRBalanceByCustomerReportReportsfolderField As Action
        
        Private customerHistoryReportReportsfolderField As Action
        
        Private aRAgedPastDueReportReportsfolderField As Action
        
        Private aRAgedOutstandingReportReportsfolderField As Action
        
        Private aRRegisterReportReportsfolderField As Action
        
        Private aRBalanceByCustomerReportField As Action
        
        Private customerHistoryReportField As Action
        
        Private aRAgedPastDueReportField As Action
        
        Private aRAgedOutstandingReportField As Action
        
        Private aRRegisterReportField As Action
        
        Public Property Cancel() As Action
            Get
                Return Me.cancelField
            End Get
            Set
                Me.cancelField = value
            End Set
        End Property
        
        Public Property ViewDocument() As Action
            Get
                Return Me.viewDocumentField
            End Get
            Set
                Me.viewDocumentField = value
            End Set
        End Property
        
        Public Property PreviousPeriod() As Action
            Get
                Return Me.previousPeriodField
            End Get
            Set
                Me.previousPeriodField = value
            End Set
        End Property
        
        Public Property NextPeriod() As Action
            Get
                Return Me.nextPeriodField
            End Get
            Set
                Me.nextPeriodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Separate from CreateInvoice. Assigning an Action here does not fill CreateInvoice, and
        ''' either one may be Nothing while the other is set.
        ''' </summary>
        Public Property CreateInvoiceActionsfolder() As Action
            Get
                Return Me.createInvoiceActionsfolderField
            End Get
            Set
                Me.createInvoiceActionsfolderField = value
            End Set
        End Property
        
        Public Property CreatePaymentActionsfolder() As Action
            Get
                Return Me.createPaymentActionsfolderField
            End Get
            Set
                Me.createPaymentActionsfolderField = value
            End Set
        End Property
        
        Public Property PayDocumentActionsfolder() As Action
            Get
                Return Me.payDocumentActionsfolderField
            End Get
            Set
                Me.payDocumentActionsfolderField = value
            End Set
        End Property
        
        Public Property CreateInvoice() As Action
            Get
                Return Me.createInvoiceField
            End Get
            Set
                Me.createInvoiceField = value
            End Set
        End Property
        
        Public Property CreatePayment() As Action
            Get
                Return Me.createPaymentField
            End Get
            Set
                Me.createPaymentField = value
            End Set
        End Property
        
        Public Property PayDocument() As Action
            Get
                Return Me.payDocumentField
            End Get
            Set
                Me.payDocumentField = value
            End Set
        End Property
        
        ''' <summary>
        ''' First of five Reportsfolder members. Its partner ARBalanceByCustomerReport is declared
        ''' further down with its own backing field.
        ''' </summary>
        Public Property ARBalanceByCustomerReportReportsfolder() As Action
            Get
                Return Me.aRBalanceByCustomerReportReportsfolderField
            End Get
            Set
                Me.aRBalanceByCustomerReportReportsfolderField = value
            End Set
        End Property
        
        Public Property CustomerHistoryReportReportsfolder() As Action
            Get
                Return Me.customerHistoryReportReportsfolderField
            End Get
            Set
                Me.customerHistoryReportReportsfolderField = value
            End Set
        End Property
        
        Public Property ARAgedPastDueReportReportsfolder() As Action
            Get
                Return Me.aRAgedPastDueReportReportsfolderField
            End Get
            Set
                Me.aRAgedPastDueReportReportsfolderField = value
            End Set
        End Property
        
        Public Property ARAgedOutstandingReportReportsfolder() As Action
            Get
                Return Me.aRAgedOutstandingReportReportsfolderField
            End Get
            Set
                Me.aRAgedOutstandingReportReportsfolderField = value
            End Set
        End Property
        
        Public Property ARRegisterReportReportsfolder() As Action
            Get
                Return Me.aRRegisterReportReportsfolderField
            End Get
            Set
                Me.aRRegisterReportReportsfolderField = value
            End Set
        End Property
        
        Public Property ARBalanceByCustomerReport() As Action
            Get
                Return Me.aRBalanceByCustomerReportField
            End Get
            Set
                Me.aRBalanceByCustomerReportField = value
            End Set
        End Property
        
        Public Property CustomerHistoryReport() As Action
            Get
                Return Me.customerHistoryReportField
            End Get
            Set
                Me.customerHistoryReportField = value
            End Set
        End Property
        
        Public Property ARAgedPastDueReport() As Action
            Get
                Return Me.aRAgedPastDueReportField
            End Get
            Set
                Me.aRAgedPastDueReportField = value
            End Set
        End Property
        
        Public Property ARAgedOutstandingReport() As Action
            Get
                Return Me.aRAgedOutstandingReportField
            End Get
            Set
                Me.aRAgedOutstandingReportField = value
            End Set
        End Property
        
        Public Property ARRegisterReport() As Action
            Get
                Return Me.aRRegisterReportField
            End Get
            Set
                Me.aRRegisterReportField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The root object for AR402000, with three members: Actions, Selection and Documents. Each
    ''' must be given a new object of its own type before its members are set. For example, assign
    ''' New AR402000Selection to Selection before writing Selection.Customer, or that write throws
    ''' NullReferenceException.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR402000Content
        
        Private actionsField As AR402000Actions
        
        Private selectionField As AR402000Selection
        
        Private documentsField As AR402000Documents
        
        Public Property Actions() As AR402000Actions
            Get
                Return Me.actionsField
            End Get
            Set
                Me.actionsField = value
            End Set
        End Property
        
        Public Property Selection() As AR402000Selection
            Get
                Return Me.selectionField
            End Get
            Set
                Me.selectionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Holds a single AR402000Documents reference, not a list, so one content object carries at
        ''' most one document section.
        ''' </summary>
        Public Property Documents() As AR402000Documents
            Get
                Return Me.documentsField
            End Get
            Set
                Me.documentsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The same two members as AR402000ImportResult, with the same False default for Processed. It
    ''' is still a separate type, so code handling both results needs a separate path for each.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR401000ImportResult
        
        Private processedField As Boolean
        
        Private errorField As String
        
        Public Property Processed() As Boolean
            Get
                Return Me.processedField
            End Get
            Set
                Me.processedField = value
            End Set
        End Property
        
        Public Property [Error]() As String
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The same five members, in the same order, as GI009999ResultServiceCommands, including a
    ''' Key-typed KeyCustomerID. The two types cannot be assigned to each other.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR401000CustomersServiceCommands
        
        Private keyCustomerIDField As Key
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Public Property KeyCustomerID() As Key
            Get
                Return Me.keyCustomerIDField
            End Get
            Set
                Me.keyCustomerIDField = value
            End Set
        End Property
        
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last member of this class, and like the others it is omitted from output while
        ''' Nothing. Setting it to a new Answer is the only way this holder carries a DialogAnswer
        ''' element.
        ''' </summary>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
End Namespace

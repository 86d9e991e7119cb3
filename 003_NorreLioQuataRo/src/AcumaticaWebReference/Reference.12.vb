Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303010BillingInfoContactInformationSameAsMain
        
        ''' <summary>
        ''' DisplayName is the only plain String in this class; its companions are typed objects.
        ''' XmlSerializer writes it as a child element named DisplayName and leaves it out when it
        ''' is Nothing, so an instance read from XML without that element keeps Nothing here.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' SameAsMain is held as a Field object rather than a Boolean, so whatever flag it carries
        ''' lives inside Field. This class never creates one, so code reading it must allow for it
        ''' not having been assigned.
        ''' </summary>
        Private sameAsMainField As Field
        
        ''' <summary>
        ''' Command members for this section sit in a separate object, so they nest as their own
        ''' element under the section instead of mixing with its data members. It starts as Nothing,
        ''' and no code here creates it.
        ''' </summary>
        Private serviceCommandsField As AR303010BillingInfoContactInformationSameAsMainServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                ' Backing fields such as displayNameField are what SerializableAttribute-based
                ' serializers store, while XmlSerializer works through the public properties.
                ' Renaming a private field affects the former, and renaming a property changes the
                ' XML element name for the latter.
                Return Me.displayNameField
            End Get
            Set
                ' Like every setter in this file, this one stores the incoming value as given,
                ' Nothing included, with no validation, conversion or change notification, so the
                ' last assignment simply wins.
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SameAsMain() As Field
            Get
                ' DebuggerStepThrough on each class makes the debugger step over accessors like
                ' this one, rather than into them, when stepping through calling code.
                Return Me.sameAsMainField
            End Get
            Set
                Me.sameAsMainField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303010BillingInfoContactInformationSameAsMainServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303010PaymentMethodSelectionServiceCommands
        
        ''' <summary>
        ''' Command set for the payment-method selection section, reached through
        ''' AR303010PaymentMethodSelection.ServiceCommands. ParameterBAccountID is the only
        ''' Parameter-typed member among these classes. Changing any member's declared type changes
        ''' the XML shape that XmlSerializer expects and produces.
        ''' </summary>
        Private parameterBAccountIDField As Parameter
        
        ''' <summary>
        ''' KeyCustomer and KeyCardNumber both use the Key type but have separate backing fields, so
        ''' setting one has no effect on the other, and either may be left unset.
        ''' </summary>
        Private keyCustomerField As Key
        
        ''' <summary>
        ''' EveryCustomer is the only EveryValue member among the classes here. It is independent of
        ''' KeyCustomer, and this class does not prevent both from being set on the same instance.
        ''' </summary>
        Private everyCustomerField As EveryValue
        
        Private keyCardNumberField As Key
        
        ''' <summary>
        ''' Eleven Filter-prefixed members start here, from FilterAddressLine1 through FilterStatus,
        ''' each its own Field. They share a type but no storage, any subset may be assigned, and
        ''' none is checked against another.
        ''' </summary>
        Private filterAddressLine1Field As Field
        
        Private filterAddressLine2Field As Field
        
        Private filterPostalCodeField As Field
        
        Private filterPhone1Field As Field
        
        Private filterCityField As Field
        
        Private filterCountryField As Field
        
        ''' <summary>
        ''' FilterTaxRegistrationID and FilterCurrencyID are Field objects like their neighbours, so
        ''' no identifier or currency-code format is checked at this level. Their contents reach
        ''' serialization unchanged.
        ''' </summary>
        Private filterTaxRegistrationIDField As Field
        
        Private filterCurrencyIDField As Field
        
        Private filterAttentionField As Field
        
        Private filterCustomerClassField As Field
        
        Private filterStatusField As Field
        
        ''' <summary>
        ''' DeleteRow, DialogAnswer and Attachment close this command set, the same three members
        ''' that make up AR303000SpecifyNewIDServiceCommands and AR303000AddDonorServiceCommands.
        ''' Unlike the row-based command sets further down, this one has Attachment and no NewRow or
        ''' RowNumber.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' The property below shares its name with its type, Attachment. VB reads an As clause as a
        ''' type name, so the declaration compiles, but inside this class a bare Attachment in an
        ''' expression refers to the property.
        ''' </summary>
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property ParameterBAccountID() As Parameter
            Get
                Return Me.parameterBAccountIDField
            End Get
            Set
                Me.parameterBAccountIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyCustomer() As Key
            Get
                Return Me.keyCustomerField
            End Get
            Set
                Me.keyCustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EveryCustomer() As EveryValue
            Get
                Return Me.everyCustomerField
            End Get
            Set
                Me.everyCustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyCardNumber() As Key
            Get
                Return Me.keyCardNumberField
            End Get
            Set
                Me.keyCardNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterAddressLine1() As Field
            Get
                Return Me.filterAddressLine1Field
            End Get
            Set
                Me.filterAddressLine1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterAddressLine2() As Field
            Get
                Return Me.filterAddressLine2Field
            End Get
            Set
                Me.filterAddressLine2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterPostalCode() As Field
            Get
                Return Me.filterPostalCodeField
            End Get
            Set
                Me.filterPostalCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterPhone1() As Field
            Get
                Return Me.filterPhone1Field
            End Get
            Set
                Me.filterPhone1Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterCity() As Field
            Get
                Return Me.filterCityField
            End Get
            Set
                Me.filterCityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterCountry() As Field
            Get
                Return Me.filterCountryField
            End Get
            Set
                Me.filterCountryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterTaxRegistrationID() As Field
            Get
                Return Me.filterTaxRegistrationIDField
            End Get
            Set
                Me.filterTaxRegistrationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterCurrencyID() As Field
            Get
                Return Me.filterCurrencyIDField
            End Get
            Set
                Me.filterCurrencyIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterAttention() As Field
            Get
                Return Me.filterAttentionField
            End Get
            Set
                Me.filterAttentionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterCustomerClass() As Field
            Get
                Return Me.filterCustomerClassField
            End Get
            Set
                Me.filterCustomerClassField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FilterStatus() As Field
            Get
                Return Me.filterStatusField
            End Get
            Set
                Me.filterStatusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303010PaymentMethodSelection
        
        ''' <summary>
        ''' DisplayName is again a plain String, while the eleven data members after it are all
        ''' Field objects. None is initialised, so each holds its type's default until a caller or
        ''' the deserializer assigns it.
        ''' </summary>
        Private displayNameField As String
        
        Private customerField As Field
        
        Private paymentMethodField As Field
        
        ''' <summary>
        ''' HasBillingInfo and Active are Field objects, not Booleans. Any true or false value they
        ''' carry sits inside Field, and this class neither reads nor enforces it.
        ''' </summary>
        Private hasBillingInfoField As Field
        
        Private activeField As Field
        
        ''' <summary>
        ''' ProcCenterID, CustomerProfileID and CashAccount are independent Fields. Nothing here
        ''' requires one before another, so they can be assigned in any order.
        ''' </summary>
        Private procCenterIDField As Field
        
        Private customerProfileIDField As Field
        
        Private cashAccountField As Field
        
        Private cardAccountNoField As Field
        
        ''' <summary>
        ''' ExpirationDate is a Field, not a Date, so no date parsing, calendar check or range test
        ''' happens in this class.
        ''' </summary>
        Private expirationDateField As Field
        
        ''' <summary>
        ''' CardNumber and CardAccountNo are separate Fields with no link between them; setting one
        ''' neither fills nor clears the other.
        ''' </summary>
        Private cardNumberField As Field
        
        Private noteTextField As Field
        
        ''' <summary>
        ''' Pairs with AR303010PaymentMethodSelectionServiceCommands above. A section's data members
        ''' and its command members are split across these two classes and joined only through this
        ''' property.
        ''' </summary>
        Private serviceCommandsField As AR303010PaymentMethodSelectionServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Customer() As Field
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentMethod() As Field
            Get
                Return Me.paymentMethodField
            End Get
            Set
                Me.paymentMethodField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property HasBillingInfo() As Field
            Get
                Return Me.hasBillingInfoField
            End Get
            Set
                Me.hasBillingInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Active() As Field
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ProcCenterID() As Field
            Get
                Return Me.procCenterIDField
            End Get
            Set
                Me.procCenterIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerProfileID() As Field
            Get
                Return Me.customerProfileIDField
            End Get
            Set
                Me.customerProfileIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CashAccount() As Field
            Get
                Return Me.cashAccountField
            End Get
            Set
                Me.cashAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardAccountNo() As Field
            Get
                Return Me.cardAccountNoField
            End Get
            Set
                Me.cardAccountNoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ExpirationDate() As Field
            Get
                Return Me.expirationDateField
            End Get
            Set
                Me.expirationDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CardNumber() As Field
            Get
                Return Me.cardNumberField
            End Get
            Set
                Me.cardNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NoteText() As Field
            Get
                Return Me.noteTextField
            End Get
            Set
                Me.noteTextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303010PaymentMethodSelectionServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303010Actions
        
        ''' <summary>
        ''' AR303010Actions gathers sixteen Action members and no logic. AR303010Content exposes the
        ''' whole set through its single Actions property, so the actions travel as one nested
        ''' block.
        ''' </summary>
        Private saveField As Action
        
        Private cancelField As Action
        
        Private insertField As Action
        
        Private deleteField As Action
        
        ''' <summary>
        ''' The three CopyPaste members differ only in name, like the rest. Each has its own backing
        ''' field, and the code does not group them or relate them to one another.
        ''' </summary>
        Private copyDocumentCopyPasteField As Action
        
        Private pasteDocumentCopyPasteField As Action
        
        Private saveTemplateCopyPasteField As Action
        
        ''' <summary>
        ''' First, Previous, Next and Last are four separate slots. Nothing in this class ties them
        ''' together or checks how many are set at once.
        ''' </summary>
        Private firstField As Action
        
        Private previousField As Action
        
        ''' <summary>
        ''' The backing field needs no escaping, but the property below is written [Next] because
        ''' Next is a VB keyword. Brackets only escape the identifier, so the serialized element is
        ''' still named Next.
        ''' </summary>
        Private nextField As Action
        
        Private lastField As Action
        
        Private viewBillAddressOnMapField As Action
        
        Private validateAddressesField As Action
        
        ''' <summary>
        ''' Property names such as CreateCCPaymentMethodHF and SyncCCPaymentMethods double as XML
        ''' element names. Renaming a property here changes the element it maps to, unless an
        ''' XmlElement attribute pins the old name.
        ''' </summary>
        Private createCCPaymentMethodHFField As Action
        
        Private syncCCPaymentMethodsField As Action
        
        Private manageCCPaymentMethodHFField As Action
        
        '''<remarks/>
        Public Property Save() As Action
            Get
                Return Me.saveField
            End Get
            Set
                Me.saveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cancel() As Action
            Get
                Return Me.cancelField
            End Get
            Set
                Me.cancelField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Insert() As Action
            Get
                Return Me.insertField
            End Get
            Set
                Me.insertField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Delete() As Action
            Get
                Return Me.deleteField
            End Get
            Set
                Me.deleteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CopyDocumentCopyPaste() As Action
            Get
                Return Me.copyDocumentCopyPasteField
            End Get
            Set
                Me.copyDocumentCopyPasteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PasteDocumentCopyPaste() As Action
            Get
                Return Me.pasteDocumentCopyPasteField
            End Get
            Set
                Me.pasteDocumentCopyPasteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SaveTemplateCopyPaste() As Action
            Get
                Return Me.saveTemplateCopyPasteField
            End Get
            Set
                Me.saveTemplateCopyPasteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property First() As Action
            Get
                Return Me.firstField
            End Get
            Set
                Me.firstField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Previous() As Action
            Get
                Return Me.previousField
            End Get
            Set
                Me.previousField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Next]() As Action
            Get
                Return Me.nextField
            End Get
            Set
                Me.nextField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Last() As Action
            Get
                Return Me.lastField
            End Get
            Set
                Me.lastField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ViewBillAddressOnMap() As Action
            Get
                Return Me.viewBillAddressOnMapField
            End Get
            Set
                Me.viewBillAddressOnMapField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValidateAddresses() As Action
            Get
                Return Me.validateAddressesField
            End Get
            Set
                Me.validateAddressesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreateCCPaymentMethodHF() As Action
            Get
                Return Me.createCCPaymentMethodHFField
            End Get
            Set
                Me.createCCPaymentMethodHFField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SyncCCPaymentMethods() As Action
            Get
                Return Me.syncCCPaymentMethodsField
            End Get
            Set
                Me.syncCCPaymentMethodsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ManageCCPaymentMethodHF() As Action
            Get
                Return Me.manageCCPaymentMethodHFField
            End Get
            Set
                Me.manageCCPaymentMethodHFField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303010Content
        
        ''' <summary>
        ''' AR303010Content is the root of one screen's data. It has eight section members, each
        ''' starting as Nothing and assigned independently, so a partly filled instance is normal
        ''' and serializes only what was set.
        ''' </summary>
        Private actionsField As AR303010Actions
        
        ''' <summary>
        ''' To reach a command such as KeyCustomer, code walks
        ''' Content.PaymentMethodSelection.ServiceCommands.KeyCustomer. Each of the first three hops
        ''' is a class shown here and may be Nothing, so skipping a check at any level raises a
        ''' NullReferenceException.
        ''' </summary>
        Private paymentMethodSelectionField As AR303010PaymentMethodSelection
        
        ''' <summary>
        ''' The contact and address sections, with and without SameAsMain in their names, are four
        ''' distinct members. Assigning one never fills another, and their contents are not
        ''' compared.
        ''' </summary>
        Private billingInfoContactInformationSameAsMainField As AR303010BillingInfoContactInformationSameAsMain
        
        Private billingInfoAddressSameAsMainField As AR303010BillingInfoAddressSameAsMain
        
        Private paymentMethodSelectionInputModeField As AR303010PaymentMethodSelectionInputMode
        
        Private paymentMethodDetailsField As AR303010PaymentMethodDetails
        
        Private billingInfoAddressField As AR303010BillingInfoAddress
        
        Private billingInfoContactInformationField As AR303010BillingInfoContactInformation
        
        '''<remarks/>
        Public Property Actions() As AR303010Actions
            Get
                Return Me.actionsField
            End Get
            Set
                Me.actionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentMethodSelection() As AR303010PaymentMethodSelection
            Get
                Return Me.paymentMethodSelectionField
            End Get
            Set
                Me.paymentMethodSelectionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BillingInfoContactInformationSameAsMain() As AR303010BillingInfoContactInformationSameAsMain
            Get
                Return Me.billingInfoContactInformationSameAsMainField
            End Get
            Set
                Me.billingInfoContactInformationSameAsMainField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BillingInfoAddressSameAsMain() As AR303010BillingInfoAddressSameAsMain
            Get
                Return Me.billingInfoAddressSameAsMainField
            End Get
            Set
                Me.billingInfoAddressSameAsMainField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentMethodSelectionInputMode() As AR303010PaymentMethodSelectionInputMode
            Get
                Return Me.paymentMethodSelectionInputModeField
            End Get
            Set
                Me.paymentMethodSelectionInputModeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentMethodDetails() As AR303010PaymentMethodDetails
            Get
                Return Me.paymentMethodDetailsField
            End Get
            Set
                Me.paymentMethodDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BillingInfoAddress() As AR303010BillingInfoAddress
            Get
                Return Me.billingInfoAddressField
            End Get
            Set
                Me.billingInfoAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BillingInfoContactInformation() As AR303010BillingInfoContactInformation
            Get
                Return Me.billingInfoContactInformationField
            End Get
            Set
                Me.billingInfoContactInformationField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000ImportResult
        
        ''' <summary>
        ''' Processed is a Boolean value type, so it is False when the XML has no Processed element,
        ''' and it is always written on serialization. A stored False cannot be told apart from a
        ''' missing element.
        ''' </summary>
        Private processedField As Boolean
        
        ''' <summary>
        ''' Processed and Error are separate members, so Processed can be False while Error is
        ''' Nothing. The outcome has to be judged from Processed itself, not from whether a message
        ''' is present.
        ''' </summary>
        Private errorField As String
        
        ''' <summary>
        ''' Keys refers to an AR303000PrimaryKey, whose only member is CustomerID, typed Value
        ''' rather than Field. It is Nothing until assigned or read from XML.
        ''' </summary>
        Private keysField As AR303000PrimaryKey
        
        '''<remarks/>
        Public Property Processed() As Boolean
            Get
                Return Me.processedField
            End Get
            Set
                Me.processedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Error]() As String
            Get
                ' Error is a VB keyword, hence [Error] in the declaration above. The XML element
                ' keeps the plain name Error, and callers write result.Error without brackets.
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Keys() As AR303000PrimaryKey
            Get
                Return Me.keysField
            End Get
            Set
                Me.keysField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000PrimaryKey
        
        ''' <summary>
        ''' CustomerID here is typed Value, whereas AR303000SpecifyNewID declares its CustomerID as
        ''' a Field. The two are distinct types on distinct classes, and no code here copies between
        ''' them.
        ''' </summary>
        Private customerIDField As Value
        
        '''<remarks/>
        Public Property CustomerID() As Value
            Get
                Return Me.customerIDField
            End Get
            Set
                Me.customerIDField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class Filter
        
        ''' <summary>
        ''' Filter bundles one condition: the Field it applies to, a FilterCondition, two Object
        ''' operands, two bracket counts and a FilterOperator. Nothing in the class checks that
        ''' these parts are consistent with one another.
        ''' </summary>
        Private fieldField As Field
        
        Private conditionField As FilterCondition
        
        ''' <summary>
        ''' Because Value is typed Object, XmlSerializer adds an xsi:type attribute so a reader can
        ''' restore the runtime type; Value = 5, for example, is written as an xsd:int. A custom
        ''' class the serializer was not told about makes serialization throw
        ''' InvalidOperationException.
        ''' </summary>
        Private valueField As Object
        
        ''' <summary>
        ''' Value2 follows the same Object rules and is independent of Value. A filter with Value =
        ''' 10 and Value2 = Nothing is stored exactly so, and the Value2 element is simply omitted.
        ''' </summary>
        Private value2Field As Object
        
        ''' <summary>
        ''' OpenBrackets is an Integer that defaults to 0, is always serialized and has no range
        ''' check, so negative values are kept as given.
        ''' </summary>
        Private openBracketsField As Integer
        
        ''' <summary>
        ''' CloseBrackets is likewise unchecked, and the counts are never compared across filters. A
        ''' list whose OpenBrackets sum to 2 and whose CloseBrackets sum to 1 is stored and
        ''' serialized without complaint.
        ''' </summary>
        Private closeBracketsField As Integer
        
        ''' <summary>
        ''' Operator is a VB keyword, which is why the property below is declared as [Operator]. The
        ''' XML element keeps the plain name Operator.
        ''' </summary>
        Private operatorField As FilterOperator
        
        '''<remarks/>
        Public Property Field() As Field
            Get
                Return Me.fieldField
            End Get
            Set
                Me.fieldField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Condition() As FilterCondition
            Get
                Return Me.conditionField
            End Get
            Set
                Me.conditionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Value() As Object
            Get
                Return Me.valueField
            End Get
            Set
                ' With Option Strict Off, assigning an Integer, Decimal or String to Value needs
                ' no cast. The Object field keeps the boxed value it was given.
                Me.valueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Value2() As Object
            Get
                Return Me.value2Field
            End Get
            Set
                Me.value2Field = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OpenBrackets() As Integer
            Get
                Return Me.openBracketsField
            End Get
            Set
                Me.openBracketsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CloseBrackets() As Integer
            Get
                Return Me.closeBracketsField
            End Get
            Set
                Me.closeBracketsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Operator]() As FilterOperator
            Get
                Return Me.operatorField
            End Get
            Set
                Me.operatorField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000SpecifyNewIDServiceCommands
        
        ''' <summary>
        ''' Command set for AR303000SpecifyNewID, holding only DeleteRow, DialogAnswer and
        ''' Attachment. It has no Key member, unlike the command sets for DonorManagement,
        ''' ChildAccounts and MailingSettingsMailings.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000SpecifyNewID
        
        ''' <summary>
        ''' AR303000SpecifyNewID carries a display name, a CustomerID Field and its command set. Its
        ''' CustomerID is separate from the Value-typed one in AR303000PrimaryKey.
        ''' </summary>
        Private displayNameField As String
        
        Private customerIDField As Field
        
        Private serviceCommandsField As AR303000SpecifyNewIDServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerID() As Field
            Get
                Return Me.customerIDField
            End Get
            Set
                Me.customerIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000SpecifyNewIDServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000DonorManagementServiceCommands
        
        ''' <summary>
        ''' Row-based command set. Besides DeleteRow and DialogAnswer it has NewRow and RowNumber, a
        ''' pattern it shares with the ChildAccounts and MailingSettings command sets, and it has no
        ''' Attachment member.
        ''' </summary>
        Private keyDonorIDField As Key
        
        ''' <summary>
        ''' NewRow and RowNumber are separate members. This class does not prevent both being set on
        ''' one instance, and it keeps no row count or index of its own.
        ''' </summary>
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        '''<remarks/>
        Public Property KeyDonorID() As Key
            Get
                Return Me.keyDonorIDField
            End Get
            Set
                Me.keyDonorIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000DonorManagement
        
        ''' <summary>
        ''' AR303000DonorManagement pairs the DonorID, Name, Donor and Default Fields with the
        ''' row-based command set above. The four Fields are independent, and none is derived from
        ''' another.
        ''' </summary>
        Private displayNameField As String
        
        Private donorIDField As Field
        
        Private nameField As Field
        
        Private donorField As Field
        
        ''' <summary>
        ''' The property below is written [Default] because Default is a VB keyword; its XML element
        ''' name stays Default. The backing field name needs no escaping.
        ''' </summary>
        Private defaultField As Field
        
        Private serviceCommandsField As AR303000DonorManagementServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DonorID() As Field
            Get
                Return Me.donorIDField
            End Get
            Set
                Me.donorIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Name() As Field
            Get
                Return Me.nameField
            End Get
            Set
                Me.nameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Donor() As Field
            Get
                Return Me.donorField
            End Get
            Set
                Me.donorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Default]() As Field
            Get
                Return Me.defaultField
            End Get
            Set
                Me.defaultField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000DonorManagementServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000AddDonorServiceCommands
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000AddDonor
        
        ''' <summary>
        ''' AR303000AddDonor shares the DisplayName and DonorID shape of the donor list but adds
        ''' DonorPct and IsDefault. It uses the three-member command set, without NewRow or
        ''' RowNumber.
        ''' </summary>
        Private displayNameField As String
        
        Private donorIDField As Field
        
        ''' <summary>
        ''' DonorPct is a Field, not a number, so no 0 to 100 range and no total across donors is
        ''' enforced here. A value of 150 inside it meets no limit in this class.
        ''' </summary>
        Private donorPctField As Field
        
        ''' <summary>
        ''' IsDefault here and Default in AR303000DonorManagement are distinct members on distinct
        ''' classes, and no code here keeps them in step.
        ''' </summary>
        Private isDefaultField As Field
        
        Private serviceCommandsField As AR303000AddDonorServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DonorID() As Field
            Get
                Return Me.donorIDField
            End Get
            Set
                Me.donorIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DonorPct() As Field
            Get
                Return Me.donorPctField
            End Get
            Set
                Me.donorPctField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property IsDefault() As Field
            Get
                Return Me.isDefaultField
            End Get
            Set
                Me.isDefaultField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000AddDonorServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000ChildAccountsServiceCommands
        
        ''' <summary>
        ''' KeyCustomer in this ChildAccounts command set is its own Key instance. It is separate
        ''' from the KeyCustomer in AR303010PaymentMethodSelectionServiceCommands, even though the
        ''' name and type match.
        ''' </summary>
        Private keyCustomerField As Key
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        '''<remarks/>
        Public Property KeyCustomer() As Key
            Get
                Return Me.keyCustomerField
            End Get
            Set
                Me.keyCustomerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000ChildAccounts
        
        ''' <summary>
        ''' Each AR303000ChildAccounts instance carries a customer identifier, a customer name, four
        ''' balance Fields and two statement settings. None of these is computed from another.
        ''' </summary>
        Private displayNameField As String
        
        Private customerField As Field
        
        Private customerNameField As Field
        
        ''' <summary>
        ''' Balance, PrepaymentsBalance, UnreleasedBalance and OpenOrdersBalance are four stored
        ''' Fields. No total, difference or sign rule is applied, so any combined figure has to be
        ''' computed outside this class.
        ''' </summary>
        Private balanceField As Field
        
        Private prepaymentsBalanceField As Field
        
        Private unreleasedBalanceField As Field
        
        Private openOrdersBalanceField As Field
        
        ''' <summary>
        ''' ConsolidateBalance and ConsolidateStatements are plain stored Fields. Despite their
        ''' names, nothing in this class adds up balances or merges statements.
        ''' </summary>
        Private consolidateBalanceField As Field
        
        Private consolidateStatementsField As Field
        
        Private statementCycleField As Field
        
        Private serviceCommandsField As AR303000ChildAccountsServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Customer() As Field
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerName() As Field
            Get
                Return Me.customerNameField
            End Get
            Set
                Me.customerNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Balance() As Field
            Get
                Return Me.balanceField
            End Get
            Set
                Me.balanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrepaymentsBalance() As Field
            Get
                Return Me.prepaymentsBalanceField
            End Get
            Set
                Me.prepaymentsBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UnreleasedBalance() As Field
            Get
                Return Me.unreleasedBalanceField
            End Get
            Set
                Me.unreleasedBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OpenOrdersBalance() As Field
            Get
                Return Me.openOrdersBalanceField
            End Get
            Set
                Me.openOrdersBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ConsolidateBalance() As Field
            Get
                Return Me.consolidateBalanceField
            End Get
            Set
                Me.consolidateBalanceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ConsolidateStatements() As Field
            Get
                Return Me.consolidateStatementsField
            End Get
            Set
                Me.consolidateStatementsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property StatementCycle() As Field
            Get
                Return Me.statementCycleField
            End Get
            Set
                Me.statementCycleField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000ChildAccountsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000MailingSettingsRecipientsServiceCommands
        
        ''' <summary>
        ''' Recipients command set with NewRow, RowNumber, DeleteRow and DialogAnswer. It is the
        ''' only row-based set here without a Key member.
        ''' </summary>
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        '''<remarks/>
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000MailingSettingsRecipients
        
        ''' <summary>
        ''' AR303000MailingSettingsRecipients holds ContactType, ContactID, Email, Format, Active
        ''' and Bcc Fields beside DisplayName. ContactID and Email are stored independently, so no
        ''' email is looked up from the contact here.
        ''' </summary>
        Private displayNameField As String
        
        Private contactTypeField As Field
        
        Private contactIDField As Field
        
        ''' <summary>
        ''' Email is a Field, so no address syntax is checked, and an empty or malformed value
        ''' passes through unchanged.
        ''' </summary>
        Private emailField As Field
        
        Private formatField As Field
        
        Private activeField As Field
        
        ''' <summary>
        ''' Bcc, like Active, is a Field rather than a Boolean, so this class supplies no True or
        ''' False default. Until assigned it holds whatever default the Field type gives.
        ''' </summary>
        Private bccField As Field
        
        Private serviceCommandsField As AR303000MailingSettingsRecipientsServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ContactType() As Field
            Get
                Return Me.contactTypeField
            End Get
            Set
                Me.contactTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ContactID() As Field
            Get
                Return Me.contactIDField
            End Get
            Set
                Me.contactIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Email() As Field
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Format() As Field
            Get
                Return Me.formatField
            End Get
            Set
                Me.formatField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Active() As Field
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Bcc() As Field
            Get
                Return Me.bccField
            End Get
            Set
                Me.bccField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000MailingSettingsRecipientsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000MailingSettingsMailingsServiceCommands
        
        ''' <summary>
        ''' Mailings command set keyed by KeyMailingID. It has the same shape as the ChildAccounts
        ''' set: one Key plus NewRow, RowNumber, DeleteRow and DialogAnswer.
        ''' </summary>
        Private keyMailingIDField As Key
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        '''<remarks/>
        Public Property KeyMailingID() As Key
            Get
                Return Me.keyMailingIDField
            End Get
            Set
                Me.keyMailingIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NewRow() As NewRow
            Get
                Return Me.newRowField
            End Get
            Set
                Me.newRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RowNumber() As RowNumber
            Get
                Return Me.rowNumberField
            End Get
            Set
                Me.rowNumberField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                Me.dialogAnswerField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Partial Public Class AR303000MailingSettingsMailings
        
        ''' <summary>
        ''' AR303000MailingSettingsMailings has nine Field members plus DisplayName and
        ''' ServiceCommands. Its Format and Active repeat names from the Recipients class but are
        ''' separate members of a separate class.
        ''' </summary>
        Private displayNameField As String
        
        Private mailingIDField As Field
        
        Private branchField As Field
        
        Private emailAccountField As Field
        
        ''' <summary>
        ''' EmailAccountEmailAddress is stored separately from EmailAccount. Setting the account
        ''' does not fill in the address, so the two can disagree if only one is assigned.
        ''' </summary>
        Private emailAccountEmailAddressField As Field
        
        Private reportField As Field
        
        Private notificationTemplateField As Field
        
        Private formatField As Field
        
        Private activeField As Field
        
        ''' <summary>
        ''' No other member in this class reads Overridden, so setting it has no local effect beyond
        ''' what is serialized.
        ''' </summary>
        Private overriddenField As Field
        
        Private serviceCommandsField As AR303000MailingSettingsMailingsServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MailingID() As Field
            Get
                Return Me.mailingIDField
            End Get
            Set
                Me.mailingIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Branch() As Field
            Get
                Return Me.branchField
            End Get
            Set
                Me.branchField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailAccount() As Field
            Get
                Return Me.emailAccountField
            End Get
            Set
                Me.emailAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailAccountEmailAddress() As Field
            Get
                Return Me.emailAccountEmailAddressField
            End Get
            Set
                Me.emailAccountEmailAddressField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Report() As Field
            Get
                Return Me.reportField
            End Get
            Set
                Me.reportField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NotificationTemplate() As Field
            Get
                Return Me.notificationTemplateField
            End Get
            Set
                Me.notificationTemplateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Format() As Field
            Get
                Return Me.formatField
            End Get
            Set
                Me.formatField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Active() As Field
            Get
                Return Me.activeField
            End Get
            Set
                Me.activeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Overridden() As Field
            Get
                Return Me.overriddenField
            End Get
            Set
                Me.overriddenField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As AR303000MailingSettingsMailingsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                ' As with every section here, the Mailings command set stays Nothing until this
                ' setter or the deserializer assigns it, and assigning Nothing later removes it
                ' from the serialized output.
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
End Namespace

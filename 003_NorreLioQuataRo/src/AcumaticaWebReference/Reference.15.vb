' Defines the data types and asynchronous result wrappers used to exchange XML messages with a web
' service through XmlSerializer and the System.Web.Services client support. AR303000Actions holds
' one Action value per named command, and AR303000Content gathers that actions object with one
' object per named section, so a single content instance can carry commands and section data
' together. ProcessResult and LoginResult hold the fields of reply messages. Each
' completed-event-args class keeps the object array from a finished call and hands back its first
' slot, typed, through Result, but only after checking for an error or a cancellation. No type
' here shares state with another, and Option Strict Off allows implicit narrowing and late binding
' in this file, although every cast in Result is written out with CType.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    ''' <summary>
    ''' Serializable lets runtime formatters store the private fields, DebuggerStepThrough makes the
    ''' debugger step over the accessors, DesignerCategory("code") keeps the editor in code view,
    ''' and XmlType places the type in the service's generic XML namespace, so XmlSerializer matches
    ''' only elements in that namespace. The class does no work of its own: each property reads or
    ''' writes one private field, and with no XmlElement attributes present, each property name is
    ''' also the XML element name.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000Actions
        
        ''' <summary>
        ''' Every backing field starts at its default until a setter or the deserializer fills it.
        ''' XmlSerializer reads and writes only through the public properties, but formatters that
        ''' honour Serializable store fields by field name, so renaming a field changes that stored
        ''' form even though the XML stays the same.
        ''' </summary>
        Private saveField As Action
        
        ''' <summary>
        ''' Each field is independent: no setter reads, clears or checks another field, so any mix
        ''' of actions can be set on one instance at the same time.
        ''' </summary>
        Private cancelField As Action
        
        Private insertField As Action
        
        Private copyDocumentEditField As Action
        
        Private pasteDocumentEditField As Action
        
        Private saveTemplateEditField As Action
        
        Private deleteField As Action
        
        Private firstField As Action
        
        Private prevField As Action
        
        Private nextField As Action
        
        Private lastField As Action
        
        Private viewContactField As Action
        
        Private newContactField As Action
        
        Private viewLocationField As Action
        
        Private newLocationField As Action
        
        Private setDefaultField As Action
        
        Private viewMainOnMapField As Action
        
        Private viewDefLocationOnMapField As Action
        
        Private newTaskField As Action
        
        Private newEventField As Action
        
        Private viewActivityField As Action
        
        Private newMailActivityField As Action
        
        Private openActivityOwnerField As Action
        
        Private viewAllActivitiesField As Action
        
        Private nNewActivityField As Action
        
        Private cNewActivityField As Action
        
        Private eNewActivityField As Action
        
        Private mNewActivityField As Action
        
        Private pNewActivityField As Action
        
        Private wNewActivityField As Action
        
        Private viewRestrictionGroupsField As Action
        
        Private viewVendorField As Action
        
        Private viewBusnessAccountField As Action
        
        Private extendToVendorField As Action
        
        Private customerDocumentsField As Action
        
        Private statementForCustomerField As Action
        
        Private viewPaymentMethodField As Action
        
        Private addPaymentMethodField As Action
        
        Private newInvoiceMemoField As Action
        
        Private newSalesOrderField As Action
        
        Private newPaymentField As Action
        
        Private writeOffBalanceField As Action
        
        Private viewBillAddressOnMapField As Action
        
        Private regenerateLastStatementField As Action
        
        Private viewVendorActionField As Action
        
        Private viewBusnessAccountActionField As Action
        
        Private newInvoiceMemoActionField As Action
        
        Private newSalesOrderActionField As Action
        
        Private newPaymentActionField As Action
        
        Private writeOffBalanceActionField As Action
        
        Private extendToVendorActionField As Action
        
        Private viewRestrictionGroupsActionField As Action
        
        Private regenerateLastStatementActionField As Action
        
        Private validateAddressesActionField As Action
        
        Private customerDocumentsInquiryField As Action
        
        Private statementForCustomerInquiryField As Action
        
        Private salesPriceInquiryField As Action
        
        Private aRBalanceByCustomerReportField As Action
        
        Private customerHistoryReportField As Action
        
        Private aRAgedPastDueReportField As Action
        
        Private aRAgedOutstandingReportField As Action
        
        Private aRRegisterReportField As Action
        
        Private customerDetailsReportField As Action
        
        Private customerStatementReportField As Action
        
        Private aRBalanceByCustomerField As Action
        
        Private customerHistoryField As Action
        
        Private aRAgedPastDueField As Action
        
        Private aRAgedOutstandingField As Action
        
        Private aRRegisterField As Action
        
        Private customerDetailsField As Action
        
        Private customerStatementField As Action
        
        Private salesPriceField As Action
        
        Private validateAddressesField As Action
        
        Private changeIDField As Action
        
        Private setAsDonorField As Action
        
        Private addDonorOptsField As Action
        
        ''' <summary>
        ''' Because no attribute overrides the name, renaming Save would change the element that the
        ''' serializer writes and expects, and a message that uses the old name would no longer fill
        ''' this property.
        ''' </summary>
        Public Property Save() As Action
            Get
                ' The getter hands back whatever is stored and creates no default, so reading an
                ' action that was never set returns the field's default, and callers must test for
                ' that before using it.
                Return Me.saveField
            End Get
            Set
                ' The setter takes the value as given, Nothing included, with no validation and no
                ' notification to other members.
                Me.saveField = value
            End Set
        End Property
        
        Public Property Cancel() As Action
            Get
                Return Me.cancelField
            End Get
            Set
                Me.cancelField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Insert, Delete, Save and Cancel are ordinary identifiers in Visual Basic, so unlike Next
        ''' further down they need no brackets.
        ''' </summary>
        Public Property Insert() As Action
            Get
                Return Me.insertField
            End Get
            Set
                Me.insertField = value
            End Set
        End Property
        
        ''' <summary>
        ''' CopyDocumentEdit and PasteDocumentEdit are stored in separate fields; setting one never
        ''' fills the other, so a caller that needs both must assign both.
        ''' </summary>
        Public Property CopyDocumentEdit() As Action
            Get
                Return Me.copyDocumentEditField
            End Get
            Set
                Me.copyDocumentEditField = value
            End Set
        End Property
        
        Public Property PasteDocumentEdit() As Action
            Get
                Return Me.pasteDocumentEditField
            End Get
            Set
                Me.pasteDocumentEditField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SaveTemplateEdit has its own field and is unrelated to Save; assigning one leaves the
        ''' other as it was.
        ''' </summary>
        Public Property SaveTemplateEdit() As Action
            Get
                Return Me.saveTemplateEditField
            End Get
            Set
                Me.saveTemplateEditField = value
            End Set
        End Property
        
        Public Property Delete() As Action
            Get
                Return Me.deleteField
            End Get
            Set
                Me.deleteField = value
            End Set
        End Property
        
        ''' <summary>
        ''' First, Prev, Next and Last each have their own field; nothing here relates them to each
        ''' other or enforces an order among them.
        ''' </summary>
        Public Property First() As Action
            Get
                Return Me.firstField
            End Get
            Set
                Me.firstField = value
            End Set
        End Property
        
        Public Property Prev() As Action
            Get
                Return Me.prevField
            End Get
            Set
                Me.prevField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The brackets let Next, a Visual Basic keyword, be used as a property name; the name
        ''' itself is still Next, so the serialized element is Next without brackets.
        ''' </summary>
        Public Property [Next]() As Action
            Get
                Return Me.nextField
            End Get
            Set
                Me.nextField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Last is bracketed in the same way; the brackets leave the name unchanged, so the element
        ''' stays Last.
        ''' </summary>
        Public Property [Last]() As Action
            Get
                Return Me.lastField
            End Get
            Set
                Me.lastField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ViewContact and NewContact are unrelated slots, and the same is true of the location
        ''' pair below; no code here pairs a view action with its new action.
        ''' </summary>
        Public Property ViewContact() As Action
            Get
                Return Me.viewContactField
            End Get
            Set
                Me.viewContactField = value
            End Set
        End Property
        
        Public Property NewContact() As Action
            Get
                Return Me.newContactField
            End Get
            Set
                Me.newContactField = value
            End Set
        End Property
        
        Public Property ViewLocation() As Action
            Get
                Return Me.viewLocationField
            End Get
            Set
                Me.viewLocationField = value
            End Set
        End Property
        
        Public Property NewLocation() As Action
            Get
                Return Me.newLocationField
            End Get
            Set
                Me.newLocationField = value
            End Set
        End Property
        
        Public Property SetDefault() As Action
            Get
                Return Me.setDefaultField
            End Get
            Set
                Me.setDefaultField = value
            End Set
        End Property
        
        Public Property ViewMainOnMap() As Action
            Get
                Return Me.viewMainOnMapField
            End Get
            Set
                Me.viewMainOnMapField = value
            End Set
        End Property
        
        Public Property ViewDefLocationOnMap() As Action
            Get
                Return Me.viewDefLocationOnMapField
            End Get
            Set
                Me.viewDefLocationOnMapField = value
            End Set
        End Property
        
        ''' <summary>
        ''' NewTask, NewEvent and NewMailActivity each map to their own element, with no shared
        ''' field among them.
        ''' </summary>
        Public Property NewTask() As Action
            Get
                Return Me.newTaskField
            End Get
            Set
                Me.newTaskField = value
            End Set
        End Property
        
        Public Property NewEvent() As Action
            Get
                Return Me.newEventField
            End Get
            Set
                Me.newEventField = value
            End Set
        End Property
        
        Public Property ViewActivity() As Action
            Get
                Return Me.viewActivityField
            End Get
            Set
                Me.viewActivityField = value
            End Set
        End Property
        
        Public Property NewMailActivity() As Action
            Get
                Return Me.newMailActivityField
            End Get
            Set
                Me.newMailActivityField = value
            End Set
        End Property
        
        Public Property OpenActivityOwner() As Action
            Get
                Return Me.openActivityOwnerField
            End Get
            Set
                Me.openActivityOwnerField = value
            End Set
        End Property
        
        Public Property ViewAllActivities() As Action
            Get
                Return Me.viewAllActivitiesField
            End Get
            Set
                Me.viewAllActivitiesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' NNewActivity through WNewActivity are six parallel slots whose leading capital letters
        ''' are part of the element names; keep the spelling exactly, because XML names are matched
        ''' case-sensitively.
        ''' </summary>
        Public Property NNewActivity() As Action
            Get
                Return Me.nNewActivityField
            End Get
            Set
                Me.nNewActivityField = value
            End Set
        End Property
        
        Public Property CNewActivity() As Action
            Get
                Return Me.cNewActivityField
            End Get
            Set
                Me.cNewActivityField = value
            End Set
        End Property
        
        Public Property ENewActivity() As Action
            Get
                Return Me.eNewActivityField
            End Get
            Set
                Me.eNewActivityField = value
            End Set
        End Property
        
        Public Property MNewActivity() As Action
            Get
                Return Me.mNewActivityField
            End Get
            Set
                Me.mNewActivityField = value
            End Set
        End Property
        
        Public Property PNewActivity() As Action
            Get
                Return Me.pNewActivityField
            End Get
            Set
                Me.pNewActivityField = value
            End Set
        End Property
        
        Public Property WNewActivity() As Action
            Get
                Return Me.wNewActivityField
            End Get
            Set
                Me.wNewActivityField = value
            End Set
        End Property
        
        Public Property ViewRestrictionGroups() As Action
            Get
                Return Me.viewRestrictionGroupsField
            End Get
            Set
                Me.viewRestrictionGroupsField = value
            End Set
        End Property
        
        Public Property ViewVendor() As Action
            Get
                Return Me.viewVendorField
            End Get
            Set
                Me.viewVendorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The spelling Busness is part of the element name, so changing it would change the
        ''' element the serializer writes and reads for this property.
        ''' </summary>
        Public Property ViewBusnessAccount() As Action
            Get
                Return Me.viewBusnessAccountField
            End Get
            Set
                Me.viewBusnessAccountField = value
            End Set
        End Property
        
        Public Property ExtendToVendor() As Action
            Get
                Return Me.extendToVendorField
            End Get
            Set
                Me.extendToVendorField = value
            End Set
        End Property
        
        Public Property CustomerDocuments() As Action
            Get
                Return Me.customerDocumentsField
            End Get
            Set
                Me.customerDocumentsField = value
            End Set
        End Property
        
        Public Property StatementForCustomer() As Action
            Get
                Return Me.statementForCustomerField
            End Get
            Set
                Me.statementForCustomerField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ViewPaymentMethod and AddPaymentMethod are separate slots; the payment-method section
        ''' data lives on AR303000Content, not here.
        ''' </summary>
        Public Property ViewPaymentMethod() As Action
            Get
                Return Me.viewPaymentMethodField
            End Get
            Set
                Me.viewPaymentMethodField = value
            End Set
        End Property
        
        Public Property AddPaymentMethod() As Action
            Get
                Return Me.addPaymentMethodField
            End Get
            Set
                Me.addPaymentMethodField = value
            End Set
        End Property
        
        Public Property NewInvoiceMemo() As Action
            Get
                Return Me.newInvoiceMemoField
            End Get
            Set
                Me.newInvoiceMemoField = value
            End Set
        End Property
        
        Public Property NewSalesOrder() As Action
            Get
                Return Me.newSalesOrderField
            End Get
            Set
                Me.newSalesOrderField = value
            End Set
        End Property
        
        Public Property NewPayment() As Action
            Get
                Return Me.newPaymentField
            End Get
            Set
                Me.newPaymentField = value
            End Set
        End Property
        
        Public Property WriteOffBalance() As Action
            Get
                Return Me.writeOffBalanceField
            End Get
            Set
                Me.writeOffBalanceField = value
            End Set
        End Property
        
        Public Property ViewBillAddressOnMap() As Action
            Get
                Return Me.viewBillAddressOnMapField
            End Get
            Set
                Me.viewBillAddressOnMapField = value
            End Set
        End Property
        
        Public Property RegenerateLastStatement() As Action
            Get
                Return Me.regenerateLastStatementField
            End Get
            Set
                Me.regenerateLastStatementField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ViewVendorAction has a field apart from ViewVendor, so the two can hold different values
        ''' and are read and written as separate elements; the same holds for each name ending in
        ''' Action below and its plain counterpart above.
        ''' </summary>
        Public Property ViewVendorAction() As Action
            Get
                Return Me.viewVendorActionField
            End Get
            Set
                Me.viewVendorActionField = value
            End Set
        End Property
        
        Public Property ViewBusnessAccountAction() As Action
            Get
                Return Me.viewBusnessAccountActionField
            End Get
            Set
                Me.viewBusnessAccountActionField = value
            End Set
        End Property
        
        Public Property NewInvoiceMemoAction() As Action
            Get
                Return Me.newInvoiceMemoActionField
            End Get
            Set
                Me.newInvoiceMemoActionField = value
            End Set
        End Property
        
        Public Property NewSalesOrderAction() As Action
            Get
                Return Me.newSalesOrderActionField
            End Get
            Set
                Me.newSalesOrderActionField = value
            End Set
        End Property
        
        Public Property NewPaymentAction() As Action
            Get
                Return Me.newPaymentActionField
            End Get
            Set
                Me.newPaymentActionField = value
            End Set
        End Property
        
        Public Property WriteOffBalanceAction() As Action
            Get
                Return Me.writeOffBalanceActionField
            End Get
            Set
                Me.writeOffBalanceActionField = value
            End Set
        End Property
        
        Public Property ExtendToVendorAction() As Action
            Get
                Return Me.extendToVendorActionField
            End Get
            Set
                Me.extendToVendorActionField = value
            End Set
        End Property
        
        Public Property ViewRestrictionGroupsAction() As Action
            Get
                Return Me.viewRestrictionGroupsActionField
            End Get
            Set
                Me.viewRestrictionGroupsActionField = value
            End Set
        End Property
        
        Public Property RegenerateLastStatementAction() As Action
            Get
                Return Me.regenerateLastStatementActionField
            End Get
            Set
                Me.regenerateLastStatementActionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ValidateAddressesAction pairs with ValidateAddresses near the end of the class in the
        ''' same way, with no link between their two fields.
        ''' </summary>
        Public Property ValidateAddressesAction() As Action
            Get
                Return Me.validateAddressesActionField
            End Get
            Set
                Me.validateAddressesActionField = value
            End Set
        End Property
        
        Public Property CustomerDocumentsInquiry() As Action
            Get
                Return Me.customerDocumentsInquiryField
            End Get
            Set
                Me.customerDocumentsInquiryField = value
            End Set
        End Property
        
        Public Property StatementForCustomerInquiry() As Action
            Get
                Return Me.statementForCustomerInquiryField
            End Get
            Set
                Me.statementForCustomerInquiryField = value
            End Set
        End Property
        
        Public Property SalesPriceInquiry() As Action
            Get
                Return Me.salesPriceInquiryField
            End Get
            Set
                Me.salesPriceInquiryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each name ending in Report has a plain counterpart further down, such as
        ''' ARBalanceByCustomer; each one is stored and serialized on its own.
        ''' </summary>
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
        
        ''' <summary>
        ''' The leading AR stays upper case in the property name, while the backing field lowers
        ''' only its first letter, as in aRAgedPastDueReportField; only the property name reaches
        ''' the XML.
        ''' </summary>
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
        
        Public Property CustomerDetailsReport() As Action
            Get
                Return Me.customerDetailsReportField
            End Get
            Set
                Me.customerDetailsReportField = value
            End Set
        End Property
        
        Public Property CustomerStatementReport() As Action
            Get
                Return Me.customerStatementReportField
            End Get
            Set
                Me.customerStatementReportField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ARBalanceByCustomer has no tie to ARBalanceByCustomerReport; setting one leaves the
        ''' other untouched.
        ''' </summary>
        Public Property ARBalanceByCustomer() As Action
            Get
                Return Me.aRBalanceByCustomerField
            End Get
            Set
                Me.aRBalanceByCustomerField = value
            End Set
        End Property
        
        Public Property CustomerHistory() As Action
            Get
                Return Me.customerHistoryField
            End Get
            Set
                Me.customerHistoryField = value
            End Set
        End Property
        
        Public Property ARAgedPastDue() As Action
            Get
                Return Me.aRAgedPastDueField
            End Get
            Set
                Me.aRAgedPastDueField = value
            End Set
        End Property
        
        Public Property ARAgedOutstanding() As Action
            Get
                Return Me.aRAgedOutstandingField
            End Get
            Set
                Me.aRAgedOutstandingField = value
            End Set
        End Property
        
        Public Property ARRegister() As Action
            Get
                Return Me.aRRegisterField
            End Get
            Set
                Me.aRRegisterField = value
            End Set
        End Property
        
        Public Property CustomerDetails() As Action
            Get
                Return Me.customerDetailsField
            End Get
            Set
                Me.customerDetailsField = value
            End Set
        End Property
        
        Public Property CustomerStatement() As Action
            Get
                Return Me.customerStatementField
            End Get
            Set
                Me.customerStatementField = value
            End Set
        End Property
        
        Public Property SalesPrice() As Action
            Get
                Return Me.salesPriceField
            End Get
            Set
                Me.salesPriceField = value
            End Set
        End Property
        
        Public Property ValidateAddresses() As Action
            Get
                Return Me.validateAddressesField
            End Get
            Set
                Me.validateAddressesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' ChangeID is an independent slot like the others; the SpecifyNewID section it sits beside
        ''' lives on AR303000Content as a separate value.
        ''' </summary>
        Public Property ChangeID() As Action
            Get
                Return Me.changeIDField
            End Get
            Set
                Me.changeIDField = value
            End Set
        End Property
        
        Public Property SetAsDonor() As Action
            Get
                Return Me.setAsDonorField
            End Get
            Set
                Me.setAsDonorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' AddDonorOpts is the last slot. AR303000Content below holds an instance of this whole
        ''' class in its Actions property, which is how these commands are carried inside a content
        ''' message.
        ''' </summary>
        Public Property AddDonorOpts() As Action
            Get
                Return Me.addDonorOptsField
            End Get
            Set
                Me.addDonorOptsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Gathers the AR303000Actions object and one object per named section into a single
    ''' serializable unit with the same attributes and XML namespace as the actions class. Each
    ''' section lives in its own field and is never created on demand, so a caller fills only the
    ''' sections it needs. The event args below return this type from GetSchema and arrays of it
    ''' from Submit.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303000Content
        
        ''' <summary>
        ''' Holds the whole actions object, so one content instance can carry commands and section
        ''' data at the same time.
        ''' </summary>
        Private actionsField As AR303000Actions
        
        ''' <summary>
        ''' No two section fields in this class share a type, so each section is read and written
        ''' through its own class and element.
        ''' </summary>
        Private customerSummaryField As AR303000CustomerSummary
        
        Private generalInfoField As AR303000GeneralInfo
        
        Private generalInfoFinancialSettingsField As AR303000GeneralInfoFinancialSettings
        
        ''' <summary>
        ''' This field and generalInfoCreditVerificationRulesField further down share a name prefix,
        ''' but they are separate values of different types; setting one does not set the other.
        ''' </summary>
        Private generalInfoCreditVerificationRulesCreditVerificationField As AR303000GeneralInfoCreditVerificationRulesCreditVerification
        
        Private billingSettingsBillToContactSameAsMainField As AR303000BillingSettingsBillToContactSameAsMain
        
        Private billingSettingsBillToAddressSameAsMainField As AR303000BillingSettingsBillToAddressSameAsMain
        
        Private billingSettingsParentInfoField As AR303000BillingSettingsParentInfo
        
        Private billingSettingsPrintAndEmailSettingsField As AR303000BillingSettingsPrintAndEmailSettings
        
        ''' <summary>
        ''' Likewise, this field, billingSettingsDefaultPaymentMethodField and
        ''' billingSettingsDefaultPaymentMethodPaymentMethodDetailsField are three independent
        ''' fields of three different types.
        ''' </summary>
        Private billingSettingsDefaultPaymentMethodDefaultPaymentMethodField As AR303000BillingSettingsDefaultPaymentMethodDefaultPaymentMethod
        
        Private gLAccountsCashDiscountAccountField As AR303000GLAccountsCashDiscountAccount
        
        Private generalInfoMainAddressField As AR303000GeneralInfoMainAddress
        
        Private billingSettingsBillToAddressField As AR303000BillingSettingsBillToAddress
        
        Private generalInfoMainContactField As AR303000GeneralInfoMainContact
        
        Private deliverySettingsShippingContactField As AR303000DeliverySettingsShippingContact
        
        Private billingSettingsBillToContactField As AR303000BillingSettingsBillToContact
        
        ''' <summary>
        ''' Short names such as locations, contacts, salespersons, paymentMethods, attributes,
        ''' activities and childAccounts sit beside the prefixed ones; the prefix affects only the
        ''' name, not how the field is stored.
        ''' </summary>
        Private locationsField As AR303000Locations
        
        Private deliverySettingsShippingContactSameAsMainField As AR303000DeliverySettingsShippingContactSameAsMain
        
        Private deliverySettingsShippingAddressField As AR303000DeliverySettingsShippingAddress
        
        Private deliverySettingsDefaultLocationSettingsField As AR303000DeliverySettingsDefaultLocationSettings
        
        Private deliverySettingsShippingInstructionsField As AR303000DeliverySettingsShippingInstructions
        
        Private gLAccountsField As AR303000GLAccounts
        
        Private contactsField As AR303000Contacts
        
        Private salespersonsField As AR303000Salespersons
        
        Private customerSummaryBalanceField As AR303000CustomerSummaryBalance
        
        Private generalInfoCreditVerificationRulesField As AR303000GeneralInfoCreditVerificationRules
        
        Private billingSettingsDefaultPaymentMethodField As AR303000BillingSettingsDefaultPaymentMethod
        
        Private paymentMethodsField As AR303000PaymentMethods
        
        Private attributesField As AR303000Attributes
        
        Private activitiesField As AR303000Activities
        
        Private billingSettingsDefaultPaymentMethodPaymentMethodDetailsField As AR303000BillingSettingsDefaultPaymentMethodPaymentMethodDetails
        
        Private mailingSettingsMailingsField As AR303000MailingSettingsMailings
        
        Private mailingSettingsRecipientsField As AR303000MailingSettingsRecipients
        
        Private childAccountsField As AR303000ChildAccounts
        
        Private addDonorField As AR303000AddDonor
        
        Private donorManagementField As AR303000DonorManagement
        
        ''' <summary>
        ''' Like every other section field, this one holds its default until it is assigned or
        ''' filled from a message.
        ''' </summary>
        Private specifyNewIDField As AR303000SpecifyNewID
        
        ''' <summary>
        ''' The same getter and setter pattern as the actions class. For example, after
        ''' content.Actions = a, the expression content.Actions Is a is True, so changes made
        ''' through a are seen through content, because AR303000Actions is a class.
        ''' </summary>
        Public Property Actions() As AR303000Actions
            Get
                Return Me.actionsField
            End Get
            Set
                Me.actionsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting CustomerSummary replaces the earlier section object outright; nothing merges old
        ''' and new values.
        ''' </summary>
        Public Property CustomerSummary() As AR303000CustomerSummary
            Get
                Return Me.customerSummaryField
            End Get
            Set
                Me.customerSummaryField = value
            End Set
        End Property
        
        Public Property GeneralInfo() As AR303000GeneralInfo
            Get
                Return Me.generalInfoField
            End Get
            Set
                Me.generalInfoField = value
            End Set
        End Property
        
        Public Property GeneralInfoFinancialSettings() As AR303000GeneralInfoFinancialSettings
            Get
                Return Me.generalInfoFinancialSettingsField
            End Get
            Set
                Me.generalInfoFinancialSettingsField = value
            End Set
        End Property
        
        Public Property GeneralInfoCreditVerificationRulesCreditVerification() As AR303000GeneralInfoCreditVerificationRulesCreditVerification
            Get
                Return Me.generalInfoCreditVerificationRulesCreditVerificationField
            End Get
            Set
                Me.generalInfoCreditVerificationRulesCreditVerificationField = value
            End Set
        End Property
        
        Public Property BillingSettingsBillToContactSameAsMain() As AR303000BillingSettingsBillToContactSameAsMain
            Get
                Return Me.billingSettingsBillToContactSameAsMainField
            End Get
            Set
                Me.billingSettingsBillToContactSameAsMainField = value
            End Set
        End Property
        
        Public Property BillingSettingsBillToAddressSameAsMain() As AR303000BillingSettingsBillToAddressSameAsMain
            Get
                Return Me.billingSettingsBillToAddressSameAsMainField
            End Get
            Set
                Me.billingSettingsBillToAddressSameAsMainField = value
            End Set
        End Property
        
        Public Property BillingSettingsParentInfo() As AR303000BillingSettingsParentInfo
            Get
                Return Me.billingSettingsParentInfoField
            End Get
            Set
                Me.billingSettingsParentInfoField = value
            End Set
        End Property
        
        Public Property BillingSettingsPrintAndEmailSettings() As AR303000BillingSettingsPrintAndEmailSettings
            Get
                Return Me.billingSettingsPrintAndEmailSettingsField
            End Get
            Set
                Me.billingSettingsPrintAndEmailSettingsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Property names repeat the field names with the first letter raised, so this long name is
        ''' also the element name used in messages, and it must match exactly.
        ''' </summary>
        Public Property BillingSettingsDefaultPaymentMethodDefaultPaymentMethod() As AR303000BillingSettingsDefaultPaymentMethodDefaultPaymentMethod
            Get
                Return Me.billingSettingsDefaultPaymentMethodDefaultPaymentMethodField
            End Get
            Set
                Me.billingSettingsDefaultPaymentMethodDefaultPaymentMethodField = value
            End Set
        End Property
        
        ''' <summary>
        ''' GLAccountsCashDiscountAccount and GLAccounts are separate properties of different types;
        ''' filling one leaves the other at its default.
        ''' </summary>
        Public Property GLAccountsCashDiscountAccount() As AR303000GLAccountsCashDiscountAccount
            Get
                Return Me.gLAccountsCashDiscountAccountField
            End Get
            Set
                Me.gLAccountsCashDiscountAccountField = value
            End Set
        End Property
        
        Public Property GeneralInfoMainAddress() As AR303000GeneralInfoMainAddress
            Get
                Return Me.generalInfoMainAddressField
            End Get
            Set
                Me.generalInfoMainAddressField = value
            End Set
        End Property
        
        Public Property BillingSettingsBillToAddress() As AR303000BillingSettingsBillToAddress
            Get
                Return Me.billingSettingsBillToAddressField
            End Get
            Set
                Me.billingSettingsBillToAddressField = value
            End Set
        End Property
        
        Public Property GeneralInfoMainContact() As AR303000GeneralInfoMainContact
            Get
                Return Me.generalInfoMainContactField
            End Get
            Set
                Me.generalInfoMainContactField = value
            End Set
        End Property
        
        Public Property DeliverySettingsShippingContact() As AR303000DeliverySettingsShippingContact
            Get
                Return Me.deliverySettingsShippingContactField
            End Get
            Set
                Me.deliverySettingsShippingContactField = value
            End Set
        End Property
        
        Public Property BillingSettingsBillToContact() As AR303000BillingSettingsBillToContact
            Get
                Return Me.billingSettingsBillToContactField
            End Get
            Set
                Me.billingSettingsBillToContactField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Reading Locations on a fresh instance returns the field's default, because no
        ''' constructor here fills any section.
        ''' </summary>
        Public Property Locations() As AR303000Locations
            Get
                Return Me.locationsField
            End Get
            Set
                Me.locationsField = value
            End Set
        End Property
        
        Public Property DeliverySettingsShippingContactSameAsMain() As AR303000DeliverySettingsShippingContactSameAsMain
            Get
                Return Me.deliverySettingsShippingContactSameAsMainField
            End Get
            Set
                Me.deliverySettingsShippingContactSameAsMainField = value
            End Set
        End Property
        
        Public Property DeliverySettingsShippingAddress() As AR303000DeliverySettingsShippingAddress
            Get
                Return Me.deliverySettingsShippingAddressField
            End Get
            Set
                Me.deliverySettingsShippingAddressField = value
            End Set
        End Property
        
        Public Property DeliverySettingsDefaultLocationSettings() As AR303000DeliverySettingsDefaultLocationSettings
            Get
                Return Me.deliverySettingsDefaultLocationSettingsField
            End Get
            Set
                Me.deliverySettingsDefaultLocationSettingsField = value
            End Set
        End Property
        
        Public Property DeliverySettingsShippingInstructions() As AR303000DeliverySettingsShippingInstructions
            Get
                Return Me.deliverySettingsShippingInstructionsField
            End Get
            Set
                Me.deliverySettingsShippingInstructionsField = value
            End Set
        End Property
        
        Public Property GLAccounts() As AR303000GLAccounts
            Get
                Return Me.gLAccountsField
            End Get
            Set
                Me.gLAccountsField = value
            End Set
        End Property
        
        Public Property Contacts() As AR303000Contacts
            Get
                Return Me.contactsField
            End Get
            Set
                Me.contactsField = value
            End Set
        End Property
        
        Public Property Salespersons() As AR303000Salespersons
            Get
                Return Me.salespersonsField
            End Get
            Set
                Me.salespersonsField = value
            End Set
        End Property
        
        Public Property CustomerSummaryBalance() As AR303000CustomerSummaryBalance
            Get
                Return Me.customerSummaryBalanceField
            End Get
            Set
                Me.customerSummaryBalanceField = value
            End Set
        End Property
        
        Public Property GeneralInfoCreditVerificationRules() As AR303000GeneralInfoCreditVerificationRules
            Get
                Return Me.generalInfoCreditVerificationRulesField
            End Get
            Set
                Me.generalInfoCreditVerificationRulesField = value
            End Set
        End Property
        
        Public Property BillingSettingsDefaultPaymentMethod() As AR303000BillingSettingsDefaultPaymentMethod
            Get
                Return Me.billingSettingsDefaultPaymentMethodField
            End Get
            Set
                Me.billingSettingsDefaultPaymentMethodField = value
            End Set
        End Property
        
        Public Property PaymentMethods() As AR303000PaymentMethods
            Get
                Return Me.paymentMethodsField
            End Get
            Set
                Me.paymentMethodsField = value
            End Set
        End Property
        
        Public Property Attributes() As AR303000Attributes
            Get
                Return Me.attributesField
            End Get
            Set
                Me.attributesField = value
            End Set
        End Property
        
        Public Property Activities() As AR303000Activities
            Get
                Return Me.activitiesField
            End Get
            Set
                Me.activitiesField = value
            End Set
        End Property
        
        Public Property BillingSettingsDefaultPaymentMethodPaymentMethodDetails() As AR303000BillingSettingsDefaultPaymentMethodPaymentMethodDetails
            Get
                Return Me.billingSettingsDefaultPaymentMethodPaymentMethodDetailsField
            End Get
            Set
                Me.billingSettingsDefaultPaymentMethodPaymentMethodDetailsField = value
            End Set
        End Property
        
        Public Property MailingSettingsMailings() As AR303000MailingSettingsMailings
            Get
                Return Me.mailingSettingsMailingsField
            End Get
            Set
                Me.mailingSettingsMailingsField = value
            End Set
        End Property
        
        Public Property MailingSettingsRecipients() As AR303000MailingSettingsRecipients
            Get
                Return Me.mailingSettingsRecipientsField
            End Get
            Set
                Me.mailingSettingsRecipientsField = value
            End Set
        End Property
        
        Public Property ChildAccounts() As AR303000ChildAccounts
            Get
                Return Me.childAccountsField
            End Get
            Set
                Me.childAccountsField = value
            End Set
        End Property
        
        Public Property AddDonor() As AR303000AddDonor
            Get
                Return Me.addDonorField
            End Get
            Set
                Me.addDonorField = value
            End Set
        End Property
        
        Public Property DonorManagement() As AR303000DonorManagement
            Get
                Return Me.donorManagementField
            End Get
            Set
                Me.donorManagementField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SpecifyNewID is the last section; as with the others, its name is also its element name.
        ''' </summary>
        Public Property SpecifyNewID() As AR303000SpecifyNewID
            Get
                Return Me.specifyNewIDField
            End Get
            Set
                Me.specifyNewIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds three reply values, Status, Seconds and Message, and is returned by both
    ''' GetProcessStatus completed-event-args classes below. It carries the same attributes and
    ''' namespace as the content types, so its element names have to match messages in that
    ''' namespace.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class ProcessResult
        
        ''' <summary>
        ''' Holds a ProcessStatus value and starts at that type's default until it is set.
        ''' </summary>
        Private statusField As ProcessStatus
        
        ''' <summary>
        ''' Seconds is an Integer, so it starts at 0, and because no Specified companion member
        ''' exists, XmlSerializer always writes it; a message that lacks the element leaves it at 0,
        ''' which reads the same as an explicit 0.
        ''' </summary>
        Private secondsField As Integer
        
        ''' <summary>
        ''' Starts as Nothing, and XmlSerializer leaves a Nothing string out of the output instead
        ''' of writing an empty element.
        ''' </summary>
        Private messageField As String
        
        Public Property Status() As ProcessStatus
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter accepts any Integer, negatives included, with no range check, and as a value
        ''' type the number is stored as its own copy.
        ''' </summary>
        Public Property Seconds() As Integer
            Get
                Return Me.secondsField
            End Get
            Set
                Me.secondsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Message can be Nothing or an empty string, and these differ: Nothing is left out when
        ''' serialized, while an empty string is written as an empty element.
        ''' </summary>
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds Code, Message and Session from a login reply; LoginCompletedEventArgs returns it. As a
    ''' plain holder, it neither acts on the code nor checks the session.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class LoginResult
        
        ''' <summary>
        ''' Holds an ErrorCode value. Nothing here compares it or throws because of it, so callers
        ''' must inspect Code themselves.
        ''' </summary>
        Private codeField As ErrorCode
        
        Private messageField As String
        
        ''' <summary>
        ''' Holds the session text as received; it is never checked, trimmed or changed here.
        ''' </summary>
        Private sessionField As String
        
        Public Property Code() As ErrorCode
            Get
                Return Me.codeField
            End Get
            Set
                Me.codeField = value
            End Set
        End Property
        
        Public Property Message() As String
            Get
                Return Me.messageField
            End Get
            Set
                Me.messageField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Session is Nothing when the reply held no Session element, which a caller can tell apart
        ''' from an empty string.
        ''' </summary>
        Public Property Session() As String
            Get
                Return Me.sessionField
            End Get
            Set
                Me.sessionField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Wraps the outcome of a finished asynchronous call. The base AsyncCompletedEventArgs keeps
    ''' the error, the cancelled flag and the caller's state, and this class keeps the raw results
    ''' array. Result turns slot 0 into a Command array, but only after checking that the call
    ''' neither failed nor was cancelled.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class GetScenarioCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw return values as an Object array. Only index 0 is read, so any further elements are
        ''' ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The constructor is Friend, so only code in this assembly can create one. It passes the
        ''' exception, the cancelled flag and the user state to the base class, which exposes them
        ''' as Error, Cancelled and UserState.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            ' MyBase.New has to be the first statement of a Visual Basic constructor, so the base
            ' state is set before results is stored.
            MyBase.New(exception, cancelled, userState)
            ' The array reference itself is kept, not a copy, so later writes to the caller's
            ' array show through Result.
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is read-only and is recomputed on every read, which repeats the check and the
        ''' cast each time instead of caching.
        ''' </summary>
        Public ReadOnly Property Result() As Command()
            Get
                ' If Error is set, this throws a TargetInvocationException that wraps it;
                ' otherwise, if Cancelled is True, it throws an InvalidOperationException. A
                ' failed or cancelled call therefore never yields a value here.
                Me.RaiseExceptionIfNecessary
                ' CType is a checked conversion: a Command array in slot 0 is returned as is,
                ' Nothing in slot 0 makes Result Nothing, and any other type raises
                ' InvalidCastException. A Nothing or empty results array fails at the index before
                ' the cast runs.
                Return CType(Me.results(0),Command())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same shape as GetScenarioCompletedEventArgs, but Result yields a single LoginResult instead
    ''' of an array. For example, when built with results holding lr, no exception and cancelled
    ''' False, Result returns lr itself.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class LoginCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Only slot 0 is ever read; whatever else the array holds is ignored.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' The exception argument is Nothing for a successful call; when it is not, every later
        ''' read of Result throws.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result gives back a LoginResult whose Code still has to be checked, because a call that
        ''' completed without Error can carry any Code.
        ''' </summary>
        Public ReadOnly Property Result() As LoginResult
            Get
                ' Error is tested before Cancelled, so a call that both failed and was cancelled
                ' surfaces the wrapped error, not the cancellation.
                Me.RaiseExceptionIfNecessary
                ' When slot 0 holds Nothing, Result is Nothing, so callers should test it before
                ' reading Session or Code.
                Return CType(Me.results(0),LoginResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers a ProcessResult. The AR303010 variant at the end has an identical body but is a
    ''' distinct type, so a handler written for this one cannot take the other's arguments.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303000GetProcessStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' As in the other wrappers, only the first element of this array is used.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' userState is passed through untouched, so the caller can match this completion to the
        ''' request that started it.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result yields a single ProcessResult; its Status, Seconds and Message can then be read
        ''' directly.
        ''' </summary>
        Public ReadOnly Property Result() As ProcessResult
            Get
                Me.RaiseExceptionIfNecessary
                ' The cast succeeds only for a ProcessResult or Nothing in slot 0; any other type
                ' raises InvalidCastException.
                Return CType(Me.results(0),ProcessResult)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers one AR303000Content, a whole content object with its actions and sections, not an
    ''' array.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303000GetSchemaCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the returned content in slot 0 until Result is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Nothing here validates the array's length or contents; those are checked only when
        ''' Result indexes and casts.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Every read of Result returns the same stored object, since slot 0 is cast, not cloned.
        ''' </summary>
        Public ReadOnly Property Result() As AR303000Content
            Get
                Me.RaiseExceptionIfNecessary
                ' For example, if slot 0 holds a content c, then Result Is c is True, so edits
                ' made through Result change the object these args hold, and later reads see those
                ' edits.
                Return CType(Me.results(0),AR303000Content)
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers an array of AR303000ImportResult; its length is whatever the stored array holds,
    ''' and an empty array comes back empty.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303000ImportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 is expected to hold the whole AR303000ImportResult array, not a single element.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Result is checked for error and cancellation on every read, as in the other wrappers.
        ''' </summary>
        Public ReadOnly Property Result() As AR303000ImportResult()
            Get
                Me.RaiseExceptionIfNecessary
                ' Index-then-cast order means an empty results array fails on the index, while
                ' Nothing in slot 0 makes Result Nothing.
                Return CType(Me.results(0),AR303000ImportResult())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers a jagged String array, one outer array of independent inner arrays.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303000ExportCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Holds the jagged array in slot 0 exactly as it was passed in.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each inner array is separate and may differ in length, so bound both levels on their
        ''' own; for example, Result(0)(2) is the third string of the first inner array and fails if
        ''' that array has only two.
        ''' </summary>
        Public ReadOnly Property Result() As String()()
            Get
                Me.RaiseExceptionIfNecessary
                ' A two-dimensional String(,) in slot 0 would not convert to this jagged type and
                ' would raise InvalidCastException.
                Return CType(Me.results(0),String()())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Delivers an array of AR303000Content, so one completed call can yield several content
    ''' objects at once.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303000SubmitCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Slot 0 holds the content array; other elements are ignored.
        ''' </summary>
        Private results() As Object
        
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Each element is an AR303000Content, whose Actions and section properties read exactly as
        ''' described on that class.
        ''' </summary>
        Public ReadOnly Property Result() As AR303000Content()
            Get
                Me.RaiseExceptionIfNecessary
                ' The elements of the returned array are the stored objects themselves, so
                ' changing one through Result changes what later reads return.
                Return CType(Me.results(0),AR303000Content())
            End Get
        End Property
    End Class
    
    ''' <summary>
    ''' Same body as AR303000GetProcessStatusCompletedEventArgs, kept as a separate type for the
    ''' AR303010 operation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.7.3062.0"),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code")>  _
    Public Class AR303010GetProcessStatusCompletedEventArgs
        Inherits System.ComponentModel.AsyncCompletedEventArgs
        
        ''' <summary>
        ''' Raw results for this operation; only slot 0 is read.
        ''' </summary>
        Private results() As Object
        
        ''' <summary>
        ''' Built the same way as the other wrappers: base state first, then the array reference.
        ''' </summary>
        Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
            MyBase.New(exception, cancelled, userState)
            Me.results = results
        End Sub
        
        ''' <summary>
        ''' Both process-status wrappers cast to the same ProcessResult class, so code that reads
        ''' the result can be shared once Result has been obtained.
        ''' </summary>
        Public ReadOnly Property Result() As ProcessResult
            Get
                Me.RaiseExceptionIfNecessary
                ' A read of Result after a failed or cancelled call throws before this cast is
                ' reached.
                Return CType(Me.results(0),ProcessResult)
            End Get
        End Property
    End Class
End Namespace

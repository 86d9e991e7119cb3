' Defines the data classes that an XML web service client sends and receives for the AR401000 and
' AR303020 screens; the classes hold values and have no other behavior. Data moves through
' nesting: AR401000Content groups an AR401000Actions, an AR401000Selection and an
' AR401000Customers, and the selection and customer classes each carry their own service-commands
' object. The AR303020 classes describe record groups and their command holders, plus an import
' result whose Keys hold a customer and location pair. Every property reads and writes its private
' field with no validation, events or shared state, so properties may be set in any order and read
' back exactly what was stored. XmlSerializer maps the public properties by name, so renaming a
' property, changing its type or changing the namespace attribute changes the XML these classes
' accept and produce.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    ''' <summary>
    ''' Row of customer values for the AR401000 screen, used through AR401000Content.Customers. The
    ''' XmlType namespace must match the namespace of the service's XML, or XmlSerializer will not
    ''' recognise these elements on read and will write them where the service does not expect them.
    ''' No constructor is declared, so VB supplies the public parameterless one that XmlSerializer
    ''' needs to create instances while reading.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR401000Customers
        
        ''' <summary>
        ''' The only plain String member here; every other value member is typed Field. An unset
        ''' Nothing string is left out of the serialized output instead of being written as an empty
        ''' element.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Field-typed members carry no defaults or checks in this class. Whatever value the caller
        ''' or the deserializer assigns is kept and returned unchanged.
        ''' </summary>
        Private customerIDField As Field
        
        Private customerNameField As Field
        
        Private lastActivityPeriodField As Field
        
        Private currencyIDField As Field
        
        ''' <summary>
        ''' The Currency-prefixed fields form ten name pairs with the unprefixed fields further
        ''' down, such as CurrencyBeginningBalance and BeginningBalance. Each member of a pair is a
        ''' separate element, so setting one does not fill or convert the other.
        ''' </summary>
        Private currencyBeginningBalanceField As Field
        
        Private currencyEndingBalanceField As Field
        
        Private currencyBalanceField As Field
        
        Private currencyPrepaymentsBalanceField As Field
        
        Private currencyPTDSalesField As Field
        
        Private currencyPTDPaymentsField As Field
        
        Private currencyPTDCashDiscountTakenField As Field
        
        Private currencyPTDCreditMemosField As Field
        
        Private currencyPTDDebitMemosField As Field
        
        Private currencyPTDPrepaymentsField As Field
        
        ''' <summary>
        ''' Unprefixed counterparts of the Currency-prefixed fields above. PTDRealizedGainLoss and
        ''' UnrealizedGainLoss have no Currency-prefixed partner in this class.
        ''' </summary>
        Private beginningBalanceField As Field
        
        Private endingBalanceField As Field
        
        Private balanceField As Field
        
        Private prepaymentsBalanceField As Field
        
        Private pTDSalesField As Field
        
        Private pTDPaymentsField As Field
        
        Private pTDCashDiscountTakenField As Field
        
        Private pTDRealizedGainLossField As Field
        
        Private pTDCreditMemosField As Field
        
        Private pTDDebitMemosField As Field
        
        ''' <summary>
        ''' Declared between PTDDebitMemos and PTDPrepayments rather than next to
        ''' PTDRealizedGainLoss. The field order matters only for readers of the class, because
        ''' XmlSerializer works from the public properties.
        ''' </summary>
        Private unrealizedGainLossField As Field
        
        Private pTDPrepaymentsField As Field
        
        ''' <summary>
        ''' Each row owns one command holder, separate from the one on AR401000Selection. Its type
        ''' is AR401000CustomersServiceCommands, not AR401000SelectionServiceCommands, so the
        ''' selection's holder cannot be assigned here.
        ''' </summary>
        Private serviceCommandsField As AR401000CustomersServiceCommands
        
        ''' <summary>
        ''' Returns whatever was last stored, or Nothing if the string was never set or the element
        ''' was missing from the XML that was read.
        ''' </summary>
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Every Field property in this class follows the same pattern: the getter returns the
        ''' backing field and the setter stores the incoming value with nothing in between.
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
        
        Public Property LastActivityPeriod() As Field
            Get
                Return Me.lastActivityPeriodField
            End Get
            Set
                Me.lastActivityPeriodField = value
            End Set
        End Property
        
        Public Property CurrencyID() As Field
            Get
                Return Me.currencyIDField
            End Get
            Set
                Me.currencyIDField = value
            End Set
        End Property
        
        Public Property CurrencyBeginningBalance() As Field
            Get
                Return Me.currencyBeginningBalanceField
            End Get
            Set
                Me.currencyBeginningBalanceField = value
            End Set
        End Property
        
        Public Property CurrencyEndingBalance() As Field
            Get
                Return Me.currencyEndingBalanceField
            End Get
            Set
                Me.currencyEndingBalanceField = value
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
        
        Public Property CurrencyPrepaymentsBalance() As Field
            Get
                Return Me.currencyPrepaymentsBalanceField
            End Get
            Set
                Me.currencyPrepaymentsBalanceField = value
            End Set
        End Property
        
        Public Property CurrencyPTDSales() As Field
            Get
                Return Me.currencyPTDSalesField
            End Get
            Set
                Me.currencyPTDSalesField = value
            End Set
        End Property
        
        Public Property CurrencyPTDPayments() As Field
            Get
                Return Me.currencyPTDPaymentsField
            End Get
            Set
                Me.currencyPTDPaymentsField = value
            End Set
        End Property
        
        Public Property CurrencyPTDCashDiscountTaken() As Field
            Get
                Return Me.currencyPTDCashDiscountTakenField
            End Get
            Set
                Me.currencyPTDCashDiscountTakenField = value
            End Set
        End Property
        
        Public Property CurrencyPTDCreditMemos() As Field
            Get
                Return Me.currencyPTDCreditMemosField
            End Get
            Set
                Me.currencyPTDCreditMemosField = value
            End Set
        End Property
        
        Public Property CurrencyPTDDebitMemos() As Field
            Get
                Return Me.currencyPTDDebitMemosField
            End Get
            Set
                Me.currencyPTDDebitMemosField = value
            End Set
        End Property
        
        Public Property CurrencyPTDPrepayments() As Field
            Get
                Return Me.currencyPTDPrepaymentsField
            End Get
            Set
                Me.currencyPTDPrepaymentsField = value
            End Set
        End Property
        
        Public Property BeginningBalance() As Field
            Get
                Return Me.beginningBalanceField
            End Get
            Set
                Me.beginningBalanceField = value
            End Set
        End Property
        
        Public Property EndingBalance() As Field
            Get
                Return Me.endingBalanceField
            End Get
            Set
                Me.endingBalanceField = value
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
        
        Public Property PrepaymentsBalance() As Field
            Get
                Return Me.prepaymentsBalanceField
            End Get
            Set
                Me.prepaymentsBalanceField = value
            End Set
        End Property
        
        Public Property PTDSales() As Field
            Get
                Return Me.pTDSalesField
            End Get
            Set
                Me.pTDSalesField = value
            End Set
        End Property
        
        Public Property PTDPayments() As Field
            Get
                Return Me.pTDPaymentsField
            End Get
            Set
                Me.pTDPaymentsField = value
            End Set
        End Property
        
        Public Property PTDCashDiscountTaken() As Field
            Get
                Return Me.pTDCashDiscountTakenField
            End Get
            Set
                Me.pTDCashDiscountTakenField = value
            End Set
        End Property
        
        Public Property PTDRealizedGainLoss() As Field
            Get
                Return Me.pTDRealizedGainLossField
            End Get
            Set
                Me.pTDRealizedGainLossField = value
            End Set
        End Property
        
        Public Property PTDCreditMemos() As Field
            Get
                Return Me.pTDCreditMemosField
            End Get
            Set
                Me.pTDCreditMemosField = value
            End Set
        End Property
        
        Public Property PTDDebitMemos() As Field
            Get
                Return Me.pTDDebitMemosField
            End Get
            Set
                Me.pTDDebitMemosField = value
            End Set
        End Property
        
        Public Property UnrealizedGainLoss() As Field
            Get
                Return Me.unrealizedGainLossField
            End Get
            Set
                Me.unrealizedGainLossField = value
            End Set
        End Property
        
        Public Property PTDPrepayments() As Field
            Get
                Return Me.pTDPrepaymentsField
            End Get
            Set
                Me.pTDPrepaymentsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Links the row to its command holder. Its properties are serialized after the value
        ''' properties because they are declared after them, and the service sees them as a nested
        ''' element.
        ''' </summary>
        Public Property ServiceCommands() As AR401000CustomersServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command holder attached to AR401000Selection. Its first seven EveryValue properties match
    ''' the first seven Field properties of AR401000Selection by name (Branch through CurrencyID),
    ''' followed by the three members that every AR303020 command holder in this document also has.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR401000SelectionServiceCommands
        
        ''' <summary>
        ''' EveryValue members are kept apart from the Field members they match by name, so setting
        ''' EveryBranch does not change AR401000Selection.Branch or the other way round.
        ''' </summary>
        Private everyBranchField As EveryValue
        
        Private everyPeriodField As EveryValue
        
        Private everyCustomerClassField As EveryValue
        
        Private everyARAccountField As EveryValue
        
        Private everyARSubaccountField As EveryValue
        
        ''' <summary>
        ''' EveryARSubaccount and EveryARSub are separate members, as are ARSubaccount and ARSub on
        ''' the selection, so each reads and writes its own element.
        ''' </summary>
        Private everyARSubField As EveryValue
        
        Private everyCurrencyIDField As EveryValue
        
        ''' <summary>
        ''' DeleteRow, DialogAnswer and Attachment appear with the same types on this class and on
        ''' all six AR303020 command holders below, although the classes share no base type.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' The property is named DialogAnswer but its type is Answer; XmlSerializer uses the
        ''' property name for the element, so the type name does not appear in the XML.
        ''' </summary>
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
        
        Public Property EveryPeriod() As EveryValue
            Get
                Return Me.everyPeriodField
            End Get
            Set
                Me.everyPeriodField = value
            End Set
        End Property
        
        Public Property EveryCustomerClass() As EveryValue
            Get
                Return Me.everyCustomerClassField
            End Get
            Set
                Me.everyCustomerClassField = value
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
        
        Public Property EveryARSub() As EveryValue
            Get
                Return Me.everyARSubField
            End Get
            Set
                Me.everyARSubField = value
            End Set
        End Property
        
        Public Property EveryCurrencyID() As EveryValue
            Get
                Return Me.everyCurrencyIDField
            End Get
            Set
                Me.everyCurrencyIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property has the same name as its type, DeleteRow. VB allows this, and inside this
        ''' class the name refers to the property unless it appears in a type position.
        ''' </summary>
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
    ''' Filter and summary values for the AR401000 screen, used through AR401000Content.Selection.
    ''' It has a display name, a group of filter fields, three option fields, five total fields and
    ''' its command holder, all plain stored values.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR401000Selection
        
        ''' <summary>
        ''' DisplayName is the only String here; XmlSerializer leaves it out of the output when it
        ''' is Nothing.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' The first seven Field members (Branch through CurrencyID) are the ones with EveryValue
        ''' partners on AR401000SelectionServiceCommands. Adding or renaming one here does not
        ''' change that class.
        ''' </summary>
        Private branchField As Field
        
        Private periodField As Field
        
        Private customerClassField As Field
        
        Private aRAccountField As Field
        
        Private aRSubaccountField As Field
        
        Private aRSubField As Field
        
        Private currencyIDField As Field
        
        ''' <summary>
        ''' SplitByCurrency, CustomersWithBalanceOnly, ByFinancialPeriod and ConsolidateByParent are
        ''' typed Field like the rest, so this class holds no Boolean; any conversion is left to
        ''' Field and its users.
        ''' </summary>
        Private splitByCurrencyField As Field
        
        Private customersWithBalanceOnlyField As Field
        
        Private byFinancialPeriodField As Field
        
        Private consolidateByParentField As Field
        
        ''' <summary>
        ''' The totals come in pairs with and without a Currency suffix: TotalBalance with
        ''' TotalBalanceCurrency and TotalPrepayments with TotalPrepaymentsCurrency.
        ''' TotalUnrealizedGainLoss has no suffixed partner.
        ''' </summary>
        Private totalBalanceField As Field
        
        Private totalPrepaymentsField As Field
        
        Private totalUnrealizedGainLossField As Field
        
        Private totalBalanceCurrencyField As Field
        
        Private totalPrepaymentsCurrencyField As Field
        
        ''' <summary>
        ''' Typed AR401000SelectionServiceCommands, which is the only one of the command holders in
        ''' this document that has EveryValue members.
        ''' </summary>
        Private serviceCommandsField As AR401000SelectionServiceCommands
        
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
        
        Public Property Period() As Field
            Get
                Return Me.periodField
            End Get
            Set
                Me.periodField = value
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
        
        Public Property ARSub() As Field
            Get
                Return Me.aRSubField
            End Get
            Set
                Me.aRSubField = value
            End Set
        End Property
        
        Public Property CurrencyID() As Field
            Get
                Return Me.currencyIDField
            End Get
            Set
                Me.currencyIDField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Setting this property only stores the value; nothing in this class filters or regroups
        ''' the customer rows in response.
        ''' </summary>
        Public Property SplitByCurrency() As Field
            Get
                Return Me.splitByCurrencyField
            End Get
            Set
                Me.splitByCurrencyField = value
            End Set
        End Property
        
        Public Property CustomersWithBalanceOnly() As Field
            Get
                Return Me.customersWithBalanceOnlyField
            End Get
            Set
                Me.customersWithBalanceOnlyField = value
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
        
        Public Property ConsolidateByParent() As Field
            Get
                Return Me.consolidateByParentField
            End Get
            Set
                Me.consolidateByParentField = value
            End Set
        End Property
        
        Public Property TotalBalance() As Field
            Get
                Return Me.totalBalanceField
            End Get
            Set
                Me.totalBalanceField = value
            End Set
        End Property
        
        Public Property TotalPrepayments() As Field
            Get
                Return Me.totalPrepaymentsField
            End Get
            Set
                Me.totalPrepaymentsField = value
            End Set
        End Property
        
        Public Property TotalUnrealizedGainLoss() As Field
            Get
                Return Me.totalUnrealizedGainLossField
            End Get
            Set
                Me.totalUnrealizedGainLossField = value
            End Set
        End Property
        
        Public Property TotalBalanceCurrency() As Field
            Get
                Return Me.totalBalanceCurrencyField
            End Get
            Set
                Me.totalBalanceCurrencyField = value
            End Set
        End Property
        
        Public Property TotalPrepaymentsCurrency() As Field
            Get
                Return Me.totalPrepaymentsCurrencyField
            End Get
            Set
                Me.totalPrepaymentsCurrencyField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The setter allows Nothing; with a Nothing holder, XmlSerializer leaves the nested
        ''' command element out.
        ''' </summary>
        Public Property ServiceCommands() As AR401000SelectionServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Holds the AR401000 screen actions as twelve Action properties and nothing else: no display
    ''' name and no command holder, unlike the selection and customer classes.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR401000Actions
        
        ''' <summary>
        ''' Cancel, ViewDetails, PreviousPeriod and NextPeriod are followed by four report actions,
        ''' and each of those four names appears again with a Reports suffix.
        ''' </summary>
        Private cancelField As Action
        
        Private viewDetailsField As Action
        
        Private previousPeriodField As Action
        
        Private nextPeriodField As Action
        
        Private aRBalanceByCustomerReportField As Action
        
        Private customerHistoryReportField As Action
        
        Private aRAgedPastDueReportField As Action
        
        Private aRAgedOutstandingReportField As Action
        
        ''' <summary>
        ''' The Reports-suffixed fields are separate from their unsuffixed partners; for example
        ''' ARBalanceByCustomerReportReports and ARBalanceByCustomerReport map to two different
        ''' elements and do not share a value.
        ''' </summary>
        Private aRBalanceByCustomerReportReportsField As Action
        
        Private customerHistoryReportReportsField As Action
        
        Private aRAgedPastDueReportReportsField As Action
        
        Private aRAgedOutstandingReportReportsField As Action
        
        ''' <summary>
        ''' Every accessor in this class stores or returns an Action with no side effect; storing
        ''' one here does not run anything, because this class has no logic.
        ''' </summary>
        Public Property Cancel() As Action
            Get
                Return Me.cancelField
            End Get
            Set
                Me.cancelField = value
            End Set
        End Property
        
        Public Property ViewDetails() As Action
            Get
                Return Me.viewDetailsField
            End Get
            Set
                Me.viewDetailsField = value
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
        
        Public Property ARBalanceByCustomerReportReports() As Action
            Get
                Return Me.aRBalanceByCustomerReportReportsField
            End Get
            Set
                Me.aRBalanceByCustomerReportReportsField = value
            End Set
        End Property
        
        Public Property CustomerHistoryReportReports() As Action
            Get
                Return Me.customerHistoryReportReportsField
            End Get
            Set
                Me.customerHistoryReportReportsField = value
            End Set
        End Property
        
        Public Property ARAgedPastDueReportReports() As Action
            Get
                Return Me.aRAgedPastDueReportReportsField
            End Get
            Set
                Me.aRAgedPastDueReportReportsField = value
            End Set
        End Property
        
        Public Property ARAgedOutstandingReportReports() As Action
            Get
                Return Me.aRAgedOutstandingReportReportsField
            End Get
            Set
                Me.aRAgedOutstandingReportReportsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Root of the AR401000 structure, linking the three parts by reference: Actions, Selection and
    ''' Customers. Each part is reached by its property and may be Nothing until it is set or read
    ''' from XML, since no constructor creates them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR401000Content
        
        ''' <summary>
        ''' One Actions, one Selection and one Customers per content object; Customers is a single
        ''' AR401000Customers and not a collection, so this class holds one row.
        ''' </summary>
        Private actionsField As AR401000Actions
        
        Private selectionField As AR401000Selection
        
        Private customersField As AR401000Customers
        
        ''' <summary>
        ''' The three accessors share no state, so replacing one part leaves the other two as they
        ''' were.
        ''' </summary>
        Public Property Actions() As AR401000Actions
            Get
                Return Me.actionsField
            End Get
            Set
                Me.actionsField = value
            End Set
        End Property
        
        Public Property Selection() As AR401000Selection
            Get
                Return Me.selectionField
            End Get
            Set
                Me.selectionField = value
            End Set
        End Property
        
        Public Property Customers() As AR401000Customers
            Get
                Return Me.customersField
            End Get
            Set
                Me.customersField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Outcome of one AR303020 import, with three members: a Boolean status, error text and the
    ''' keys of the record involved. It is the only class in this document with a non-String
    ''' value-type member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020ImportResult
        
        ''' <summary>
        ''' A Boolean defaults to False, so a new result, or one read from XML that lacks this
        ''' element, reports Processed as False.
        ''' </summary>
        Private processedField As Boolean
        
        ''' <summary>
        ''' Error is a VB keyword, so its property below must be written in brackets as [Error]; the
        ''' brackets do not appear in the XML element name.
        ''' </summary>
        Private errorField As String
        
        ''' <summary>
        ''' Typed AR303020PrimaryKey, whose members are Value rather than Field, so a key holds
        ''' different objects from the Field members of the record classes.
        ''' </summary>
        Private keysField As AR303020PrimaryKey
        
        Public Property Processed() As Boolean
            Get
                Return Me.processedField
            End Get
            Set
                Me.processedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Plain String; Nothing when unset. Nothing here links it to Processed, so a caller has to
        ''' check both.
        ''' </summary>
        Public Property [Error]() As String
            Get
                Return Me.errorField
            End Get
            Set
                Me.errorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' May be Nothing, because no constructor creates a key object; callers reading
        ''' Keys.Customer need a null check on Keys first.
        ''' </summary>
        Public Property Keys() As AR303020PrimaryKey
            Get
                Return Me.keysField
            End Get
            Set
                Me.keysField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Two-part key for AR303020 records, with Customer and LocationID. Both are typed Value,
    ''' unlike the Field members of the other classes, so a Field cannot be assigned to them without
    ''' a conversion.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020PrimaryKey
        
        ''' <summary>
        ''' Customer and LocationID are stored independently; this class does not check that both
        ''' are set, so a key may carry just one of them.
        ''' </summary>
        Private customerField As Value
        
        Private locationIDField As Value
        
        ''' <summary>
        ''' The getter returns the stored Value as is and the setter stores the incoming value; no
        ''' lookup or formatting happens here.
        ''' </summary>
        Public Property Customer() As Value
            Get
                Return Me.customerField
            End Get
            Set
                Me.customerField = value
            End Set
        End Property
        
        Public Property LocationID() As Value
            Get
                Return Me.locationIDField
            End Get
            Set
                Me.locationIDField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The first of six AR303020 command holders with the same three members (DeleteRow,
    ''' DialogAnswer, Attachment). Because they are distinct classes with no shared base, an
    ''' instance of one cannot be assigned to a property typed as another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GLAccountsARAccountServiceCommands
        
        ''' <summary>
        ''' Same member set as the other command holders; changing one of the six classes does not
        ''' change the others, since each declares its own fields.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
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
    ''' AR303020 record group with two Field members, ARAccount and ARSub, plus a display name and
    ''' its matching command holder. Its members mirror ARAccount and ARSub on AR401000Selection by
    ''' name only, so the two classes share no value.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GLAccountsARAccount
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Stored as given; no pairing between ARAccount and ARSub is enforced, so either one may
        ''' be set alone.
        ''' </summary>
        Private aRAccountField As Field
        
        Private aRSubField As Field
        
        ''' <summary>
        ''' Typed to match its class name, AR303020GLAccountsARAccountServiceCommands;
        ''' AR303020GLAccountsServiceCommands has the same members but cannot be assigned here.
        ''' </summary>
        Private serviceCommandsField As AR303020GLAccountsARAccountServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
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
        
        Public Property ARSub() As Field
            Get
                Return Me.aRSubField
            End Get
            Set
                Me.aRSubField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As AR303020GLAccountsARAccountServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command holder for AR303020GeneralInfoLocationContact. It has the same three members as the
    ''' other AR303020 holders and is distinct from them only by type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GeneralInfoLocationContactServiceCommands
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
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
    ''' Contact group for AR303020 with seven Field members after DisplayName: CompanyName,
    ''' Attention, Email, Web, Phone1, Phone2 and Fax. No format is checked here, so any Field value
    ''' is accepted.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GeneralInfoLocationContact
        
        Private displayNameField As String
        
        Private companyNameField As Field
        
        Private attentionField As Field
        
        Private emailField As Field
        
        Private webField As Field
        
        ''' <summary>
        ''' Phone1, Phone2 and Fax are independent members; storing a value in Phone2 leaves Phone1
        ''' as it was.
        ''' </summary>
        Private phone1Field As Field
        
        Private phone2Field As Field
        
        Private faxField As Field
        
        Private serviceCommandsField As AR303020GeneralInfoLocationContactServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property CompanyName() As Field
            Get
                Return Me.companyNameField
            End Get
            Set
                Me.companyNameField = value
            End Set
        End Property
        
        Public Property Attention() As Field
            Get
                Return Me.attentionField
            End Get
            Set
                Me.attentionField = value
            End Set
        End Property
        
        Public Property Email() As Field
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property Web() As Field
            Get
                Return Me.webField
            End Get
            Set
                Me.webField = value
            End Set
        End Property
        
        Public Property Phone1() As Field
            Get
                Return Me.phone1Field
            End Get
            Set
                Me.phone1Field = value
            End Set
        End Property
        
        Public Property Phone2() As Field
            Get
                Return Me.phone2Field
            End Get
            Set
                Me.phone2Field = value
            End Set
        End Property
        
        Public Property Fax() As Field
            Get
                Return Me.faxField
            End Get
            Set
                Me.faxField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The holder is reached only through this property; no other class in this document refers
        ''' to AR303020GeneralInfoLocationContactServiceCommands.
        ''' </summary>
        Public Property ServiceCommands() As AR303020GeneralInfoLocationContactServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command holder used by AR303020GeneralInfoLocationAddress's ServiceCommands property; it
    ''' matches the other AR303020 holders member for member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GeneralInfoLocationAddressServiceCommands
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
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
    ''' Address group for AR303020: a display name, a Validated field, six address fields and its
    ''' command holder.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GeneralInfoLocationAddress
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Validated is a Field like the address lines, so storing a new AddressLine1 does not
        ''' reset it; this class has no rule linking them.
        ''' </summary>
        Private validatedField As Field
        
        Private addressLine1Field As Field
        
        Private addressLine2Field As Field
        
        Private cityField As Field
        
        ''' <summary>
        ''' Country and State are separate Field members with no ordering or dependency between them
        ''' in this class; they can be assigned in either order.
        ''' </summary>
        Private countryField As Field
        
        Private stateField As Field
        
        Private postalCodeField As Field
        
        Private serviceCommandsField As AR303020GeneralInfoLocationAddressServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Validated() As Field
            Get
                Return Me.validatedField
            End Get
            Set
                Me.validatedField = value
            End Set
        End Property
        
        Public Property AddressLine1() As Field
            Get
                Return Me.addressLine1Field
            End Get
            Set
                Me.addressLine1Field = value
            End Set
        End Property
        
        Public Property AddressLine2() As Field
            Get
                Return Me.addressLine2Field
            End Get
            Set
                Me.addressLine2Field = value
            End Set
        End Property
        
        Public Property City() As Field
            Get
                Return Me.cityField
            End Get
            Set
                Me.cityField = value
            End Set
        End Property
        
        Public Property Country() As Field
            Get
                Return Me.countryField
            End Get
            Set
                Me.countryField = value
            End Set
        End Property
        
        Public Property State() As Field
            Get
                Return Me.stateField
            End Get
            Set
                Me.stateField = value
            End Set
        End Property
        
        Public Property PostalCode() As Field
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As AR303020GeneralInfoLocationAddressServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command holder typed into AR303020GLAccounts.ServiceCommands. It has the same members as
    ''' AR303020GLAccountsARAccountServiceCommands but is a separate type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GLAccountsServiceCommands
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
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
    ''' Account group for AR303020 with SameAsDefaultLocationS followed by three Account and Sub
    ''' pairs: Sales, Discount and Freight. No pair is checked for completeness here.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GLAccounts
        
        Private displayNameField As String
        
        ''' <summary>
        ''' The trailing capital S is part of the name and therefore part of the XML element name;
        ''' dropping it would stop this property from matching that element.
        ''' </summary>
        Private sameAsDefaultLocationSField As Field
        
        ''' <summary>
        ''' Each Account field is followed by its Sub field; both are plain Field members that
        ''' XmlSerializer treats as two separate elements.
        ''' </summary>
        Private salesAccountField As Field
        
        Private salesSubField As Field
        
        Private discountAccountField As Field
        
        Private discountSubField As Field
        
        Private freightAccountField As Field
        
        Private freightSubField As Field
        
        ''' <summary>
        ''' Typed AR303020GLAccountsServiceCommands, not the ARAccount variant declared earlier,
        ''' even though the two have the same members.
        ''' </summary>
        Private serviceCommandsField As AR303020GLAccountsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property SameAsDefaultLocationS() As Field
            Get
                Return Me.sameAsDefaultLocationSField
            End Get
            Set
                Me.sameAsDefaultLocationSField = value
            End Set
        End Property
        
        Public Property SalesAccount() As Field
            Get
                Return Me.salesAccountField
            End Get
            Set
                Me.salesAccountField = value
            End Set
        End Property
        
        Public Property SalesSub() As Field
            Get
                Return Me.salesSubField
            End Get
            Set
                Me.salesSubField = value
            End Set
        End Property
        
        Public Property DiscountAccount() As Field
            Get
                Return Me.discountAccountField
            End Get
            Set
                Me.discountAccountField = value
            End Set
        End Property
        
        Public Property DiscountSub() As Field
            Get
                Return Me.discountSubField
            End Get
            Set
                Me.discountSubField = value
            End Set
        End Property
        
        Public Property FreightAccount() As Field
            Get
                Return Me.freightAccountField
            End Get
            Set
                Me.freightAccountField = value
            End Set
        End Property
        
        Public Property FreightSub() As Field
            Get
                Return Me.freightSubField
            End Get
            Set
                Me.freightSubField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As AR303020GLAccountsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command holder used by AR303020GeneralInfoShippingInstructions; it matches the other
    ''' AR303020 holders member for member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GeneralInfoShippingInstructionsServiceCommands
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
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
    ''' Shipping group for AR303020 with thirteen Field members after DisplayName, from Warehouse
    ''' through Calendar, plus its command holder. None of them is checked or linked to another in
    ''' this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GeneralInfoShippingInstructions
        
        Private displayNameField As String
        
        Private warehouseField As Field
        
        Private shipViaField As Field
        
        Private shippingTermsField As Field
        
        Private shippingZoneField As Field
        
        ''' <summary>
        ''' The name starts with a lower-case f followed by OBPoint, giving fOBPointField; only the
        ''' public FOBPoint property name affects the XML.
        ''' </summary>
        Private fOBPointField As Field
        
        Private residentialDeliveryField As Field
        
        Private saturdayDeliveryField As Field
        
        Private insuranceField As Field
        
        ''' <summary>
        ''' ResidentialDelivery, SaturdayDelivery, Insurance and FedExGroundCollect are Field-typed
        ''' like the rest, so no Boolean default applies to them here.
        ''' </summary>
        Private fedExGroundCollectField As Field
        
        Private shippingRuleField As Field
        
        Private orderPriorityField As Field
        
        ''' <summary>
        ''' Typed Field rather than a number, so this class performs no range or overflow check on
        ''' the lead time.
        ''' </summary>
        Private leadTimeDaysField As Field
        
        Private calendarField As Field
        
        ''' <summary>
        ''' Typed AR303020GeneralInfoShippingInstructionsServiceCommands, the holder declared just
        ''' before this class.
        ''' </summary>
        Private serviceCommandsField As AR303020GeneralInfoShippingInstructionsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Warehouse() As Field
            Get
                Return Me.warehouseField
            End Get
            Set
                Me.warehouseField = value
            End Set
        End Property
        
        Public Property ShipVia() As Field
            Get
                Return Me.shipViaField
            End Get
            Set
                Me.shipViaField = value
            End Set
        End Property
        
        Public Property ShippingTerms() As Field
            Get
                Return Me.shippingTermsField
            End Get
            Set
                Me.shippingTermsField = value
            End Set
        End Property
        
        Public Property ShippingZone() As Field
            Get
                Return Me.shippingZoneField
            End Get
            Set
                Me.shippingZoneField = value
            End Set
        End Property
        
        Public Property FOBPoint() As Field
            Get
                Return Me.fOBPointField
            End Get
            Set
                Me.fOBPointField = value
            End Set
        End Property
        
        Public Property ResidentialDelivery() As Field
            Get
                Return Me.residentialDeliveryField
            End Get
            Set
                Me.residentialDeliveryField = value
            End Set
        End Property
        
        Public Property SaturdayDelivery() As Field
            Get
                Return Me.saturdayDeliveryField
            End Get
            Set
                Me.saturdayDeliveryField = value
            End Set
        End Property
        
        Public Property Insurance() As Field
            Get
                Return Me.insuranceField
            End Get
            Set
                Me.insuranceField = value
            End Set
        End Property
        
        Public Property FedExGroundCollect() As Field
            Get
                Return Me.fedExGroundCollectField
            End Get
            Set
                Me.fedExGroundCollectField = value
            End Set
        End Property
        
        Public Property ShippingRule() As Field
            Get
                Return Me.shippingRuleField
            End Get
            Set
                Me.shippingRuleField = value
            End Set
        End Property
        
        Public Property OrderPriority() As Field
            Get
                Return Me.orderPriorityField
            End Get
            Set
                Me.orderPriorityField = value
            End Set
        End Property
        
        Public Property LeadTimeDays() As Field
            Get
                Return Me.leadTimeDaysField
            End Get
            Set
                Me.leadTimeDaysField = value
            End Set
        End Property
        
        Public Property Calendar() As Field
            Get
                Return Me.calendarField
            End Get
            Set
                Me.calendarField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As AR303020GeneralInfoShippingInstructionsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' The sixth AR303020 command holder, with the same three members as the other five. No class
    ''' in this document has a property of this type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class AR303020GeneralInfoLocationSettingsServiceCommands
        
        ''' <summary>
        ''' DeleteRow, DialogAnswer and Attachment are stored independently, as in the other
        ''' holders, so setting one does not clear or replace the other two.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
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
    
End Namespace

' Defines the data objects that an XML web service client sends and receives for logins, message
' delivery options, voucher and stock records, merchant details, municipal payments, electricity
' sales and recharge results. BaseResponse holds a numeric code and a message that each class here
' ending in ResponseData inherits. The XmlInclude list on BaseResponse tells XmlSerializer which
' derived types it may meet where a BaseResponse is declared, and it marks those with xsi:type.
' The smaller entry classes are nested inside the responses, either as arrays or as single child
' objects. None of the classes has logic: each property reads and writes one private field, and
' the property names and their declaration order set the XML element names and their sequence.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace NorreLio.Obberen.Common.Settings.NashuaWS
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class LoginResponseData
        Inherits BaseResponse
        
        ''' <summary>
        ''' Base-class members are serialized first, so the elements come in this order:
        ''' ResponseCode, ResponseMessage, SessionID, MerchantID, MerchantType, SessionVar,
        ''' SessionKey, SessionKeyCheck. When SessionID is absent from the XML its setter is never
        ''' called, so it reads 0, the same as an explicit &lt;SessionID&gt;0&lt;/SessionID&gt;.
        ''' </summary>
        Private sessionIDField As Integer
        
        ''' <summary>
        ''' XmlConvert parses this value. Text such as "12a", or an empty element, makes the whole
        ''' deserialization throw instead of yielding 0.
        ''' </summary>
        Private merchantIDField As Integer
        
        ''' <summary>
        ''' The enum travels by member name. A name that MerchantType does not define makes
        ''' deserialization fail. An absent element leaves the enum at its zero value.
        ''' </summary>
        Private merchantTypeField As MerchantType
        
        ''' <summary>
        ''' A string stays Nothing when its element is absent, and XmlSerializer writes no element
        ''' for a Nothing string. A round trip therefore keeps two cases apart: Nothing means no
        ''' element, and "" means an empty element.
        ''' </summary>
        Private sessionVarField As String
        
        ''' <summary>
        ''' SessionKey and SessionKeyCheck are independent strings. Nothing in this class compares
        ''' them or derives one from the other, so any check between them falls to the caller.
        ''' </summary>
        Private sessionKeyField As String
        
        Private sessionKeyCheckField As String
        
        Public Property SessionID() As Integer
            Get
                ' This is a plain accessor. Because the class carries DebuggerStepThrough, the
                ' debugger steps over this body instead of stopping inside it.
                Return Me.sessionIDField
            End Get
            Set
                ' The setter does no validation. Any Integer, including a negative one, is stored
                ' and serialized as given.
                Me.sessionIDField = value
            End Set
        End Property
        
        Public Property MerchantID() As Integer
            Get
                Return Me.merchantIDField
            End Get
            Set
                Me.merchantIDField = value
            End Set
        End Property
        
        Public Property MerchantType() As MerchantType
            Get
                Return Me.merchantTypeField
            End Get
            Set
                Me.merchantTypeField = value
            End Set
        End Property
        
        Public Property SessionVar() As String
            Get
                Return Me.sessionVarField
            End Get
            Set
                Me.sessionVarField = value
            End Set
        End Property
        
        Public Property SessionKey() As String
            Get
                Return Me.sessionKeyField
            End Get
            Set
                Me.sessionKeyField = value
            End Set
        End Property
        
        Public Property SessionKeyCheck() As String
            Get
                Return Me.sessionKeyCheckField
            End Get
            Set
                Me.sessionKeyCheckField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MunicipalityListResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MunicipalityReprintResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MunicipalityConfirmResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MunicipalityValidateResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectricityVendResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ElectricityStartTransactionResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetProductResponseDataBundles)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ListGetProductResponseDataBundles)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MTNPinlessRechargeResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(_8TAPinlessRechargeResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CellCStatusCheckResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CellCPinlessRechargeResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VodacomPinlessRechargeResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MTNPinlessValidateResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(_8TAPinlessValidateResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VodacomPinlessValidateResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AirtimeVoucherCodesResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AirtimeVendorsResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VoucherStockLevelsResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VoucherOrderResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MerchantBalanceResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetMerchantDetailsResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ReconciliationResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LoginResponseData))>  _
    Partial Public Class BaseResponse
        
        ''' <summary>
        ''' XmlSerializer accepts a derived type through a BaseResponse-typed reference only if that
        ''' type is named in the XmlInclude list above. Serializing an unlisted subclass that way
        ''' throws InvalidOperationException. A new response class needs both Inherits BaseResponse
        ''' and an entry in that list.
        ''' </summary>
        Private responseCodeField As Integer
        
        ''' <summary>
        ''' The message is free text, and this class does not tie it to ResponseCode. A response may
        ''' carry a code with a Nothing message, or the reverse.
        ''' </summary>
        Private responseMessageField As String
        
        ''' <summary>
        ''' Base members are emitted before derived ones, so ResponseCode and ResponseMessage lead
        ''' the element sequence of every subclass. Renaming either one renames that element in
        ''' every derived response at once.
        ''' </summary>
        Public Property ResponseCode() As Integer
            Get
                Return Me.responseCodeField
            End Get
            Set
                Me.responseCodeField = value
            End Set
        End Property
        
        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set
                Me.responseMessageField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class DeliveryParamEntry
        
        ''' <summary>
        ''' This is a key/value pair with no uniqueness rule. A DeliveryParams array can hold two
        ''' entries with the same ParamKey, and nothing here chooses between them.
        ''' </summary>
        Private paramKeyField As String
        
        ''' <summary>
        ''' The value is kept as raw text. Any typing or parsing of it happens wherever the key is
        ''' read.
        ''' </summary>
        Private paramValueField As String
        
        Public Property ParamKey() As String
            Get
                Return Me.paramKeyField
            End Get
            Set
                Me.paramKeyField = value
            End Set
        End Property
        
        Public Property ParamValue() As String
            Get
                Return Me.paramValueField
            End Get
            Set
                Me.paramValueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class DeliveryOptions
        
        ''' <summary>
        ''' No member of DeliveryOptions is required here. An instance with only AdapterName set
        ''' serializes as that single element, and the Nothing strings are omitted.
        ''' </summary>
        Private adapterNameField As String
        
        Private senderNameField As String
        
        Private senderAddressField As String
        
        ''' <summary>
        ''' The recipient and sender fields are separate strings. The class neither formats nor
        ''' combines them.
        ''' </summary>
        Private recipientNameField As String
        
        Private recipientAddressField As String
        
        Private subjectField As String
        
        ''' <summary>
        ''' The template is stored verbatim. No placeholders are expanded in this class, and
        ''' DeliveryParams is not consulted here.
        ''' </summary>
        Private messageTemplateField As String
        
        ''' <summary>
        ''' The backing array defaults to Nothing. The serializer then writes no DeliveryParams
        ''' element at all.
        ''' </summary>
        Private deliveryParamsField() As DeliveryParamEntry
        
        Public Property AdapterName() As String
            Get
                Return Me.adapterNameField
            End Get
            Set
                Me.adapterNameField = value
            End Set
        End Property
        
        Public Property SenderName() As String
            Get
                Return Me.senderNameField
            End Get
            Set
                Me.senderNameField = value
            End Set
        End Property
        
        Public Property SenderAddress() As String
            Get
                Return Me.senderAddressField
            End Get
            Set
                Me.senderAddressField = value
            End Set
        End Property
        
        Public Property RecipientName() As String
            Get
                Return Me.recipientNameField
            End Get
            Set
                Me.recipientNameField = value
            End Set
        End Property
        
        Public Property RecipientAddress() As String
            Get
                Return Me.recipientAddressField
            End Get
            Set
                Me.recipientAddressField = value
            End Set
        End Property
        
        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set
                Me.subjectField = value
            End Set
        End Property
        
        Public Property MessageTemplate() As String
            Get
                Return Me.messageTemplateField
            End Get
            Set
                Me.messageTemplateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The array is written as a DeliveryParams wrapper with one DeliveryParamEntry element per
        ''' item. With IsNullable set to false, a Nothing slot gets no element and no xsi:nil
        ''' marker, so a three-item array with one Nothing reads back as two entries.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property DeliveryParams() As DeliveryParamEntry()
            Get
                ' The getter returns the stored array reference itself. A caller who changes an
                ' element of the returned array changes this object's contents too.
                Return Me.deliveryParamsField
            End Get
            Set
                ' A zero-length array serializes as an empty DeliveryParams wrapper, while Nothing
                ' serializes as no wrapper. Readers should therefore expect both Nothing and
                ' empty.
                Me.deliveryParamsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class VoucherRequestEntry
        
        ''' <summary>
        ''' VoucherCode is a string, so codes with leading zeros or letters survive the trip
        ''' unchanged.
        ''' </summary>
        Private voucherCodeField As String
        
        ''' <summary>
        ''' Quantity has no range check. Zero or negative values pass straight into the XML, and an
        ''' absent element reads back as 0.
        ''' </summary>
        Private quantityField As Integer
        
        Public Property VoucherCode() As String
            Get
                Return Me.voucherCodeField
            End Get
            Set
                Me.voucherCodeField = value
            End Set
        End Property
        
        Public Property Quantity() As Integer
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class MuncipalityList
        
        ''' <summary>
        ''' This class holds one name/value pair. The spelling of the class name becomes its XML
        ''' type name, and array items of this type, when no item name is set, are written as
        ''' MuncipalityList elements.
        ''' </summary>
        Private municipalityNameField As String
        
        ''' <summary>
        ''' The value is a string. No numeric form is assumed or parsed here.
        ''' </summary>
        Private municipalityValueField As String
        
        Public Property MunicipalityName() As String
            Get
                Return Me.municipalityNameField
            End Get
            Set
                Me.municipalityNameField = value
            End Set
        End Property
        
        Public Property MunicipalityValue() As String
            Get
                Return Me.municipalityValueField
            End Get
            Set
                Me.municipalityValueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class MunicipalRequestResponse
        
        ''' <summary>
        ''' Every member of this class is a String, including the amounts and date-times, so the
        ''' serializer parses no numbers or dates. Text such as "100.00" arrives as-is, and callers
        ''' must convert it themselves and choose a culture when they do.
        ''' </summary>
        Private accountNoField As String
        
        Private acknowledgementTypeField As String
        
        Private messageIdField As String
        
        ''' <summary>
        ''' AmountPaid and PaymentFees are text. Adding them requires the caller to parse both
        ''' strings first; concatenating "10" and "2" gives "102".
        ''' </summary>
        Private amountPaidField As String
        
        Private paymentFeesField As String
        
        ''' <summary>
        ''' No date format is enforced. Whatever text the service sends is kept, and it is never
        ''' compared with ReceiptDateAndTime.
        ''' </summary>
        Private responseDateTimeField As String
        
        ''' <summary>
        ''' This result code is a string of its own. This class does not inherit BaseResponse, so it
        ''' is unrelated to the Integer ResponseCode of the response that wraps it.
        ''' </summary>
        Private resultCodeField As String
        
        Private transactionStatusField As String
        
        Private recieptNumberField As String
        
        Private municipalAccountNumberField As String
        
        Private receiptDateAndTimeField As String
        
        Public Property AccountNo() As String
            Get
                Return Me.accountNoField
            End Get
            Set
                Me.accountNoField = value
            End Set
        End Property
        
        Public Property AcknowledgementType() As String
            Get
                Return Me.acknowledgementTypeField
            End Get
            Set
                Me.acknowledgementTypeField = value
            End Set
        End Property
        
        Public Property MessageId() As String
            Get
                Return Me.messageIdField
            End Get
            Set
                Me.messageIdField = value
            End Set
        End Property
        
        Public Property AmountPaid() As String
            Get
                Return Me.amountPaidField
            End Get
            Set
                Me.amountPaidField = value
            End Set
        End Property
        
        Public Property PaymentFees() As String
            Get
                Return Me.paymentFeesField
            End Get
            Set
                Me.paymentFeesField = value
            End Set
        End Property
        
        Public Property ResponseDateTime() As String
            Get
                Return Me.responseDateTimeField
            End Get
            Set
                Me.responseDateTimeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The lower-case property name becomes the element name resultCode. XML names are
        ''' case-sensitive, so writing ResultCode would stop matching documents that use the current
        ''' name.
        ''' </summary>
        Public Property resultCode() As String
            Get
                Return Me.resultCodeField
            End Get
            Set
                Me.resultCodeField = value
            End Set
        End Property
        
        Public Property TransactionStatus() As String
            Get
                Return Me.transactionStatusField
            End Get
            Set
                Me.transactionStatusField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The element name follows this spelling exactly. Changing the spelling changes the
        ''' element name, and existing documents would then deserialize with this field left
        ''' Nothing.
        ''' </summary>
        Public Property RecieptNumber() As String
            Get
                Return Me.recieptNumberField
            End Get
            Set
                Me.recieptNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' This value is stored apart from AccountNo. Nothing here checks that the two match.
        ''' </summary>
        Public Property MunicipalAccountNumber() As String
            Get
                Return Me.municipalAccountNumberField
            End Get
            Set
                Me.municipalAccountNumberField = value
            End Set
        End Property
        
        Public Property ReceiptDateAndTime() As String
            Get
                Return Me.receiptDateAndTimeField
            End Get
            Set
                Me.receiptDateAndTimeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class CustomerEntry
        
        ''' <summary>
        ''' This is a generic name/value pair for customer data. The set of names is decided by the
        ''' service, not by this class.
        ''' </summary>
        Private customerEntryNameField As String
        
        Private customerEntryValueField As String
        
        Public Property CustomerEntryName() As String
            Get
                Return Me.customerEntryNameField
            End Get
            Set
                Me.customerEntryNameField = value
            End Set
        End Property
        
        Public Property CustomerEntryValue() As String
            Get
                Return Me.customerEntryValueField
            End Get
            Set
                Me.customerEntryValueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class VendorProductEntry
        
        ''' <summary>
        ''' This is a name/value pair describing one vendor product. An
        ''' ElectricityStartTransactionResponseData carries an array of them.
        ''' </summary>
        Private vendorProductNameField As String
        
        Private vendorProductValueField As String
        
        Public Property VendorProductName() As String
            Get
                Return Me.vendorProductNameField
            End Get
            Set
                Me.vendorProductNameField = value
            End Set
        End Property
        
        Public Property VendorProductValue() As String
            Get
                Return Me.vendorProductValueField
            End Get
            Set
                Me.vendorProductValueField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class AirtimeVoucherCodeEntry
        
        ''' <summary>
        ''' The face value and airtime value are strings, so no arithmetic or comparison happens
        ''' here. Callers must parse them before treating them as amounts.
        ''' </summary>
        Private voucherNameField As String
        
        Private vendorNameField As String
        
        Private descriptionField As String
        
        Private faceValueField As String
        
        Private airtimeValueField As String
        
        ''' <summary>
        ''' The instructions are four fixed slots rather than an array. A fifth line has nowhere to
        ''' go without a new member, and unused slots stay Nothing and are omitted from the XML.
        ''' </summary>
        Private instruction01Field As String
        
        Private instruction02Field As String
        
        Private instruction03Field As String
        
        Private instruction04Field As String
        
        ''' <summary>
        ''' This field is stored and serialized like the others, and no code here interprets it.
        ''' </summary>
        Private airwindowField As String
        
        Public Property VoucherName() As String
            Get
                Return Me.voucherNameField
            End Get
            Set
                Me.voucherNameField = value
            End Set
        End Property
        
        Public Property VendorName() As String
            Get
                Return Me.vendorNameField
            End Get
            Set
                Me.vendorNameField = value
            End Set
        End Property
        
        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        Public Property FaceValue() As String
            Get
                Return Me.faceValueField
            End Get
            Set
                Me.faceValueField = value
            End Set
        End Property
        
        Public Property AirtimeValue() As String
            Get
                Return Me.airtimeValueField
            End Get
            Set
                Me.airtimeValueField = value
            End Set
        End Property
        
        Public Property Instruction01() As String
            Get
                Return Me.instruction01Field
            End Get
            Set
                Me.instruction01Field = value
            End Set
        End Property
        
        Public Property Instruction02() As String
            Get
                Return Me.instruction02Field
            End Get
            Set
                Me.instruction02Field = value
            End Set
        End Property
        
        Public Property Instruction03() As String
            Get
                Return Me.instruction03Field
            End Get
            Set
                Me.instruction03Field = value
            End Set
        End Property
        
        Public Property Instruction04() As String
            Get
                Return Me.instruction04Field
            End Get
            Set
                Me.instruction04Field = value
            End Set
        End Property
        
        Public Property Airwindow() As String
            Get
                Return Me.airwindowField
            End Get
            Set
                Me.airwindowField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class AirtimeVendorEntry
        
        ''' <summary>
        ''' This class pairs a vendor name with a string serial. Nothing in it enforces uniqueness
        ''' across instances.
        ''' </summary>
        Private vendorNameField As String
        
        Private uniqueSerialField As String
        
        Public Property VendorName() As String
            Get
                Return Me.vendorNameField
            End Get
            Set
                Me.vendorNameField = value
            End Set
        End Property
        
        Public Property UniqueSerial() As String
            Get
                Return Me.uniqueSerialField
            End Get
            Set
                Me.uniqueSerialField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class StockLevelEntry
        
        ''' <summary>
        ''' VoucherCode is shared by name with VoucherRequestEntry and VoucherResponseEntry, but no
        ''' code in this file relates the three classes.
        ''' </summary>
        Private voucherCodeField As String
        
        ''' <summary>
        ''' StockLevel is numeric, unlike most entry members. XmlConvert parses it, so "7" reads as
        ''' 7, and text that is not a number makes deserialization throw.
        ''' </summary>
        Private stockLevelField As Integer
        
        ''' <summary>
        ''' Decimal keeps base-10 amounts exact, and XmlConvert reads it without regard to culture.
        ''' "12.50" becomes 12.5 on any locale, while "12,50" throws.
        ''' </summary>
        Private costPriceField As Decimal
        
        Public Property VoucherCode() As String
            Get
                Return Me.voucherCodeField
            End Get
            Set
                Me.voucherCodeField = value
            End Set
        End Property
        
        Public Property StockLevel() As Integer
            Get
                Return Me.stockLevelField
            End Get
            Set
                Me.stockLevelField = value
            End Set
        End Property
        
        Public Property CostPrice() As Decimal
            Get
                Return Me.costPriceField
            End Get
            Set
                Me.costPriceField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class VoucherResponseEntry
        
        ''' <summary>
        ''' These are string fields returned for one voucher. VoucherCode repeats the member name
        ''' used in the request entries.
        ''' </summary>
        Private voucherCodeField As String
        
        Private s1Field As String
        
        Private s2Field As String
        
        Private s3Field As String
        
        ''' <summary>
        ''' The PIN is held as a string, so leading zeros survive. As an Integer, "0123" would
        ''' become 123.
        ''' </summary>
        Private pinField As String
        
        ''' <summary>
        ''' The check digit is stored as text. This class does not verify it against Pin or the
        ''' other fields.
        ''' </summary>
        Private checkDigitField As String
        
        ''' <summary>
        ''' The expiry date is kept as received. No DateTime parsing happens here, so the format is
        ''' whatever the service sends.
        ''' </summary>
        Private expiryDateField As String
        
        Public Property VoucherCode() As String
            Get
                Return Me.voucherCodeField
            End Get
            Set
                Me.voucherCodeField = value
            End Set
        End Property
        
        Public Property S1() As String
            Get
                Return Me.s1Field
            End Get
            Set
                Me.s1Field = value
            End Set
        End Property
        
        Public Property S2() As String
            Get
                Return Me.s2Field
            End Get
            Set
                Me.s2Field = value
            End Set
        End Property
        
        Public Property S3() As String
            Get
                Return Me.s3Field
            End Get
            Set
                Me.s3Field = value
            End Set
        End Property
        
        Public Property Pin() As String
            Get
                Return Me.pinField
            End Get
            Set
                Me.pinField = value
            End Set
        End Property
        
        Public Property CheckDigit() As String
            Get
                Return Me.checkDigitField
            End Get
            Set
                Me.checkDigitField = value
            End Set
        End Property
        
        Public Property ExpiryDate() As String
            Get
                Return Me.expiryDateField
            End Get
            Set
                Me.expiryDateField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class MerchantDetailsEntry
        
        ''' <summary>
        ''' This is a flat record of store, owner, contact and address data. Declaration order sets
        ''' the element sequence: store fields, then the person, then contact details, then two
        ''' four-line address blocks, each followed by its code.
        ''' </summary>
        Private storeNameField As String
        
        Private merchantAccountField As String
        
        ''' <summary>
        ''' The Title enum is written by member name. An unknown name in the XML makes
        ''' deserialization throw, and an absent element leaves the enum's zero value.
        ''' </summary>
        Private titleField As Title
        
        Private firstnameField As String
        
        Private lastNameField As String
        
        ''' <summary>
        ''' The ID number is a string, so leading zeros and any non-digit characters are kept
        ''' exactly.
        ''' </summary>
        Private iDNumberField As String
        
        ''' <summary>
        ''' Telephone, Facsimile and Mobile are separate strings. None is validated or normalized in
        ''' this class.
        ''' </summary>
        Private telephoneField As String
        
        Private facsimileField As String
        
        Private mobileField As String
        
        Private emailField As String
        
        ''' <summary>
        ''' The registration numbers are plain text. Both may be Nothing, in which case no element
        ''' is written.
        ''' </summary>
        Private vatRegNoField As String
        
        Private companyRegNoField As String
        
        Private storeCodeField As String
        
        ''' <summary>
        ''' Address01 through Address04 are fixed lines. A shorter address leaves the later lines
        ''' Nothing, and those are then omitted from the XML.
        ''' </summary>
        Private address01Field As String
        
        Private address02Field As String
        
        Private address03Field As String
        
        Private address04Field As String
        
        ''' <summary>
        ''' AddressCode belongs to the Address01 to Address04 block. PostalCode plays the same role
        ''' for the Postal lines, and the two blocks are never merged here.
        ''' </summary>
        Private addressCodeField As String
        
        ''' <summary>
        ''' The Postal lines mirror the Address lines one for one but are stored independently.
        ''' Copying between the blocks is left to callers.
        ''' </summary>
        Private postal01Field As String
        
        Private postal02Field As String
        
        Private postal03Field As String
        
        Private postal04Field As String
        
        Private postalCodeField As String
        
        Public Property StoreName() As String
            Get
                Return Me.storeNameField
            End Get
            Set
                Me.storeNameField = value
            End Set
        End Property
        
        Public Property MerchantAccount() As String
            Get
                Return Me.merchantAccountField
            End Get
            Set
                Me.merchantAccountField = value
            End Set
        End Property
        
        Public Property Title() As Title
            Get
                Return Me.titleField
            End Get
            Set
                Me.titleField = value
            End Set
        End Property
        
        Public Property Firstname() As String
            Get
                Return Me.firstnameField
            End Get
            Set
                Me.firstnameField = value
            End Set
        End Property
        
        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set
                Me.lastNameField = value
            End Set
        End Property
        
        Public Property IDNumber() As String
            Get
                Return Me.iDNumberField
            End Get
            Set
                Me.iDNumberField = value
            End Set
        End Property
        
        Public Property Telephone() As String
            Get
                Return Me.telephoneField
            End Get
            Set
                Me.telephoneField = value
            End Set
        End Property
        
        Public Property Facsimile() As String
            Get
                Return Me.facsimileField
            End Get
            Set
                Me.facsimileField = value
            End Set
        End Property
        
        Public Property Mobile() As String
            Get
                Return Me.mobileField
            End Get
            Set
                Me.mobileField = value
            End Set
        End Property
        
        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set
                Me.emailField = value
            End Set
        End Property
        
        Public Property VatRegNo() As String
            Get
                Return Me.vatRegNoField
            End Get
            Set
                Me.vatRegNoField = value
            End Set
        End Property
        
        Public Property CompanyRegNo() As String
            Get
                Return Me.companyRegNoField
            End Get
            Set
                Me.companyRegNoField = value
            End Set
        End Property
        
        Public Property StoreCode() As String
            Get
                Return Me.storeCodeField
            End Get
            Set
                Me.storeCodeField = value
            End Set
        End Property
        
        Public Property Address01() As String
            Get
                Return Me.address01Field
            End Get
            Set
                Me.address01Field = value
            End Set
        End Property
        
        Public Property Address02() As String
            Get
                Return Me.address02Field
            End Get
            Set
                Me.address02Field = value
            End Set
        End Property
        
        Public Property Address03() As String
            Get
                Return Me.address03Field
            End Get
            Set
                Me.address03Field = value
            End Set
        End Property
        
        Public Property Address04() As String
            Get
                Return Me.address04Field
            End Get
            Set
                Me.address04Field = value
            End Set
        End Property
        
        Public Property AddressCode() As String
            Get
                Return Me.addressCodeField
            End Get
            Set
                Me.addressCodeField = value
            End Set
        End Property
        
        Public Property Postal01() As String
            Get
                Return Me.postal01Field
            End Get
            Set
                Me.postal01Field = value
            End Set
        End Property
        
        Public Property Postal02() As String
            Get
                Return Me.postal02Field
            End Get
            Set
                Me.postal02Field = value
            End Set
        End Property
        
        Public Property Postal03() As String
            Get
                Return Me.postal03Field
            End Get
            Set
                Me.postal03Field = value
            End Set
        End Property
        
        Public Property Postal04() As String
            Get
                Return Me.postal04Field
            End Get
            Set
                Me.postal04Field = value
            End Set
        End Property
        
        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set
                Me.postalCodeField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class MunicipalityListResponseData
        Inherits BaseResponse
        
        ''' <summary>
        ''' This property has no XmlArrayItem attribute. The wrapper element is therefore named
        ''' muncipalityList, after the property, and each item element is named MuncipalityList,
        ''' after the type; the two names differ only in the case of the first letter.
        ''' </summary>
        Private muncipalityListField() As MuncipalityList
        
        ''' <summary>
        ''' The lower-case name makes the element transactionReference here. The other municipality
        ''' responses use TransactionReference, and the two spellings are distinct XML names.
        ''' </summary>
        Private transactionReferenceField As String
        
        ''' <summary>
        ''' The stored array is returned by reference, and Nothing means the wrapper element was
        ''' absent.
        ''' </summary>
        Public Property muncipalityList() As MuncipalityList()
            Get
                Return Me.muncipalityListField
            End Get
            Set
                Me.muncipalityListField = value
            End Set
        End Property
        
        Public Property transactionReference() As String
            Get
                Return Me.transactionReferenceField
            End Get
            Set
                Me.transactionReferenceField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class MunicipalityReprintResponseData
        Inherits BaseResponse
        
        ''' <summary>
        ''' This is a single nested child element named mResponse. When it is Nothing, the element
        ''' is omitted and the municipal details are simply missing.
        ''' </summary>
        Private mResponseField As MunicipalRequestResponse
        
        ''' <summary>
        ''' This field uses the capitalized TransactionReference, unlike the list response. It
        ''' shares the same element name with the confirm and validate responses.
        ''' </summary>
        Private transactionReferenceField As String
        
        Public Property mResponse() As MunicipalRequestResponse
            Get
                Return Me.mResponseField
            End Get
            Set
                Me.mResponseField = value
            End Set
        End Property
        
        Public Property TransactionReference() As String
            Get
                Return Me.transactionReferenceField
            End Get
            Set
                Me.transactionReferenceField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class MunicipalityConfirmResponseData
        Inherits BaseResponse
        
        ''' <summary>
        ''' Amounts appear in two places. The Decimal TransactionAmount, MerchantFee and
        ''' MerchantBalance sit at this level, and the string AmountPaid and PaymentFees sit inside
        ''' mResponse. No code here keeps them consistent.
        ''' </summary>
        Private orderNumberField As String
        
        ''' <summary>
        ''' MerchantBalance reads 0 when its element is absent. A zero balance and a missing balance
        ''' therefore look the same to callers.
        ''' </summary>
        Private merchantBalanceField As Decimal
        
        Private merchantFeeField As Decimal
        
        ''' <summary>
        ''' Both amounts are Decimal and stored exactly as received. An amount of 20.00 with a fee
        ''' of 1.50 is not totalled or checked against MerchantBalance here.
        ''' </summary>
        Private transactionAmountField As Decimal
        
        Private mResponseField As MunicipalRequestResponse
        
        Private transactionReferenceField As String
        
        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                Me.orderNumberField = value
            End Set
        End Property
        
        Public Property MerchantBalance() As Decimal
            Get
                Return Me.merchantBalanceField
            End Get
            Set
                Me.merchantBalanceField = value
            End Set
        End Property
        
        Public Property MerchantFee() As Decimal
            Get
                Return Me.merchantFeeField
            End Get
            Set
                Me.merchantFeeField = value
            End Set
        End Property
        
        Public Property TransactionAmount() As Decimal
            Get
                Return Me.transactionAmountField
            End Get
            Set
                Me.transactionAmountField = value
            End Set
        End Property
        
        Public Property mResponse() As MunicipalRequestResponse
            Get
                Return Me.mResponseField
            End Get
            Set
                Me.mResponseField = value
            End Set
        End Property
        
        Public Property TransactionReference() As String
            Get
                Return Me.transactionReferenceField
            End Get
            Set
                Me.transactionReferenceField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class MunicipalityValidateResponseData
        Inherits BaseResponse
        
        ''' <summary>
        ''' This class has the same members as the reprint response, MunicipalRequestResponse plus
        ''' TransactionReference, in the same order. Both classes therefore produce matching element
        ''' sequences after the inherited code and message.
        ''' </summary>
        Private mResponseField As MunicipalRequestResponse
        
        Private transactionReferenceField As String
        
        Public Property mResponse() As MunicipalRequestResponse
            Get
                Return Me.mResponseField
            End Get
            Set
                Me.mResponseField = value
            End Set
        End Property
        
        Public Property TransactionReference() As String
            Get
                Return Me.transactionReferenceField
            End Get
            Set
                Me.transactionReferenceField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class ElectricityVendResponseData
        Inherits BaseResponse
        
        ''' <summary>
        ''' ReferenceNum is a string, so values with leading zeros or letters pass through
        ''' unchanged.
        ''' </summary>
        Private referenceNumField As String
        
        Private customerEntriesField() As CustomerEntry
        
        Public Property ReferenceNum() As String
            Get
                Return Me.referenceNumField
            End Get
            Set
                Me.referenceNumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Each CustomerEntry is written under the CustomerEntries wrapper, and Nothing items are
        ''' skipped because IsNullable is false. The count that comes back can be lower than the
        ''' count that was sent.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property CustomerEntries() As CustomerEntry()
            Get
                Return Me.customerEntriesField
            End Get
            Set
                Me.customerEntriesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class ElectricityStartTransactionResponseData
        Inherits BaseResponse
        
        ''' <summary>
        ''' This class carries a reference string like the vend response, but it lists vendor
        ''' products instead of customer entries.
        ''' </summary>
        Private referenceNumField As String
        
        Private vendorProductsField() As VendorProductEntry
        
        Public Property ReferenceNum() As String
            Get
                Return Me.referenceNumField
            End Get
            Set
                Me.referenceNumField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Items are written as VendorProductEntry elements, and Nothing slots are dropped. An
        ''' absent wrapper leaves the property Nothing, while an empty wrapper yields a zero-length
        ''' array.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=false)>  _
        Public Property VendorProducts() As VendorProductEntry()
            Get
                Return Me.vendorProductsField
            End Get
            Set
                Me.vendorProductsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class GetProductResponseDataBundles
        Inherits BaseResponse
        
        ''' <summary>
        ''' This class inherits BaseResponse. When it is used as an item of ListOfDataBundles, each
        ''' bundle therefore carries its own ResponseCode and ResponseMessage in addition to the
        ''' list's pair. The SmsOrBundle enum follows the usual rule that an undefined name throws.
        ''' </summary>
        Private smsOrBundlePackageField As SmsOrBundle
        
        Private productNameField As String
        
        Private tSSProductBundleShortCodeField As String
        
        Private tSSProductBundleNameField As String
        
        ''' <summary>
        ''' The value is Decimal, parsed without regard to culture. A missing element reads 0, which
        ''' cannot be told apart from a bundle valued at zero.
        ''' </summary>
        Private tSSProductBundleValueField As Decimal
        
        ''' <summary>
        ''' This member is Decimal rather than Integer, so fractional sizes such as 1.5 are kept
        ''' exactly.
        ''' </summary>
        Private tSSProductBundleMegsField As Decimal
        
        Public Property SmsOrBundlePackage() As SmsOrBundle
            Get
                Return Me.smsOrBundlePackageField
            End Get
            Set
                Me.smsOrBundlePackageField = value
            End Set
        End Property
        
        Public Property ProductName() As String
            Get
                Return Me.productNameField
            End Get
            Set
                Me.productNameField = value
            End Set
        End Property
        
        Public Property TSSProductBundleShortCode() As String
            Get
                Return Me.tSSProductBundleShortCodeField
            End Get
            Set
                Me.tSSProductBundleShortCodeField = value
            End Set
        End Property
        
        Public Property TSSProductBundleName() As String
            Get
                Return Me.tSSProductBundleNameField
            End Get
            Set
                Me.tSSProductBundleNameField = value
            End Set
        End Property
        
        Public Property TSSProductBundleValue() As Decimal
            Get
                Return Me.tSSProductBundleValueField
            End Get
            Set
                Me.tSSProductBundleValueField = value
            End Set
        End Property
        
        Public Property TSSProductBundleMegs() As Decimal
            Get
                Return Me.tSSProductBundleMegsField
            End Get
            Set
                Me.tSSProductBundleMegsField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class ListGetProductResponseDataBundles
        Inherits BaseResponse
        
        ''' <summary>
        ''' The array holds full response objects, not lightweight entries. Each item serializes its
        ''' inherited code and message elements before its own members.
        ''' </summary>
        Private listOfDataBundlesField() As GetProductResponseDataBundles
        
        Public Property ListOfDataBundles() As GetProductResponseDataBundles()
            Get
                Return Me.listOfDataBundlesField
            End Get
            Set
                Me.listOfDataBundlesField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class MTNPinlessRechargeResponseData
        Inherits BaseResponse
        
        ''' <summary>
        ''' This class carries three codes: the inherited ResponseCode plus TPStatusCode and
        ''' TPResponseCode, each an Integer defaulting to 0. Nothing here decides which one governs
        ''' success.
        ''' </summary>
        Private tPStatusCodeField As Integer
        
        Private tPResponseCodeField As Integer
        
        ''' <summary>
        ''' This description is separate from the inherited ResponseMessage. Both can be present and
        ''' can differ.
        ''' </summary>
        Private tPResponseDescriptionField As String
        
        Private orderNumberField As String
        
        ''' <summary>
        ''' MSISDN is kept as a string, so a leading zero or plus sign survives. Converted to a
        ''' number, "0123" would become 123.
        ''' </summary>
        Private mSISDNField As String
        
        ''' <summary>
        ''' No relationship among the three amounts is enforced. A balance of 50.00 with an amount
        ''' of 20.00 and a fee of 1.00 is stored exactly as received, with no check that the figures
        ''' reconcile.
        ''' </summary>
        Private transactionAmountField As Decimal
        
        Private merchantFeeField As Decimal
        
        Private merchantBalanceField As Decimal
        
        Public Property TPStatusCode() As Integer
            Get
                Return Me.tPStatusCodeField
            End Get
            Set
                Me.tPStatusCodeField = value
            End Set
        End Property
        
        Public Property TPResponseCode() As Integer
            Get
                Return Me.tPResponseCodeField
            End Get
            Set
                Me.tPResponseCodeField = value
            End Set
        End Property
        
        Public Property TPResponseDescription() As String
            Get
                Return Me.tPResponseDescriptionField
            End Get
            Set
                Me.tPResponseDescriptionField = value
            End Set
        End Property
        
        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                Me.orderNumberField = value
            End Set
        End Property
        
        Public Property MSISDN() As String
            Get
                Return Me.mSISDNField
            End Get
            Set
                Me.mSISDNField = value
            End Set
        End Property
        
        Public Property TransactionAmount() As Decimal
            Get
                Return Me.transactionAmountField
            End Get
            Set
                Me.transactionAmountField = value
            End Set
        End Property
        
        Public Property MerchantFee() As Decimal
            Get
                Return Me.merchantFeeField
            End Get
            Set
                Me.merchantFeeField = value
            End Set
        End Property
        
        Public Property MerchantBalance() As Decimal
            Get
                Return Me.merchantBalanceField
            End Get
            Set
                Me.merchantBalanceField = value
            End Set
        End Property
    End Class
    
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="TSS.CLIRetail/")>  _
    Partial Public Class _8TAPinlessRechargeResponseData
        Inherits BaseResponse
        
        ''' <summary>
        ''' This class has the class above's members without the three TP fields, in the same
        ''' relative order, so the shared elements keep the same sequence. The leading underscore
        ''' lets the identifier start before a digit, and the XML type name keeps the underscore.
        ''' </summary>
        Private orderNumberField As String
        
        ''' <summary>
        ''' This is a string, so prefixes and leading zeros are preserved as sent.
        ''' </summary>
        Private mSISDNField As String
        
        Private transactionAmountField As Decimal
        
        Private merchantFeeField As Decimal
        
        ''' <summary>
        ''' The balance reads 0 when its element is absent, exactly as in the other responses that
        ''' carry MerchantBalance.
        ''' </summary>
        Private merchantBalanceField As Decimal
        
        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set
                Me.orderNumberField = value
            End Set
        End Property
        
        Public Property MSISDN() As String
            Get
                Return Me.mSISDNField
            End Get
            Set
                Me.mSISDNField = value
            End Set
        End Property
        
        Public Property TransactionAmount() As Decimal
            Get
                Return Me.transactionAmountField
            End Get
            Set
                Me.transactionAmountField = value
            End Set
        End Property
        
        Public Property MerchantFee() As Decimal
            Get
                Return Me.merchantFeeField
            End Get
            Set
                Me.merchantFeeField = value
            End Set
        End Property
        
        Public Property MerchantBalance() As Decimal
            Get
                Return Me.merchantBalanceField
            End Get
            Set
                Me.merchantBalanceField = value
            End Set
        End Property
    End Class
End Namespace

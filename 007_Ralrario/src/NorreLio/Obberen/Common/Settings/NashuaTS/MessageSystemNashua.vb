' Defines the data shapes that a Nashua web service exchanges as XML: one base response, about two
' dozen response classes built on it, and the plain entry classes that those responses carry in
' arrays or trees. The types hold no logic; an XmlSerializer fills them from a reply or writes
' them out, with each public property name giving the XML element name. Control runs from the
' serializer into the setters and back out through the getters, and nothing here validates,
' converts or links one value to another. BaseResponse lists its derived types through XmlInclude,
' which lets one element declared as BaseResponse be read as whichever concrete response arrives.
' Missing elements leave strings and arrays as Nothing and numbers and Booleans at zero or False.
Option Explicit On
Option Strict On
Imports NorreLio.Obberen.Common.Settings.Nashua

Namespace NorreLio.Obberen.Common.Settings.NashuaTS

    ''' <summary>
    ''' Base clase for Nashua Web communication
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/"),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(FundsTransferInterMerchantResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(LoginResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ReconciliationResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetMerchantDetailsResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MerchantBalanceResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VoucherOrderResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VoucherStockLevelsResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AirtimeVendorsResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(AirtimeVoucherCodesResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ListGetProductResponseDataBundles)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(GetProductResponseDataBundles)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProductTypeListResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProductListResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(ProductTreeByTypeResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(VodacomPinlessResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CellCPinlessResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(CellCStatusCheckResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MTNPinlessResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(_8TAPinlessResponseData)),  _
     System.Xml.Serialization.XmlIncludeAttribute(GetType(MerchantTransferFundsResponse))> _
    Partial Public Class BaseResponse

        ''' <summary>
        ''' Base of every response class below, holding the status pair that each reply carries next
        ''' to its own data. Because the XmlInclude list on the class names its derived types, a
        ''' serializer built for BaseResponse can read or write an element whose xsi:type names any
        ''' of them. A new derived type must be added to that list, or serializing it through a
        ''' BaseResponse reference fails with an InvalidOperationException. An absent ResponseCode
        ''' element reads back as 0, just as an explicit 0 does, so the two can't be told apart.
        ''' </summary>
        Private responseCodeField As Integer

        ''' <summary>
        ''' Stays Nothing when the reply has no ResponseMessage element, and an empty element gives
        ''' an empty string, so callers that show it need to handle both.
        ''' </summary>
        Private responseMessageField As String

        ''' <summary>
        ''' The property name is the XML element name and matching is case-sensitive, so renaming
        ''' this or any other public property here changes the wire format. The value must fit an
        ''' Int32: a reply containing 2147483648 or a non-numeric string makes the whole
        ''' deserialization throw rather than set a default.
        ''' </summary>
        Public Property ResponseCode() As Integer
            Get
                Return Me.responseCodeField
            End Get
            Set(ByVal value As Integer)
                Me.responseCodeField = value
            End Set
        End Property

        Public Property ResponseMessage() As String
            Get
                Return Me.responseMessageField
            End Get
            Set(ByVal value As String)
                Me.responseMessageField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class FundsTransferInterMerchantResponseData
        Inherits BaseResponse
        ''' <summary>
        ''' The success flag is parsed as xs:boolean, so only "true", "false", "1" or "0" are
        ''' accepted. A reply with "True" or "yes" stops deserialization with an exception, and an
        ''' absent element leaves False, which reads the same as a failure.
        ''' </summary>
        Private successField As Boolean

        ''' <summary>
        ''' The error text is separate from the inherited ResponseMessage. Nothing here keeps the
        ''' two consistent, and nothing ties success to ResponseCode, so a caller has to decide
        ''' which pair it trusts.
        ''' </summary>
        Private errorMessageField As String

        ''' <summary>
        ''' The lower-case names of this property and of errorMessage are the element names on the
        ''' wire. Changing them to match the Pascal-case style of the other properties would stop
        ''' them from matching incoming XML.
        ''' </summary>
        Public Property success() As Boolean
            Get
                Return Me.successField
            End Get
            Set(ByVal value As Boolean)
                Me.successField = value
            End Set
        End Property

        Public Property errorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set(ByVal value As String)
                Me.errorMessageField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class DeliveryParamEntry
        ''' <summary>
        ''' One key and value pair for the parameter list of DeliveryOptions. Both parts are free
        ''' strings, and either can be Nothing when its element is missing.
        ''' </summary>
        Private paramKeyField As String

        ''' <summary>
        ''' The value is kept as text; numbers or dates placed here are not converted or checked.
        ''' </summary>
        Private paramValueField As String

        Public Property ParamKey() As String
            Get
                Return Me.paramKeyField
            End Get
            Set(ByVal value As String)
                Me.paramKeyField = value
            End Set
        End Property

        Public Property ParamValue() As String
            Get
                Return Me.paramValueField
            End Get
            Set(ByVal value As String)
                Me.paramValueField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class DeliveryOptions
        ''' <summary>
        ''' Groups what is needed to send one message: the adapter to use, sender and recipient
        ''' names and addresses, a subject, a template and a list of extra parameters. Every scalar
        ''' here is a string passed through as received or set. No format is checked, so an address
        ''' that is empty, Nothing or malformed is only found by whatever consumes these options.
        ''' </summary>
        Private adapterNameField As String

        Private senderNameField As String

        Private senderAddressField As String

        Private recipientNameField As String

        Private recipientAddressField As String

        Private subjectField As String

        ''' <summary>
        ''' The template and the parameters are kept side by side; nothing here substitutes
        ''' parameter values into the template, so any such merging happens where these options are
        ''' consumed.
        ''' </summary>
        Private messageTemplateField As String

        ''' <summary>
        ''' Held as an array rather than a dictionary, so duplicate ParamKey values and the order
        ''' they arrived in are both kept. With two entries keyed "Name", a lookup that stops at the
        ''' first match sees only the first.
        ''' </summary>
        Private deliveryParamsField() As DeliveryParamEntry

        Public Property AdapterName() As String
            Get
                Return Me.adapterNameField
            End Get
            Set(ByVal value As String)
                Me.adapterNameField = value
            End Set
        End Property

        Public Property SenderName() As String
            Get
                Return Me.senderNameField
            End Get
            Set(ByVal value As String)
                Me.senderNameField = value
            End Set
        End Property

        Public Property SenderAddress() As String
            Get
                Return Me.senderAddressField
            End Get
            Set(ByVal value As String)
                Me.senderAddressField = value
            End Set
        End Property

        Public Property RecipientName() As String
            Get
                Return Me.recipientNameField
            End Get
            Set(ByVal value As String)
                Me.recipientNameField = value
            End Set
        End Property

        Public Property RecipientAddress() As String
            Get
                Return Me.recipientAddressField
            End Get
            Set(ByVal value As String)
                Me.recipientAddressField = value
            End Set
        End Property

        Public Property Subject() As String
            Get
                Return Me.subjectField
            End Get
            Set(ByVal value As String)
                Me.subjectField = value
            End Set
        End Property

        Public Property MessageTemplate() As String
            Get
                Return Me.messageTemplateField
            End Get
            Set(ByVal value As String)
                Me.messageTemplateField = value
            End Set
        End Property

        ''' <summary>
        ''' On write, entries that are Nothing are skipped rather than emitted as nil elements, so
        ''' an array of three with one Nothing comes out as two items. On read, a missing
        ''' DeliveryParams wrapper leaves the property Nothing, so loops over it need a Nothing
        ''' check first.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
        Public Property DeliveryParams() As DeliveryParamEntry()
            Get
                Return Me.deliveryParamsField
            End Get
            Set(ByVal value As DeliveryParamEntry())
                Me.deliveryParamsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class VoucherRequestEntry
        ''' <summary>
        ''' One line of a voucher request: the voucher code, how many to get, and two integer
        ''' identifiers that travel with it. None of them is checked against the others here.
        ''' </summary>
        Private voucherCodeField As String

        ''' <summary>
        ''' Quantity is carried as given with no range check, so zero or a negative count reaches
        ''' the service unchanged, and an unset entry sends 0.
        ''' </summary>
        Private quantityField As Integer

        ''' <summary>
        ''' Both identifier fields default to 0 when never set, and that 0 is serialized like any
        ''' real value rather than being left out.
        ''' </summary>
        Private tMPVendorIDField As Integer

        Private tMPVoucherTypeIdField As Integer

        Public Property VoucherCode() As String
            Get
                Return Me.voucherCodeField
            End Get
            Set(ByVal value As String)
                Me.voucherCodeField = value
            End Set
        End Property

        Public Property Quantity() As Integer
            Get
                Return Me.quantityField
            End Get
            Set(ByVal value As Integer)
                Me.quantityField = value
            End Set
        End Property

        Public Property TMPVendorID() As Integer
            Get
                Return Me.tMPVendorIDField
            End Get
            Set(ByVal value As Integer)
                Me.tMPVendorIDField = value
            End Set
        End Property

        Public Property TMPVoucherTypeId() As Integer
            Get
                Return Me.tMPVoucherTypeIdField
            End Get
            Set(ByVal value As Integer)
                Me.tMPVoucherTypeIdField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class GroupNode
        ''' <summary>
        ''' Payload of one node in the product group tree: a group name with the product name and
        ''' code. A node can have some of these and not others, since each stays Nothing when its
        ''' element is absent.
        ''' </summary>
        Private groupNameField As String

        Private productNameField As String

        Private productCodeField As String

        Public Property GroupName() As String
            Get
                Return Me.groupNameField
            End Get
            Set(ByVal value As String)
                Me.groupNameField = value
            End Set
        End Property

        Public Property ProductName() As String
            Get
                Return Me.productNameField
            End Get
            Set(ByVal value As String)
                Me.productNameField = value
            End Set
        End Property

        Public Property ProductCode() As String
            Get
                Return Me.productCodeField
            End Get
            Set(ByVal value As String)
                Me.productCodeField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class TreeNodeOfGroupNode
        ''' <summary>
        ''' One node of a recursive tree, used by ProductTreeByTypeResponseData. Each node holds one
        ''' GroupNode value and an array of child nodes of this same type, so the tree's depth is
        ''' whatever the reply nests. A root with two children that have no Children element is two
        ''' levels deep.
        ''' </summary>
        Private valueField As GroupNode

        ''' <summary>
        ''' A leaf has Children as Nothing rather than an empty array when the element is absent, so
        ''' recursive walks must check for Nothing before looping. Nothing here prevents a node from
        ''' being placed in its own subtree when a tree is built in code, and a cycle would make
        ''' serialization fail.
        ''' </summary>
        Private childrenField() As TreeNodeOfGroupNode

        Public Property Value() As GroupNode
            Get
                Return Me.valueField
            End Get
            Set(ByVal value As GroupNode)
                Me.valueField = value
            End Set
        End Property

        ''' <summary>
        ''' Children has no XmlArrayItem attribute, so its items use the serializer's default item
        ''' name and nullability, unlike the arrays in DeliveryOptions and the airtime responses.
        ''' </summary>
        Public Property Children() As TreeNodeOfGroupNode()
            Get
                Return Me.childrenField
            End Get
            Set(ByVal value As TreeNodeOfGroupNode())
                Me.childrenField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class ProductList
        ''' <summary>
        ''' Despite its name, one instance is a single product, a name and code pair;
        ''' ProductListResponseData holds an array of these.
        ''' </summary>
        Private productNameField As String

        ''' <summary>
        ''' The code is a string, so leading zeros and letters survive. Values are compared as text,
        ''' where "01" and "1" differ.
        ''' </summary>
        Private productCodeField As String

        Public Property ProductName() As String
            Get
                Return Me.productNameField
            End Get
            Set(ByVal value As String)
                Me.productNameField = value
            End Set
        End Property

        Public Property ProductCode() As String
            Get
                Return Me.productCodeField
            End Get
            Set(ByVal value As String)
                Me.productCodeField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class ProductTypeList
        ''' <summary>
        ''' A single product type entry, a name and code pair, used as the items of
        ''' ProductTypeListResponseData.
        ''' </summary>
        Private productTypeNameField As String

        Private productTypeCodeField As String

        Public Property ProductTypeName() As String
            Get
                Return Me.productTypeNameField
            End Get
            Set(ByVal value As String)
                Me.productTypeNameField = value
            End Set
        End Property

        Public Property ProductTypeCode() As String
            Get
                Return Me.productTypeCodeField
            End Get
            Set(ByVal value As String)
                Me.productTypeCodeField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class AirtimeVoucherCodeEntry
        ''' <summary>
        ''' Describes one airtime voucher: its names and description, face and airtime values, up to
        ''' four instruction lines and an airwindow value. Every field is a string, including the
        ''' two values, so no number is checked or parsed when the reply is read.
        ''' </summary>
        Private voucherNameField As String

        Private vendorNameField As String

        Private descriptionField As String

        ''' <summary>
        ''' The face value stays text, so "10.00" and "10" are different strings. Any arithmetic or
        ''' sorting needs an explicit parse by the caller, which must also cope with Nothing and
        ''' non-numeric text.
        ''' </summary>
        Private faceValueField As String

        ''' <summary>
        ''' Kept as text for the same reason as FaceValue, and nothing here compares it with the
        ''' face value.
        ''' </summary>
        Private airtimeValueField As String

        ''' <summary>
        ''' The instruction text is spread over a fixed set of four properties rather than an array;
        ''' a reply with fewer lines leaves the rest as Nothing, and a fifth line would need a new
        ''' property.
        ''' </summary>
        Private instruction01Field As String

        Private instruction02Field As String

        Private instruction03Field As String

        Private instruction04Field As String

        ''' <summary>
        ''' Carried as an uninterpreted string, with its meaning and format left to the consumer.
        ''' </summary>
        Private airwindowField As String

        Public Property VoucherName() As String
            Get
                Return Me.voucherNameField
            End Get
            Set(ByVal value As String)
                Me.voucherNameField = value
            End Set
        End Property

        Public Property VendorName() As String
            Get
                Return Me.vendorNameField
            End Get
            Set(ByVal value As String)
                Me.vendorNameField = value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return Me.descriptionField
            End Get
            Set(ByVal value As String)
                Me.descriptionField = value
            End Set
        End Property

        Public Property FaceValue() As String
            Get
                Return Me.faceValueField
            End Get
            Set(ByVal value As String)
                Me.faceValueField = value
            End Set
        End Property

        Public Property AirtimeValue() As String
            Get
                Return Me.airtimeValueField
            End Get
            Set(ByVal value As String)
                Me.airtimeValueField = value
            End Set
        End Property

        Public Property Instruction01() As String
            Get
                Return Me.instruction01Field
            End Get
            Set(ByVal value As String)
                Me.instruction01Field = value
            End Set
        End Property

        Public Property Instruction02() As String
            Get
                Return Me.instruction02Field
            End Get
            Set(ByVal value As String)
                Me.instruction02Field = value
            End Set
        End Property

        Public Property Instruction03() As String
            Get
                Return Me.instruction03Field
            End Get
            Set(ByVal value As String)
                Me.instruction03Field = value
            End Set
        End Property

        Public Property Instruction04() As String
            Get
                Return Me.instruction04Field
            End Get
            Set(ByVal value As String)
                Me.instruction04Field = value
            End Set
        End Property

        Public Property Airwindow() As String
            Get
                Return Me.airwindowField
            End Get
            Set(ByVal value As String)
                Me.airwindowField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class AirtimeVendorEntry
        ''' <summary>
        ''' One vendor entry in AirtimeVendorsResponseData, holding the vendor name and a serial
        ''' string.
        ''' </summary>
        Private vendorNameField As String

        ''' <summary>
        ''' Kept as a string; nothing here enforces that it is unique across the entries of one
        ''' reply.
        ''' </summary>
        Private uniqueSerialField As String

        Public Property VendorName() As String
            Get
                Return Me.vendorNameField
            End Get
            Set(ByVal value As String)
                Me.vendorNameField = value
            End Set
        End Property

        Public Property UniqueSerial() As String
            Get
                Return Me.uniqueSerialField
            End Get
            Set(ByVal value As String)
                Me.uniqueSerialField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class StockLevelEntry
        ''' <summary>
        ''' Stock for one voucher code: a count and a cost price. Nothing here multiplies them or
        ''' ties them to a request.
        ''' </summary>
        Private voucherCodeField As String

        ''' <summary>
        ''' A plain Int32, so a negative count from the service is kept as given, and a missing
        ''' element reads as 0, the same as an explicit zero.
        ''' </summary>
        Private stockLevelField As Integer

        ''' <summary>
        ''' Decimal keeps cents exact, unlike Double. The XML value is read in invariant format, so
        ''' "12.50" gives 12.50D while "12,50" makes deserialization throw.
        ''' </summary>
        Private costPriceField As Decimal

        Public Property VoucherCode() As String
            Get
                Return Me.voucherCodeField
            End Get
            Set(ByVal value As String)
                Me.voucherCodeField = value
            End Set
        End Property

        Public Property StockLevel() As Integer
            Get
                Return Me.stockLevelField
            End Get
            Set(ByVal value As Integer)
                Me.stockLevelField = value
            End Set
        End Property

        Public Property CostPrice() As Decimal
            Get
                Return Me.costPriceField
            End Get
            Set(ByVal value As Decimal)
                Me.costPriceField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class VoucherResponseEntry
        ''' <summary>
        ''' One issued voucher: its code, three serial parts, a pin, a check digit, an expiry and a
        ''' per-item cost. Apart from the cost, every value is text and kept exactly as received, so
        ''' leading zeros and padding survive.
        ''' </summary>
        Private voucherCodeField As String

        ''' <summary>
        ''' S1, S2 and S3 are plain strings held and returned unchanged, with no joining or checking
        ''' done here.
        ''' </summary>
        Private s1Field As String

        Private s2Field As String

        Private s3Field As String

        ''' <summary>
        ''' The pin is held as an ordinary string property, serialized and kept in memory like every
        ''' other field here, with no masking or clearing.
        ''' </summary>
        Private pinField As String

        ''' <summary>
        ''' A string, so a check digit sent as letters or with padding is kept as is, and nothing
        ''' here verifies it against the other values.
        ''' </summary>
        Private checkDigitField As String

        ''' <summary>
        ''' The expiry stays text, so its date format is whatever the service sent; comparing it
        ''' with today's date requires parsing by the caller, which must handle Nothing.
        ''' </summary>
        Private expiryDateField As String

        ''' <summary>
        ''' The per-item cost as Decimal, read in invariant format like the other amounts. A missing
        ''' element gives 0, which can't be told apart from a free item.
        ''' </summary>
        Private itemCostPriceField As Decimal

        Public Property VoucherCode() As String
            Get
                Return Me.voucherCodeField
            End Get
            Set(ByVal value As String)
                Me.voucherCodeField = value
            End Set
        End Property

        Public Property S1() As String
            Get
                Return Me.s1Field
            End Get
            Set(ByVal value As String)
                Me.s1Field = value
            End Set
        End Property

        Public Property S2() As String
            Get
                Return Me.s2Field
            End Get
            Set(ByVal value As String)
                Me.s2Field = value
            End Set
        End Property

        Public Property S3() As String
            Get
                Return Me.s3Field
            End Get
            Set(ByVal value As String)
                Me.s3Field = value
            End Set
        End Property

        Public Property Pin() As String
            Get
                Return Me.pinField
            End Get
            Set(ByVal value As String)
                Me.pinField = value
            End Set
        End Property

        Public Property CheckDigit() As String
            Get
                Return Me.checkDigitField
            End Get
            Set(ByVal value As String)
                Me.checkDigitField = value
            End Set
        End Property

        Public Property ExpiryDate() As String
            Get
                Return Me.expiryDateField
            End Get
            Set(ByVal value As String)
                Me.expiryDateField = value
            End Set
        End Property

        Public Property ItemCostPrice() As Decimal
            Get
                Return Me.itemCostPriceField
            End Get
            Set(ByVal value As Decimal)
                Me.itemCostPriceField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class MerchantDetailsEntry
        ''' <summary>
        ''' The full merchant record: store and account, the person's title, names and identity
        ''' number, four contact numbers and email, tax and company registration, store code, and
        ''' two four-line addresses with their codes. All of it except Title is plain strings passed
        ''' through without validation.
        ''' </summary>
        Private storeNameField As String

        Private merchantAccountField As String

        ''' <summary>
        ''' The only field whose type is Title rather than String, so the serializer reads and
        ''' writes it through that type's own rules rather than as free text.
        ''' </summary>
        Private titleField As Title

        Private firstnameField As String

        Private lastNameField As String

        ''' <summary>
        ''' Kept as a string so leading zeros are preserved; no length or checksum is checked here.
        ''' </summary>
        Private iDNumberField As String

        ''' <summary>
        ''' Telephone, facsimile, mobile and email are separate free-text strings with no format
        ''' checks, so any of them can be empty or Nothing.
        ''' </summary>
        Private telephoneField As String

        Private facsimileField As String

        Private mobileField As String

        Private emailField As String

        Private vatRegNoField As String

        Private companyRegNoField As String

        Private storeCodeField As String

        ''' <summary>
        ''' The physical address is four numbered line properties plus an address code rather than
        ''' an array, so a fifth line has nowhere to go and unused lines stay Nothing.
        ''' </summary>
        Private address01Field As String

        Private address02Field As String

        Private address03Field As String

        Private address04Field As String

        Private addressCodeField As String

        ''' <summary>
        ''' The postal address copies the same four-line-plus-code layout as the physical one; the
        ''' two are independent and nothing copies one into the other.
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
            Set(ByVal value As String)
                Me.storeNameField = value
            End Set
        End Property

        Public Property MerchantAccount() As String
            Get
                Return Me.merchantAccountField
            End Get
            Set(ByVal value As String)
                Me.merchantAccountField = value
            End Set
        End Property

        Public Property Title() As Title
            Get
                Return Me.titleField
            End Get
            Set(ByVal value As Title)
                Me.titleField = value
            End Set
        End Property

        Public Property Firstname() As String
            Get
                Return Me.firstnameField
            End Get
            Set(ByVal value As String)
                Me.firstnameField = value
            End Set
        End Property

        Public Property LastName() As String
            Get
                Return Me.lastNameField
            End Get
            Set(ByVal value As String)
                Me.lastNameField = value
            End Set
        End Property

        Public Property IDNumber() As String
            Get
                Return Me.iDNumberField
            End Get
            Set(ByVal value As String)
                Me.iDNumberField = value
            End Set
        End Property

        Public Property Telephone() As String
            Get
                Return Me.telephoneField
            End Get
            Set(ByVal value As String)
                Me.telephoneField = value
            End Set
        End Property

        Public Property Facsimile() As String
            Get
                Return Me.facsimileField
            End Get
            Set(ByVal value As String)
                Me.facsimileField = value
            End Set
        End Property

        Public Property Mobile() As String
            Get
                Return Me.mobileField
            End Get
            Set(ByVal value As String)
                Me.mobileField = value
            End Set
        End Property

        Public Property Email() As String
            Get
                Return Me.emailField
            End Get
            Set(ByVal value As String)
                Me.emailField = value
            End Set
        End Property

        Public Property VatRegNo() As String
            Get
                Return Me.vatRegNoField
            End Get
            Set(ByVal value As String)
                Me.vatRegNoField = value
            End Set
        End Property

        Public Property CompanyRegNo() As String
            Get
                Return Me.companyRegNoField
            End Get
            Set(ByVal value As String)
                Me.companyRegNoField = value
            End Set
        End Property

        Public Property StoreCode() As String
            Get
                Return Me.storeCodeField
            End Get
            Set(ByVal value As String)
                Me.storeCodeField = value
            End Set
        End Property

        Public Property Address01() As String
            Get
                Return Me.address01Field
            End Get
            Set(ByVal value As String)
                Me.address01Field = value
            End Set
        End Property

        Public Property Address02() As String
            Get
                Return Me.address02Field
            End Get
            Set(ByVal value As String)
                Me.address02Field = value
            End Set
        End Property

        Public Property Address03() As String
            Get
                Return Me.address03Field
            End Get
            Set(ByVal value As String)
                Me.address03Field = value
            End Set
        End Property

        Public Property Address04() As String
            Get
                Return Me.address04Field
            End Get
            Set(ByVal value As String)
                Me.address04Field = value
            End Set
        End Property

        Public Property AddressCode() As String
            Get
                Return Me.addressCodeField
            End Get
            Set(ByVal value As String)
                Me.addressCodeField = value
            End Set
        End Property

        Public Property Postal01() As String
            Get
                Return Me.postal01Field
            End Get
            Set(ByVal value As String)
                Me.postal01Field = value
            End Set
        End Property

        Public Property Postal02() As String
            Get
                Return Me.postal02Field
            End Get
            Set(ByVal value As String)
                Me.postal02Field = value
            End Set
        End Property

        Public Property Postal03() As String
            Get
                Return Me.postal03Field
            End Get
            Set(ByVal value As String)
                Me.postal03Field = value
            End Set
        End Property

        Public Property Postal04() As String
            Get
                Return Me.postal04Field
            End Get
            Set(ByVal value As String)
                Me.postal04Field = value
            End Set
        End Property

        Public Property PostalCode() As String
            Get
                Return Me.postalCodeField
            End Get
            Set(ByVal value As String)
                Me.postalCodeField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class MerchantTransferFundsResponse
        Inherits BaseResponse
        ''' <summary>
        ''' Same two fields as FundsTransferInterMerchantResponseData, with the same lower-case
        ''' element names and the same xs:boolean rules for success, but a separate type the
        ''' serializer tells apart by its own name.
        ''' </summary>
        Private successField As Boolean

        ''' <summary>
        ''' As in the other funds transfer response, this error text is separate from the inherited
        ''' ResponseMessage, and nothing keeps the two consistent.
        ''' </summary>
        Private errorMessageField As String

        Public Property success() As Boolean
            Get
                Return Me.successField
            End Get
            Set(ByVal value As Boolean)
                Me.successField = value
            End Set
        End Property

        Public Property errorMessage() As String
            Get
                Return Me.errorMessageField
            End Get
            Set(ByVal value As String)
                Me.errorMessageField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class _8TAPinlessResponseData
        Inherits BaseResponse
        ''' <summary>
        ''' A pinless response that adds seven fields to the base status: a second response code and
        ''' message pair as strings, an order number, a subscriber number and three decimal amounts.
        ''' The other three pinless response classes declare the same seven fields but stay distinct
        ''' types, so code that handles one doesn't accept the others unless it works through
        ''' BaseResponse.
        ''' </summary>
        Private tPResponseCodeField As String

        ''' <summary>
        ''' This message pairs with TPResponseCode and is separate from the inherited
        ''' ResponseMessage; both can be present in one reply, and nothing chooses between them.
        ''' </summary>
        Private tPResponseMessageField As String

        ''' <summary>
        ''' The order number is text, so leading zeros and letters are kept; it is not linked to any
        ''' request object here.
        ''' </summary>
        Private orderNumberField As String

        ''' <summary>
        ''' The subscriber number is held as a string, so a leading zero or plus sign survives,
        ''' which an integer type would drop.
        ''' </summary>
        Private mSISDNField As String

        ''' <summary>
        ''' Amount, fee and balance are Decimals read in invariant format; for example 25.00 as the
        ''' amount and 0.50 as the fee come through exactly. Nothing here derives one from another,
        ''' so no rule such as balance minus amount is enforced.
        ''' </summary>
        Private transactionAmountField As Decimal

        Private merchantFeeField As Decimal

        ''' <summary>
        ''' A missing balance element reads as 0, indistinguishable from a zero balance.
        ''' </summary>
        Private merchantBalanceField As Decimal

        ''' <summary>
        ''' This code is a String, while the inherited ResponseCode is an Integer; both can be set
        ''' in one reply and are read independently, and a code such as "00" keeps its zeros only
        ''' here.
        ''' </summary>
        Public Property TPResponseCode() As String
            Get
                Return Me.tPResponseCodeField
            End Get
            Set(ByVal value As String)
                Me.tPResponseCodeField = value
            End Set
        End Property

        Public Property TPResponseMessage() As String
            Get
                Return Me.tPResponseMessageField
            End Get
            Set(ByVal value As String)
                Me.tPResponseMessageField = value
            End Set
        End Property

        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set(ByVal value As String)
                Me.orderNumberField = value
            End Set
        End Property

        Public Property MSISDN() As String
            Get
                Return Me.mSISDNField
            End Get
            Set(ByVal value As String)
                Me.mSISDNField = value
            End Set
        End Property

        Public Property TransactionAmount() As Decimal
            Get
                Return Me.transactionAmountField
            End Get
            Set(ByVal value As Decimal)
                Me.transactionAmountField = value
            End Set
        End Property

        Public Property MerchantFee() As Decimal
            Get
                Return Me.merchantFeeField
            End Get
            Set(ByVal value As Decimal)
                Me.merchantFeeField = value
            End Set
        End Property

        Public Property MerchantBalance() As Decimal
            Get
                Return Me.merchantBalanceField
            End Get
            Set(ByVal value As Decimal)
                Me.merchantBalanceField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class MTNPinlessResponseData
        Inherits BaseResponse
        ''' <summary>
        ''' Another pinless response with the same seven fields, names and types as
        ''' _8TAPinlessResponseData, kept as a separate type.
        ''' </summary>
        Private tPResponseCodeField As String

        Private tPResponseMessageField As String

        Private orderNumberField As String

        ''' <summary>
        ''' The subscriber number is a string here too, keeping any leading zero or plus sign.
        ''' </summary>
        Private mSISDNField As String

        ''' <summary>
        ''' As in _8TAPinlessResponseData, the three amounts are independent Decimals; a missing
        ''' element gives 0.
        ''' </summary>
        Private transactionAmountField As Decimal

        Private merchantFeeField As Decimal

        Private merchantBalanceField As Decimal

        ''' <summary>
        ''' As in the other pinless responses, this string code is separate from the inherited
        ''' integer ResponseCode.
        ''' </summary>
        Public Property TPResponseCode() As String
            Get
                Return Me.tPResponseCodeField
            End Get
            Set(ByVal value As String)
                Me.tPResponseCodeField = value
            End Set
        End Property

        Public Property TPResponseMessage() As String
            Get
                Return Me.tPResponseMessageField
            End Get
            Set(ByVal value As String)
                Me.tPResponseMessageField = value
            End Set
        End Property

        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set(ByVal value As String)
                Me.orderNumberField = value
            End Set
        End Property

        Public Property MSISDN() As String
            Get
                Return Me.mSISDNField
            End Get
            Set(ByVal value As String)
                Me.mSISDNField = value
            End Set
        End Property

        Public Property TransactionAmount() As Decimal
            Get
                Return Me.transactionAmountField
            End Get
            Set(ByVal value As Decimal)
                Me.transactionAmountField = value
            End Set
        End Property

        Public Property MerchantFee() As Decimal
            Get
                Return Me.merchantFeeField
            End Get
            Set(ByVal value As Decimal)
                Me.merchantFeeField = value
            End Set
        End Property

        Public Property MerchantBalance() As Decimal
            Get
                Return Me.merchantBalanceField
            End Get
            Set(ByVal value As Decimal)
                Me.merchantBalanceField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class CellCStatusCheckResponseData
        Inherits BaseResponse

        ''' <summary>
        ''' The status check response adds a recharge status and description as text, two integer
        ''' result and error fields, and an error description, alongside the inherited base status.
        ''' </summary>
        Private rechargeStatusField As String

        Private rechargeDescriptionField As String

        ''' <summary>
        ''' The two integer fields default to 0 when their elements are missing, so a 0 can't show
        ''' whether the service sent a value.
        ''' </summary>
        Private cellCResultsField As Integer

        Private cellCErrorCodeField As Integer

        ''' <summary>
        ''' This error description is separate from RechargeDescription and from the inherited
        ''' ResponseMessage; nothing here chooses which one a caller should show.
        ''' </summary>
        Private cellCErrorDescriptionField As String

        Public Property RechargeStatus() As String
            Get
                Return Me.rechargeStatusField
            End Get
            Set(ByVal value As String)
                Me.rechargeStatusField = value
            End Set
        End Property

        Public Property RechargeDescription() As String
            Get
                Return Me.rechargeDescriptionField
            End Get
            Set(ByVal value As String)
                Me.rechargeDescriptionField = value
            End Set
        End Property

        Public Property CellCResults() As Integer
            Get
                Return Me.cellCResultsField
            End Get
            Set(ByVal value As Integer)
                Me.cellCResultsField = value
            End Set
        End Property

        Public Property CellCErrorCode() As Integer
            Get
                Return Me.cellCErrorCodeField
            End Get
            Set(ByVal value As Integer)
                Me.cellCErrorCodeField = value
            End Set
        End Property

        Public Property CellCErrorDescription() As String
            Get
                Return Me.cellCErrorDescriptionField
            End Get
            Set(ByVal value As String)
                Me.cellCErrorDescriptionField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class CellCPinlessResponseData
        Inherits BaseResponse
        ''' <summary>
        ''' A third pinless response, again with the same seven fields as _8TAPinlessResponseData.
        ''' </summary>
        Private tPResponseCodeField As String

        Private tPResponseMessageField As String

        Private orderNumberField As String

        ''' <summary>
        ''' The subscriber number is kept as a string for the same reason as in the other pinless
        ''' responses.
        ''' </summary>
        Private mSISDNField As String

        Private transactionAmountField As Decimal

        Private merchantFeeField As Decimal

        ''' <summary>
        ''' The balance is an independent Decimal, read in invariant format and 0 when absent.
        ''' </summary>
        Private merchantBalanceField As Decimal

        Public Property TPResponseCode() As String
            Get
                Return Me.tPResponseCodeField
            End Get
            Set(ByVal value As String)
                Me.tPResponseCodeField = value
            End Set
        End Property

        Public Property TPResponseMessage() As String
            Get
                Return Me.tPResponseMessageField
            End Get
            Set(ByVal value As String)
                Me.tPResponseMessageField = value
            End Set
        End Property

        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set(ByVal value As String)
                Me.orderNumberField = value
            End Set
        End Property

        Public Property MSISDN() As String
            Get
                Return Me.mSISDNField
            End Get
            Set(ByVal value As String)
                Me.mSISDNField = value
            End Set
        End Property

        Public Property TransactionAmount() As Decimal
            Get
                Return Me.transactionAmountField
            End Get
            Set(ByVal value As Decimal)
                Me.transactionAmountField = value
            End Set
        End Property

        Public Property MerchantFee() As Decimal
            Get
                Return Me.merchantFeeField
            End Get
            Set(ByVal value As Decimal)
                Me.merchantFeeField = value
            End Set
        End Property

        Public Property MerchantBalance() As Decimal
            Get
                Return Me.merchantBalanceField
            End Get
            Set(ByVal value As Decimal)
                Me.merchantBalanceField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class VodacomPinlessResponseData
        Inherits BaseResponse
        ''' <summary>
        ''' The fourth pinless response, matching _8TAPinlessResponseData field for field.
        ''' </summary>
        Private tPResponseCodeField As String

        Private tPResponseMessageField As String

        Private orderNumberField As String

        Private mSISDNField As String

        ''' <summary>
        ''' The three amounts are Decimals read in invariant format; a value written with a comma
        ''' separator stops deserialization.
        ''' </summary>
        Private transactionAmountField As Decimal

        Private merchantFeeField As Decimal

        Private merchantBalanceField As Decimal

        ''' <summary>
        ''' The string response code is kept next to the inherited integer code, not converted into
        ''' it.
        ''' </summary>
        Public Property TPResponseCode() As String
            Get
                Return Me.tPResponseCodeField
            End Get
            Set(ByVal value As String)
                Me.tPResponseCodeField = value
            End Set
        End Property

        Public Property TPResponseMessage() As String
            Get
                Return Me.tPResponseMessageField
            End Get
            Set(ByVal value As String)
                Me.tPResponseMessageField = value
            End Set
        End Property

        Public Property OrderNumber() As String
            Get
                Return Me.orderNumberField
            End Get
            Set(ByVal value As String)
                Me.orderNumberField = value
            End Set
        End Property

        Public Property MSISDN() As String
            Get
                Return Me.mSISDNField
            End Get
            Set(ByVal value As String)
                Me.mSISDNField = value
            End Set
        End Property

        Public Property TransactionAmount() As Decimal
            Get
                Return Me.transactionAmountField
            End Get
            Set(ByVal value As Decimal)
                Me.transactionAmountField = value
            End Set
        End Property

        Public Property MerchantFee() As Decimal
            Get
                Return Me.merchantFeeField
            End Get
            Set(ByVal value As Decimal)
                Me.merchantFeeField = value
            End Set
        End Property

        Public Property MerchantBalance() As Decimal
            Get
                Return Me.merchantBalanceField
            End Get
            Set(ByVal value As Decimal)
                Me.merchantBalanceField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class ProductTreeByTypeResponseData
        Inherits BaseResponse
        ''' <summary>
        ''' Holds the whole product group tree under one root node; an absent element leaves it
        ''' Nothing rather than an empty node.
        ''' </summary>
        Private groupTreeField As TreeNodeOfGroupNode

        ''' <summary>
        ''' The lower-case property name is the element name on the wire, so it has to stay as
        ''' written.
        ''' </summary>
        Public Property groupTree() As TreeNodeOfGroupNode
            Get
                Return Me.groupTreeField
            End Get
            Set(ByVal value As TreeNodeOfGroupNode)
                Me.groupTreeField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class ProductListResponseData
        Inherits BaseResponse
        ''' <summary>
        ''' The array of ProductList entries; a missing wrapper leaves it Nothing rather than empty.
        ''' </summary>
        Private productListField() As ProductList

        ''' <summary>
        ''' The property has the same name as its item type. Here the name in the As clause is
        ''' resolved as the type, and the property name becomes the wrapper element name.
        ''' </summary>
        Public Property ProductList() As ProductList()
            Get
                Return Me.productListField
            End Get
            Set(ByVal value As ProductList())
                Me.productListField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class ProductTypeListResponseData
        Inherits BaseResponse
        ''' <summary>
        ''' The array of ProductTypeList entries, handled like the product list: Nothing when the
        ''' wrapper is absent.
        ''' </summary>
        Private productTypeListField() As ProductTypeList

        Public Property ProductTypeList() As ProductTypeList()
            Get
                Return Me.productTypeListField
            End Get
            Set(ByVal value As ProductTypeList())
                Me.productTypeListField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class GetProductResponseDataBundles
        Inherits BaseResponse
        ''' <summary>
        ''' One data or sms bundle. It derives from BaseResponse, so when used as an item of
        ''' ListGetProductResponseDataBundles, each bundle carries its own ResponseCode and
        ''' ResponseMessage next to the list's own.
        ''' </summary>
        Private smsOrBundlePackageField As String

        Private productNameField As String

        Private tSSProductBundleShortCodeField As String

        Private tSSProductBundleNameField As String

        ''' <summary>
        ''' The bundle value and size are Decimals read in invariant format, so fractional sizes
        ''' such as 1.5 come through exactly; both default to 0 when missing.
        ''' </summary>
        Private tSSProductBundleValueField As Decimal

        Private tSSProductBundleMegsField As Decimal

        Public Property SmsOrBundlePackage() As String
            Get
                Return Me.smsOrBundlePackageField
            End Get
            Set(ByVal value As String)
                Me.smsOrBundlePackageField = value
            End Set
        End Property

        Public Property ProductName() As String
            Get
                Return Me.productNameField
            End Get
            Set(ByVal value As String)
                Me.productNameField = value
            End Set
        End Property

        Public Property TSSProductBundleShortCode() As String
            Get
                Return Me.tSSProductBundleShortCodeField
            End Get
            Set(ByVal value As String)
                Me.tSSProductBundleShortCodeField = value
            End Set
        End Property

        Public Property TSSProductBundleName() As String
            Get
                Return Me.tSSProductBundleNameField
            End Get
            Set(ByVal value As String)
                Me.tSSProductBundleNameField = value
            End Set
        End Property

        Public Property TSSProductBundleValue() As Decimal
            Get
                Return Me.tSSProductBundleValueField
            End Get
            Set(ByVal value As Decimal)
                Me.tSSProductBundleValueField = value
            End Set
        End Property

        Public Property TSSProductBundleMegs() As Decimal
            Get
                Return Me.tSSProductBundleMegsField
            End Get
            Set(ByVal value As Decimal)
                Me.tSSProductBundleMegsField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class ListGetProductResponseDataBundles
        Inherits BaseResponse
        ''' <summary>
        ''' The array of bundle entries; a missing wrapper leaves it Nothing. It has no XmlArrayItem
        ''' attribute, so item naming and nullability follow the serializer's defaults.
        ''' </summary>
        Private listOfDataBundlesField() As GetProductResponseDataBundles

        Public Property ListOfDataBundles() As GetProductResponseDataBundles()
            Get
                Return Me.listOfDataBundlesField
            End Get
            Set(ByVal value As GetProductResponseDataBundles())
                Me.listOfDataBundlesField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class AirtimeVoucherCodesResponseData
        Inherits BaseResponse
        ''' <summary>
        ''' The array of voucher code entries; a missing wrapper leaves it Nothing.
        ''' </summary>
        Private airtimeVoucherCodesField() As AirtimeVoucherCodeEntry

        ''' <summary>
        ''' On write, Nothing items are skipped rather than written as nil elements, so the count
        ''' sent can be lower than the array length.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
        Public Property AirtimeVoucherCodes() As AirtimeVoucherCodeEntry()
            Get
                Return Me.airtimeVoucherCodesField
            End Get
            Set(ByVal value As AirtimeVoucherCodeEntry())
                Me.airtimeVoucherCodesField = value
            End Set
        End Property
    End Class

    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.8.9037.0"), _
     System.SerializableAttribute(), _
     System.Diagnostics.DebuggerStepThroughAttribute(), _
     System.ComponentModel.DesignerCategoryAttribute("code"), _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://tempuri.org/")> _
    Partial Public Class AirtimeVendorsResponseData
        Inherits BaseResponse
        ''' <summary>
        ''' The array of vendor entries, handled like the voucher codes: Nothing when the wrapper is
        ''' absent.
        ''' </summary>
        Private airtimeVendorsField() As AirtimeVendorEntry

        ''' <summary>
        ''' As with the voucher codes, Nothing items are skipped on write, so the count sent can be
        ''' lower than the array length.
        ''' </summary>
        <System.Xml.Serialization.XmlArrayItemAttribute(IsNullable:=False)> _
        Public Property AirtimeVendors() As AirtimeVendorEntry()
            Get
                Return Me.airtimeVendorsField
            End Get
            Set(ByVal value As AirtimeVendorEntry())
                Me.airtimeVendorsField = value
            End Set
        End Property
    End Class
End Namespace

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
    ''' Holds the content blocks of the SO303000 screen. Every member is a reference type, so a new
    ''' instance starts with all blocks set to Nothing. XmlSerializer leaves out a member that is
    ''' Nothing instead of writing an empty element, so set only the blocks that should appear in
    ''' the message.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO303000Content
        
        ''' <summary>
        ''' These private backing fields carry no XML attributes and are not serialized themselves.
        ''' XmlSerializer writes only public read/write members, under the public property names.
        ''' </summary>
        Private actionsField As SO303000Actions
        
        ''' <summary>
        ''' Nothing in this class creates a block on demand, so each field stays Nothing until a
        ''' caller or XmlSerializer assigns it. Setting a member through a block that was never
        ''' assigned, such as content.InvoiceSummary followed by a member name, fails with a
        ''' NullReferenceException, so assign a new block to the property first.
        ''' </summary>
        Private invoiceSummaryField As SO303000InvoiceSummary
        
        ''' <summary>
        ''' Each of the 21 fields holds one block, and assigning one never touches another. A
        ''' message can therefore carry any subset of the screen's blocks, from a single block up to
        ''' all of them.
        ''' </summary>
        Private commissionsDefaultSalespersonField As SO303000CommissionsDefaultSalesperson
        
        Private financialDetailsField As SO303000FinancialDetails
        
        ''' <summary>
        ''' TotalsCashDiscountInfo has its own field and type, apart from totalsField further down.
        ''' Filling Totals does not fill this block, and each block is written under its own
        ''' element.
        ''' </summary>
        Private totalsCashDiscountInfoField As SO303000TotalsCashDiscountInfo
        
        ''' <summary>
        ''' DocumentDetails is typed as a single block and not as an array or list, so one content
        ''' object carries exactly one instance of it.
        ''' </summary>
        Private documentDetailsField As SO303000DocumentDetails
        
        Private taxDetailsField As SO303000TaxDetails
        
        ''' <summary>
        ''' Applications is likewise a single reference, so assigning a second instance replaces the
        ''' first rather than adding to it.
        ''' </summary>
        Private applicationsField As SO303000Applications
        
        Private invoiceSummaryRateSelectionField As SO303000InvoiceSummaryRateSelection
        
        ''' <summary>
        ''' The rate selection block and its currency unit equivalents are two sibling fields at
        ''' this level, not a parent and its child, so each must be assigned on its own to be sent.
        ''' </summary>
        Private invoiceSummaryRateSelectionCurrencyUnitEquivalentsField As SO303000InvoiceSummaryRateSelectionCurrencyUnitEquivalents
        
        Private billingAddressBillToInfoField As SO303000BillingAddressBillToInfo
        
        ''' <summary>
        ''' The override contact is a sibling of billingAddressBillToInfoField rather than a member
        ''' inside it, so sending both means assigning both properties of this object.
        ''' </summary>
        Private billingAddressBillToInfoOverrideContactField As SO303000BillingAddressBillToInfoOverrideContact
        
        Private recalculatePricesField As SO303000RecalculatePrices
        
        ''' <summary>
        ''' This field and rOTRUTDetailsRUTAndROTTotalsField are typed with the SO303000 variants,
        ''' not with SO301000ROTRUTDetailsRUTAndROTSettings or SO301000ROTRUTDetailsRUTAndROTTotals
        ''' declared later in this file.
        ''' </summary>
        Private rOTRUTDetailsRUTAndROTSettingsField As SO303000ROTRUTDetailsRUTAndROTSettings
        
        Private rOTRUTDetailsRUTAndROTTotalsField As SO303000ROTRUTDetailsRUTAndROTTotals
        
        ''' <summary>
        ''' PaymentInformation and PaymentInformationCreditCardProcessingInfo are two separate
        ''' fields of this class, and setting one leaves the other as it was.
        ''' </summary>
        Private paymentInformationField As SO303000PaymentInformation
        
        Private totalsField As SO303000Totals
        
        Private addOrderField As SO303000AddOrder
        
        Private discountDetailsField As SO303000DiscountDetails
        
        Private freightDetailsField As SO303000FreightDetails
        
        Private paymentInformationCreditCardProcessingInfoField As SO303000PaymentInformationCreditCardProcessingInfo
        
        ''' <summary>
        ''' No property here has an XmlElement attribute, so each element name is the property name.
        ''' Renaming a public property changes the element written and the element expected on read.
        ''' On read, an element that matches no property by name and namespace is skipped, and that
        ''' property stays Nothing.
        ''' </summary>
        Public Property Actions() As SO303000Actions
            Get
                ' The getter returns the stored reference unchanged, so edits made through the
                ' returned block show up in this content object and in its next serialized
                ' message.
                Return Me.actionsField
            End Get
            Set
                ' The setter stores the argument with no check. Assigning Nothing is accepted and
                ' is how a block is taken out of the next message.
                Me.actionsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' No Order is given on any member, so element order follows the order in which
        ''' XmlSerializer reflects the properties. Keep the declarations in the order the service
        ''' schema lists them.
        ''' </summary>
        Public Property InvoiceSummary() As SO303000InvoiceSummary
            Get
                ' XmlSerializer calls each public getter while writing this object, so logic added
                ' to a getter here would run on every serialization.
                Return Me.invoiceSummaryField
            End Get
            Set
                ' XmlSerializer also calls this setter when reading a response: it creates the
                ' object through the implicit parameterless constructor, then sets each property
                ' whose element it finds. Logic added here would run on every read, and a
                ' constructor with parameters but no parameterless one would make creating the
                ' serializer fail.
                Me.invoiceSummaryField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XmlSerializer handles a property only when it is public with both Get and Set. Making
        ''' one ReadOnly would drop its element from both writing and reading, with no compile
        ''' error.
        ''' </summary>
        Public Property CommissionsDefaultSalesperson() As SO303000CommissionsDefaultSalesperson
            Get
                ' No getter here substitutes a default or placeholder when its field is Nothing;
                ' callers get Nothing back.
                Return Me.commissionsDefaultSalespersonField
            End Get
            Set
                Me.commissionsDefaultSalespersonField = value
            End Set
        End Property
        
        Public Property FinancialDetails() As SO303000FinancialDetails
            Get
                ' With Option Strict Off, a block held in a variable typed Object can be assigned
                ' here. The conversion is checked only at run time and throws InvalidCastException
                ' if the object cannot be converted to SO303000FinancialDetails.
                Return Me.financialDetailsField
            End Get
            Set
                Me.financialDetailsField = value
            End Set
        End Property
        
        Public Property TotalsCashDiscountInfo() As SO303000TotalsCashDiscountInfo
            Get
                Return Me.totalsCashDiscountInfoField
            End Get
            Set
                Me.totalsCashDiscountInfoField = value
            End Set
        End Property
        
        Public Property DocumentDetails() As SO303000DocumentDetails
            Get
                ' If one block instance is assigned to two content objects, both hold the same
                ' object, so a later change to it appears in both messages.
                Return Me.documentDetailsField
            End Get
            Set
                Me.documentDetailsField = value
            End Set
        End Property
        
        Public Property TaxDetails() As SO303000TaxDetails
            Get
                Return Me.taxDetailsField
            End Get
            Set
                ' Replacing TaxDetails swaps the whole block; members of the old block are not
                ' merged into the new one.
                Me.taxDetailsField = value
            End Set
        End Property
        
        Public Property Applications() As SO303000Applications
            Get
                Return Me.applicationsField
            End Get
            Set
                Me.applicationsField = value
            End Set
        End Property
        
        Public Property InvoiceSummaryRateSelection() As SO303000InvoiceSummaryRateSelection
            Get
                Return Me.invoiceSummaryRateSelectionField
            End Get
            Set
                Me.invoiceSummaryRateSelectionField = value
            End Set
        End Property
        
        Public Property InvoiceSummaryRateSelectionCurrencyUnitEquivalents() As SO303000InvoiceSummaryRateSelectionCurrencyUnitEquivalents
            Get
                Return Me.invoiceSummaryRateSelectionCurrencyUnitEquivalentsField
            End Get
            Set
                Me.invoiceSummaryRateSelectionCurrencyUnitEquivalentsField = value
            End Set
        End Property
        
        Public Property BillingAddressBillToInfo() As SO303000BillingAddressBillToInfo
            Get
                Return Me.billingAddressBillToInfoField
            End Get
            Set
                Me.billingAddressBillToInfoField = value
            End Set
        End Property
        
        ''' <summary>
        ''' XML element names are case-sensitive while Visual Basic names are not. Changing only the
        ''' letter case of this property, for example to BillingAddressBilltoInfoOverrideContact,
        ''' changes the element written and breaks matching on read, yet every Visual Basic caller
        ''' still compiles.
        ''' </summary>
        Public Property BillingAddressBillToInfoOverrideContact() As SO303000BillingAddressBillToInfoOverrideContact
            Get
                Return Me.billingAddressBillToInfoOverrideContactField
            End Get
            Set
                Me.billingAddressBillToInfoOverrideContactField = value
            End Set
        End Property
        
        Public Property RecalculatePrices() As SO303000RecalculatePrices
            Get
                Return Me.recalculatePricesField
            End Get
            Set
                ' The setter only stores the block; nothing in this class runs or triggers any
                ' price calculation when RecalculatePrices is set.
                Me.recalculatePricesField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The backing field name only mirrors the property. The element on the wire is named
        ''' ROTRUTDetailsRUTAndROTSettings, after the property.
        ''' </summary>
        Public Property ROTRUTDetailsRUTAndROTSettings() As SO303000ROTRUTDetailsRUTAndROTSettings
            Get
                Return Me.rOTRUTDetailsRUTAndROTSettingsField
            End Get
            Set
                Me.rOTRUTDetailsRUTAndROTSettingsField = value
            End Set
        End Property
        
        Public Property ROTRUTDetailsRUTAndROTTotals() As SO303000ROTRUTDetailsRUTAndROTTotals
            Get
                Return Me.rOTRUTDetailsRUTAndROTTotalsField
            End Get
            Set
                Me.rOTRUTDetailsRUTAndROTTotalsField = value
            End Set
        End Property
        
        Public Property PaymentInformation() As SO303000PaymentInformation
            Get
                ' There is no lazy creation, so two reads in a row return the same instance, or
                ' Nothing both times.
                Return Me.paymentInformationField
            End Get
            Set
                Me.paymentInformationField = value
            End Set
        End Property
        
        Public Property Totals() As SO303000Totals
            Get
                ' Totals returns whatever was last stored, either by a caller or by XmlSerializer
                ' during a read, with no recalculation from the other blocks.
                Return Me.totalsField
            End Get
            Set
                Me.totalsField = value
            End Set
        End Property
        
        Public Property AddOrder() As SO303000AddOrder
            Get
                Return Me.addOrderField
            End Get
            Set
                Me.addOrderField = value
            End Set
        End Property
        
        Public Property DiscountDetails() As SO303000DiscountDetails
            Get
                Return Me.discountDetailsField
            End Get
            Set
                Me.discountDetailsField = value
            End Set
        End Property
        
        Public Property FreightDetails() As SO303000FreightDetails
            Get
                Return Me.freightDetailsField
            End Get
            Set
                Me.freightDetailsField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The last block follows the same pattern: it is written only when set, and it stays
        ''' Nothing when absent from a response.
        ''' </summary>
        Public Property PaymentInformationCreditCardProcessingInfo() As SO303000PaymentInformationCreditCardProcessingInfo
            Get
                Return Me.paymentInformationCreditCardProcessingInfoField
            End Get
            Set
                ' Assigning Nothing here after a call keeps the card processing block out of the
                ' next message sent from this same content object.
                Me.paymentInformationCreditCardProcessingInfoField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Result of one SO301000 import. It carries a Processed flag, an Error text and the Keys of
    ''' the order, and a caller reads all three from the same instance.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ImportResult
        
        ''' <summary>
        ''' Boolean is a value type, so this flag is always written and defaults to False. A
        ''' response without a Processed element therefore deserializes as not processed, not as a
        ''' missing value.
        ''' </summary>
        Private processedField As Boolean
        
        ''' <summary>
        ''' This is Nothing when the response has no Error element. An empty Error element yields an
        ''' empty string instead, so check for both before treating the import as clean.
        ''' </summary>
        Private errorField As String
        
        ''' <summary>
        ''' keysField is the only member of this result that holds a nested object; its OrderType
        ''' and OrderNbr are reached through it.
        ''' </summary>
        Private keysField As SO301000PrimaryKey
        
        Public Property Processed() As Boolean
            Get
                ' Processed needs no Nothing check when read, since the Boolean field always holds
                ' True or False.
                Return Me.processedField
            End Get
            Set
                ' With Option Strict Off a String can be assigned and is converted at run time:
                ' "True" stores True, while "yes" throws InvalidCastException before the setter
                ' runs, so the field is left unchanged.
                Me.processedField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Error is a reserved word in Visual Basic, so the property name is bracketed. The element
        ''' name is still Error, because the brackets are not part of the name.
        ''' </summary>
        Public Property [Error]() As String
            Get
                ' The getter returns the stored String. Strings are immutable, so a caller cannot
                ' change the stored error text through the returned reference.
                Return Me.errorField
            End Get
            Set
                ' Under Option Strict Off an Integer such as 5 can be assigned here and is stored
                ' as the text "5".
                Me.errorField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Keys stays Nothing when the response carries no Keys element, so check it before reading
        ''' OrderType or OrderNbr.
        ''' </summary>
        Public Property Keys() As SO301000PrimaryKey
            Get
                ' Reading an order type from a result needs two Nothing checks: Keys itself, then
                ' Keys.OrderType, because the members of SO301000PrimaryKey also start as Nothing.
                Return Me.keysField
            End Get
            Set
                Me.keysField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Key pair for an SO301000 order. Both members are typed Value, not Field, so they serialize
    ''' with the Value type's layout.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000PrimaryKey
        
        ''' <summary>
        ''' orderTypeField and orderNbrField are set independently; a key with only one of them
        ''' assigned is written with only that element.
        ''' </summary>
        Private orderTypeField As Value
        
        Private orderNbrField As Value
        
        ''' <summary>
        ''' Inside this setter the lowercase value is the implicit setter parameter, not the Value
        ''' type. Visual Basic resolves the parameter before the type name, so the argument itself
        ''' is stored.
        ''' </summary>
        Public Property OrderType() As Value
            Get
                Return Me.orderTypeField
            End Get
            Set
                Me.orderTypeField = value
            End Set
        End Property
        
        Public Property OrderNbr() As Value
            Get
                Return Me.orderNbrField
            End Get
            Set
                ' Setting OrderNbr leaves OrderType as it was, so a caller building a key assigns
                ' both properties.
                Me.orderNbrField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command set with DeleteRow, DialogAnswer and Attachment. Each command is sent only when its
    ''' property is set, since a member left as Nothing is omitted from the XML.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000AllocationsUnassignedQtyServiceCommands
        
        ''' <summary>
        ''' The three command fields are independent, so any mix of DeleteRow, DialogAnswer and
        ''' Attachment can go out in one message, including none of them.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Private attachmentField As Attachment
        
        Public Property DeleteRow() As DeleteRow
            Get
                ' Reading DeleteRow returns whichever command was stored last, whether set by a
                ' caller or filled in from a response.
                Return Me.deleteRowField
            End Get
            Set
                ' A command stays stored after a call. To send it only once, assign Nothing here
                ' before the same object is serialized again.
                Me.deleteRowField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property is named DialogAnswer while its type is Answer. The element name follows
        ''' the property, not the type.
        ''' </summary>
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
    ''' Allocation row for an unassigned quantity. DisplayName is a plain String, while the quantity
    ''' and lot or serial members are Field instances.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000AllocationsUnassignedQty
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Each Field member of this row may be Nothing on its own; a response that carries
        ''' UnassignedQty but no QuantityToGenerate element leaves QuantityToGenerate as Nothing.
        ''' </summary>
        Private unassignedQtyField As Field
        
        Private quantityToGenerateField As Field
        
        Private startLotSerialNumberField As Field
        
        Private serviceCommandsField As SO301000AllocationsUnassignedQtyServiceCommands
        
        ''' <summary>
        ''' A String member is written as an element with text content and no Field wrapper. A
        ''' Nothing value is omitted like any other reference member.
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
        ''' UnassignedQty and QuantityToGenerate are separate Field slots; this class neither
        ''' compares them nor derives one from the other.
        ''' </summary>
        Public Property UnassignedQty() As Field
            Get
                Return Me.unassignedQtyField
            End Get
            Set
                Me.unassignedQtyField = value
            End Set
        End Property
        
        Public Property QuantityToGenerate() As Field
            Get
                Return Me.quantityToGenerateField
            End Get
            Set
                Me.quantityToGenerateField = value
            End Set
        End Property
        
        Public Property StartLotSerialNumber() As Field
            Get
                Return Me.startLotSerialNumberField
            End Get
            Set
                Me.startLotSerialNumberField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Leaving ServiceCommands as Nothing writes this row's Field members with no command
        ''' element at all.
        ''' </summary>
        Public Property ServiceCommands() As SO301000AllocationsUnassignedQtyServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Besides DeleteRow and DialogAnswer, this command set carries KeyWarehouse, NewRow and
    ''' RowNumber, and it has no Attachment member. Set only the commands that should be sent.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000InventoryLookupServiceCommands
        
        ''' <summary>
        ''' KeyWarehouse is typed Key, like KeyDescription, KeyDocType and KeyReferenceNbr elsewhere
        ''' in this file. Only the element name, taken from the property, tells these keys apart in
        ''' the XML.
        ''' </summary>
        Private keyWarehouseField As Key
        
        Private newRowField As NewRow
        
        ''' <summary>
        ''' rowNumberField and newRowField are separate slots, and this class does not stop a caller
        ''' from setting both on one instance.
        ''' </summary>
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Public Property KeyWarehouse() As Key
            Get
                Return Me.keyWarehouseField
            End Get
            Set
                Me.keyWarehouseField = value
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
    ''' Inventory lookup row. Apart from DisplayName, every data member is a Field, including
    ''' quantities, prices and dates. No member here is numeric or a date type, so any conversion of
    ''' those values happens outside this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000InventoryLookup
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Selected is a Field rather than a Boolean, so an unset Selected is Nothing and writes no
        ''' element, which differs from sending a Field for it.
        ''' </summary>
        Private selectedField As Field
        
        Private qtySelectedField As Field
        
        ''' <summary>
        ''' The row's Warehouse is a Field, while KeyWarehouse in the command set is a Key. They
        ''' live on separate objects, and setting one does not set the other.
        ''' </summary>
        Private warehouseField As Field
        
        Private itemClassIDField As Field
        
        Private itemClassDescriptionField As Field
        
        Private priceClassIDField As Field
        
        Private priceClassDescriptionField As Field
        
        Private preferredVendorIDField As Field
        
        Private preferredVendorNameField As Field
        
        Private inventoryIDInventoryCDField As Field
        
        Private descriptionField As Field
        
        Private salesUnitField As Field
        
        Private qtyAvailableField As Field
        
        Private qtyOnHandField As Field
        
        Private qtyLastSalesField As Field
        
        ''' <summary>
        ''' Currency is stored beside LastUnitPrice as a separate Field; this class keeps no link
        ''' between a price and its currency.
        ''' </summary>
        Private currencyField As Field
        
        Private lastUnitPriceField As Field
        
        Private lastSalesDateField As Field
        
        ''' <summary>
        ''' The three Alternate members are independent Field slots; setting AlternateID does not
        ''' fill AlternateType or AlternateDescription.
        ''' </summary>
        Private alternateIDField As Field
        
        Private alternateTypeField As Field
        
        Private alternateDescriptionField As Field
        
        ''' <summary>
        ''' This row takes the command set that has KeyWarehouse, while the filter block below takes
        ''' SO301000InventoryLookupInventoryServiceCommands; the two types do not interchange.
        ''' </summary>
        Private serviceCommandsField As SO301000InventoryLookupServiceCommands
        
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
        
        Public Property QtySelected() As Field
            Get
                Return Me.qtySelectedField
            End Get
            Set
                Me.qtySelectedField = value
            End Set
        End Property
        
        Public Property Warehouse() As Field
            Get
                Return Me.warehouseField
            End Get
            Set
                ' Like every setter here, this one stores the reference it is given. One Field
                ' instance assigned to two properties would therefore be written under both
                ' elements with the same content.
                Me.warehouseField = value
            End Set
        End Property
        
        Public Property ItemClassID() As Field
            Get
                Return Me.itemClassIDField
            End Get
            Set
                Me.itemClassIDField = value
            End Set
        End Property
        
        Public Property ItemClassDescription() As Field
            Get
                Return Me.itemClassDescriptionField
            End Get
            Set
                Me.itemClassDescriptionField = value
            End Set
        End Property
        
        Public Property PriceClassID() As Field
            Get
                Return Me.priceClassIDField
            End Get
            Set
                Me.priceClassIDField = value
            End Set
        End Property
        
        Public Property PriceClassDescription() As Field
            Get
                Return Me.priceClassDescriptionField
            End Get
            Set
                Me.priceClassDescriptionField = value
            End Set
        End Property
        
        Public Property PreferredVendorID() As Field
            Get
                Return Me.preferredVendorIDField
            End Get
            Set
                Me.preferredVendorIDField = value
            End Set
        End Property
        
        Public Property PreferredVendorName() As Field
            Get
                Return Me.preferredVendorNameField
            End Get
            Set
                Me.preferredVendorNameField = value
            End Set
        End Property
        
        ''' <summary>
        ''' The property name InventoryIDInventoryCD is the element name exactly as written.
        ''' Shortening it would stop the element from matching.
        ''' </summary>
        Public Property InventoryIDInventoryCD() As Field
            Get
                Return Me.inventoryIDInventoryCDField
            End Get
            Set
                Me.inventoryIDInventoryCDField = value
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
        
        Public Property SalesUnit() As Field
            Get
                Return Me.salesUnitField
            End Get
            Set
                Me.salesUnitField = value
            End Set
        End Property
        
        Public Property QtyAvailable() As Field
            Get
                Return Me.qtyAvailableField
            End Get
            Set
                Me.qtyAvailableField = value
            End Set
        End Property
        
        Public Property QtyOnHand() As Field
            Get
                Return Me.qtyOnHandField
            End Get
            Set
                Me.qtyOnHandField = value
            End Set
        End Property
        
        Public Property QtyLastSales() As Field
            Get
                Return Me.qtyLastSalesField
            End Get
            Set
                Me.qtyLastSalesField = value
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
        
        Public Property LastUnitPrice() As Field
            Get
                Return Me.lastUnitPriceField
            End Get
            Set
                Me.lastUnitPriceField = value
            End Set
        End Property
        
        Public Property LastSalesDate() As Field
            Get
                Return Me.lastSalesDateField
            End Get
            Set
                Me.lastSalesDateField = value
            End Set
        End Property
        
        Public Property AlternateID() As Field
            Get
                Return Me.alternateIDField
            End Get
            Set
                Me.alternateIDField = value
            End Set
        End Property
        
        Public Property AlternateType() As Field
            Get
                Return Me.alternateTypeField
            End Get
            Set
                Me.alternateTypeField = value
            End Set
        End Property
        
        Public Property AlternateDescription() As Field
            Get
                Return Me.alternateDescriptionField
            End Get
            Set
                Me.alternateDescriptionField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000InventoryLookupServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command set for the inventory lookup filter. It has the same three members as the other
    ''' DeleteRow, DialogAnswer and Attachment sets, but it is a distinct type. Instances of one
    ''' cannot be assigned to a property typed as another.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000InventoryLookupInventoryServiceCommands
        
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
    ''' Filter block of the inventory lookup. Every filter member is a Field and starts as Nothing,
    ''' so only the filters that are assigned are written.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000InventoryLookupInventory
        
        Private displayNameField As String
        
        Private inventoryField As Field
        
        ''' <summary>
        ''' BarCode and Inventory are separate filter slots; this class neither fills one from the
        ''' other nor checks that they agree.
        ''' </summary>
        Private barCodeField As Field
        
        Private siteIDField As Field
        
        Private itemClassIDField As Field
        
        Private subItemField As Field
        
        ''' <summary>
        ''' HistoryDate is held as a Field; no date parsing or time zone handling happens in this
        ''' class.
        ''' </summary>
        Private historyDateField As Field
        
        Private modeField As Field
        
        Private onlyAvailableField As Field
        
        ''' <summary>
        ''' The filter block takes the command set with Attachment and no Key member, unlike the
        ''' lookup rows above.
        ''' </summary>
        Private serviceCommandsField As SO301000InventoryLookupInventoryServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Inventory() As Field
            Get
                Return Me.inventoryField
            End Get
            Set
                Me.inventoryField = value
            End Set
        End Property
        
        Public Property BarCode() As Field
            Get
                Return Me.barCodeField
            End Get
            Set
                Me.barCodeField = value
            End Set
        End Property
        
        ''' <summary>
        ''' SiteID in this filter and Warehouse in the lookup row are different members on different
        ''' classes; this code does not copy one to the other.
        ''' </summary>
        Public Property SiteID() As Field
            Get
                Return Me.siteIDField
            End Get
            Set
                Me.siteIDField = value
            End Set
        End Property
        
        Public Property ItemClassID() As Field
            Get
                Return Me.itemClassIDField
            End Get
            Set
                Me.itemClassIDField = value
            End Set
        End Property
        
        Public Property SubItem() As Field
            Get
                Return Me.subItemField
            End Get
            Set
                Me.subItemField = value
            End Set
        End Property
        
        Public Property HistoryDate() As Field
            Get
                Return Me.historyDateField
            End Get
            Set
                Me.historyDateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' Mode is stored as a Field; this class defines no list of allowed modes and accepts
        ''' whatever Field is assigned.
        ''' </summary>
        Public Property Mode() As Field
            Get
                Return Me.modeField
            End Get
            Set
                Me.modeField = value
            End Set
        End Property
        
        Public Property OnlyAvailable() As Field
            Get
                Return Me.onlyAvailableField
            End Get
            Set
                Me.onlyAvailableField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000InventoryLookupInventoryServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command set for payment settings description rows. It carries KeyDescription along with
    ''' NewRow, RowNumber, DeleteRow and DialogAnswer, and has no Attachment member.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000PaymentSettingsDescriptionServiceCommands
        
        ''' <summary>
        ''' KeyDescription is the only Key in this command set. Setting it does not set the row's
        ''' Description Field, which lives on SO301000PaymentSettingsDescription.
        ''' </summary>
        Private keyDescriptionField As Key
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        Public Property KeyDescription() As Key
            Get
                Return Me.keyDescriptionField
            End Get
            Set
                Me.keyDescriptionField = value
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
    ''' One payment settings description row, holding a Description field and a Value field.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000PaymentSettingsDescription
        
        Private displayNameField As String
        
        Private descriptionField As Field
        
        ''' <summary>
        ''' valueField backs the property named Value, which holds a Field; it is not related to the
        ''' Value type used by SO301000PrimaryKey.
        ''' </summary>
        Private valueField As Field
        
        Private serviceCommandsField As SO301000PaymentSettingsDescriptionServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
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
        
        ''' <summary>
        ''' This property is itself named Value. Because Visual Basic names are case-insensitive,
        ''' the lowercase value in the setter is the implicit parameter, which hides the property.
        ''' The assignment stores the argument in valueField and does not call the setter again.
        ''' </summary>
        Public Property Value() As Field
            Get
                Return Me.valueField
            End Get
            Set
                Me.valueField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000PaymentSettingsDescriptionServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command set for the card information block, holding DeleteRow, DialogAnswer and Attachment
    ''' only. It has no Key, NewRow or RowNumber member, so none of those commands can be sent
    ''' through it. DebuggerStepThrough, as on every type here, makes the debugger step over these
    ''' accessors instead of into them.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000PaymentSettingsCardInfoServiceCommands
        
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
    ''' Card information block with ProcCenterID and Identifier, each a Field that is omitted when
    ''' left as Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000PaymentSettingsCardInfo
        
        Private displayNameField As String
        
        ''' <summary>
        ''' ProcCenterID and Identifier are separate Field slots; this class does not check one
        ''' against the other.
        ''' </summary>
        Private procCenterIDField As Field
        
        Private identifierField As Field
        
        Private serviceCommandsField As SO301000PaymentSettingsCardInfoServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property ProcCenterID() As Field
            Get
                Return Me.procCenterIDField
            End Get
            Set
                Me.procCenterIDField = value
            End Set
        End Property
        
        Public Property Identifier() As Field
            Get
                Return Me.identifierField
            End Get
            Set
                Me.identifierField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000PaymentSettingsCardInfoServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command set for the input mode block, a type of its own with DeleteRow, DialogAnswer and
    ''' Attachment. An instance made for the card information block cannot be assigned to
    ''' SO301000PaymentSettingsInputMode.ServiceCommands. DesignerCategory code makes Visual Studio
    ''' open the class in the code editor rather than a designer.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000PaymentSettingsInputModeServiceCommands
        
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
    ''' Input mode block with a single InputMode field and its own command set type.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000PaymentSettingsInputMode
        
        Private displayNameField As String
        
        ''' <summary>
        ''' InputMode is the block's only data member besides DisplayName; leaving it Nothing writes
        ''' the block with no InputMode element.
        ''' </summary>
        Private inputModeField As Field
        
        Private serviceCommandsField As SO301000PaymentSettingsInputModeServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property InputMode() As Field
            Get
                Return Me.inputModeField
            End Get
            Set
                Me.inputModeField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000PaymentSettingsInputModeServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command set for the ROT and RUT totals block, with DeleteRow, DialogAnswer and Attachment.
    ''' Serializable lets runtime formatters save instances by their private fields, so renaming a
    ''' backing field here changes what such a formatter writes and expects.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ROTRUTDetailsRUTAndROTTotalsServiceCommands
        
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
    ''' ROT and RUT totals. Every amount is a Field, not a numeric type, so no arithmetic between
    ''' these members happens in this class.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ROTRUTDetailsRUTAndROTTotals
        
        Private displayNameField As String
        
        ''' <summary>
        ''' Deduction here is a separate member from DeductionType in the settings block; the two
        ''' sit on different classes and are not kept in step.
        ''' </summary>
        Private deductionField As Field
        
        Private totalDeductibleAmountField As Field
        
        Private otherCostField As Field
        
        Private materialCostField As Field
        
        Private workPriceField As Field
        
        ''' <summary>
        ''' DistributedAmount and UndistributedAmount are stored as they arrive; this class does not
        ''' check that they add up to TotalDeductibleAmount or to any other total.
        ''' </summary>
        Private distributedAmountField As Field
        
        Private undistributedAmountField As Field
        
        Private serviceCommandsField As SO301000ROTRUTDetailsRUTAndROTTotalsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property Deduction() As Field
            Get
                Return Me.deductionField
            End Get
            Set
                Me.deductionField = value
            End Set
        End Property
        
        ''' <summary>
        ''' TotalDeductibleAmount is not computed from OtherCost, MaterialCost or WorkPrice here;
        ''' each getter returns only its own stored Field.
        ''' </summary>
        Public Property TotalDeductibleAmount() As Field
            Get
                Return Me.totalDeductibleAmountField
            End Get
            Set
                Me.totalDeductibleAmountField = value
            End Set
        End Property
        
        Public Property OtherCost() As Field
            Get
                Return Me.otherCostField
            End Get
            Set
                Me.otherCostField = value
            End Set
        End Property
        
        Public Property MaterialCost() As Field
            Get
                Return Me.materialCostField
            End Get
            Set
                Me.materialCostField = value
            End Set
        End Property
        
        Public Property WorkPrice() As Field
            Get
                Return Me.workPriceField
            End Get
            Set
                Me.workPriceField = value
            End Set
        End Property
        
        Public Property DistributedAmount() As Field
            Get
                Return Me.distributedAmountField
            End Get
            Set
                Me.distributedAmountField = value
            End Set
        End Property
        
        Public Property UndistributedAmount() As Field
            Get
                Return Me.undistributedAmountField
            End Get
            Set
                Me.undistributedAmountField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000ROTRUTDetailsRUTAndROTTotalsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Command set for the ROT and RUT settings block, with DeleteRow, DialogAnswer and Attachment.
    ''' Its XmlType namespace also applies to each child element, so changing the namespace on this
    ''' type would stop those elements from matching the ones the service sends.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ROTRUTDetailsRUTAndROTSettingsServiceCommands
        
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
    ''' ROT and RUT settings. DistributeAutomatically, DeductionType, Apartment, RealEstate and
    ''' OrganizationNbr are all Field members and are written only when set.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000ROTRUTDetailsRUTAndROTSettings
        
        Private displayNameField As String
        
        ''' <summary>
        ''' DistributeAutomatically can be Nothing, unlike the Boolean Processed member of
        ''' SO301000ImportResult, which always holds True or False.
        ''' </summary>
        Private distributeAutomaticallyField As Field
        
        Private deductionTypeField As Field
        
        ''' <summary>
        ''' Apartment and RealEstate are both stored and both written when set; nothing in this
        ''' class stops a caller from setting both.
        ''' </summary>
        Private apartmentField As Field
        
        Private realEstateField As Field
        
        Private organizationNbrField As Field
        
        Private serviceCommandsField As SO301000ROTRUTDetailsRUTAndROTSettingsServiceCommands
        
        Public Property DisplayName() As String
            Get
                Return Me.displayNameField
            End Get
            Set
                Me.displayNameField = value
            End Set
        End Property
        
        Public Property DistributeAutomatically() As Field
            Get
                Return Me.distributeAutomaticallyField
            End Get
            Set
                Me.distributeAutomaticallyField = value
            End Set
        End Property
        
        Public Property DeductionType() As Field
            Get
                Return Me.deductionTypeField
            End Get
            Set
                Me.deductionTypeField = value
            End Set
        End Property
        
        Public Property Apartment() As Field
            Get
                Return Me.apartmentField
            End Get
            Set
                Me.apartmentField = value
            End Set
        End Property
        
        Public Property RealEstate() As Field
            Get
                Return Me.realEstateField
            End Get
            Set
                Me.realEstateField = value
            End Set
        End Property
        
        ''' <summary>
        ''' OrganizationNbr is stored as a Field; no format or length check is applied to it in this
        ''' class.
        ''' </summary>
        Public Property OrganizationNbr() As Field
            Get
                Return Me.organizationNbrField
            End Get
            Set
                Me.organizationNbrField = value
            End Set
        End Property
        
        Public Property ServiceCommands() As SO301000ROTRUTDetailsRUTAndROTSettingsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                Me.serviceCommandsField = value
            End Set
        End Property
    End Class
    
    ''' <summary>
    ''' Payments command set. It is the only set here with two Key members, KeyDocType and
    ''' KeyReferenceNbr, and it also has NewRow, RowNumber, DeleteRow, DialogAnswer and Attachment.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000PaymentsServiceCommands
        
        Private keyDocTypeField As Key
        
        ''' <summary>
        ''' Both keys are typed Key, so swapping the two property names would swap the elements the
        ''' two values are written under, with no compile error.
        ''' </summary>
        Private keyReferenceNbrField As Key
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' attachmentField makes this the only command set here that combines Key, NewRow and
        ''' RowNumber members with Attachment.
        ''' </summary>
        Private attachmentField As Attachment
        
        ''' <summary>
        ''' Each Key member is a separate element named after its property. Setting one Key does not
        ''' set the other.
        ''' </summary>
        Public Property KeyDocType() As Key
            Get
                Return Me.keyDocTypeField
            End Get
            Set
                Me.keyDocTypeField = value
            End Set
        End Property
        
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
        
        ''' <summary>
        ''' DialogAnswer is typed Answer here, as in every other command set of this file.
        ''' </summary>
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
                ' A command stored here stays until it is replaced or set to Nothing, so reusing
                ' this object for a later call sends it again.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
End Namespace

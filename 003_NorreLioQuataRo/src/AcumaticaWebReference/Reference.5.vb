' Defines plain data classes that carry rows and dialogs of the SO301000 screen in SOAP messages,
' shaped for XmlSerializer under the XML namespace that each class's XmlType attribute sets. Each
' record class pairs a DisplayName string and a run of Field values with one ServiceCommands
' object. Each ServiceCommands class gathers the command objects sent with that record. No member
' runs logic: every property only reads or writes its own private field. So callers fill a record,
' attach its commands and pass it on, and replies are read back the same way. Option Strict Off
' allows implicit narrowing conversions and late binding throughout.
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
    ''' The same five attributes sit on every class here. XmlType sets the XML namespace the
    ''' serializer writes and expects for the type. Serializable allows runtime serialization of the
    ''' private fields. DebuggerStepThrough makes the debugger step over these accessors.
    ''' DesignerCategory keeps design-time tools showing the class as code. Changing the namespace
    ''' on one class alone changes the namespace its elements are written in, apart from all the
    ''' others.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000Payments
        
        ''' <summary>
        ''' The only member typed as a plain String rather than Field, so it serializes as simple
        ''' element text. Left as Nothing, it is omitted by XmlSerializer, so no DisplayName element
        ''' is written at all.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' No constructor fills any Field member. Each stays at its default until its property is
        ''' set or a reply is deserialized into it, so code reading a record must be ready for an
        ''' unset value on any of them.
        ''' </summary>
        Private docTypeField As Field
        
        ''' <summary>
        ''' Private fields are not serialized, so their names and order have no effect on the XML.
        ''' Element names come from the public property names, since no XmlElement attribute renames
        ''' them.
        ''' </summary>
        Private referenceNbrField As Field
        
        Private appliedToOrderField As Field
        
        Private transferredToInvoiceField As Field
        
        Private balanceField As Field
        
        Private statusField As Field
        
        Private paymentRefField As Field
        
        Private paymentMethodField As Field
        
        Private cashAccountField As Field
        
        Private paymentAmountField As Field
        
        Private currencyField As Field
        
        Private noteTextField As Field
        
        ''' <summary>
        ''' Holds the command object that travels with this record. Each record class here has
        ''' exactly one such member, typed to its own ServiceCommands class, so the compiler rejects
        ''' commands meant for a different record type.
        ''' </summary>
        Private serviceCommandsField As SO301000PaymentsServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                ' Returns the stored value as is. There is no lazy creation, so an unset
                ' DisplayName comes back as Nothing rather than as an empty string.
                Return Me.displayNameField
            End Get
            Set
                ' Accepts any value, including Nothing or an empty string, with no check.
                ' XmlSerializer also calls this setter when it fills the object from a reply,
                ' which is why every property here keeps both a getter and a setter.
                Me.displayNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DocType() As Field
            Get
                ' Reads only its own backing field, so properties never affect one another. For
                ' example, setting DocType leaves ReferenceNbr, Status and the rest exactly as
                ' they were.
                Return Me.docTypeField
            End Get
            Set
                Me.docTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReferenceNbr() As Field
            Get
                Return Me.referenceNbrField
            End Get
            Set
                Me.referenceNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AppliedToOrder() As Field
            Get
                Return Me.appliedToOrderField
            End Get
            Set
                Me.appliedToOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TransferredToInvoice() As Field
            Get
                Return Me.transferredToInvoiceField
            End Get
            Set
                Me.transferredToInvoiceField = value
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
        Public Property Status() As Field
            Get
                Return Me.statusField
            End Get
            Set
                Me.statusField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentRef() As Field
            Get
                Return Me.paymentRefField
            End Get
            Set
                Me.paymentRefField = value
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
        Public Property CashAccount() As Field
            Get
                Return Me.cashAccountField
            End Get
            Set
                Me.cashAccountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentAmount() As Field
            Get
                ' Returns the amount exactly as it was set or received. Nothing here parses,
                ' rounds or totals it, so any numeric work on payments happens in the code that
                ' reads this record.
                Return Me.paymentAmountField
            End Get
            Set
                Me.paymentAmountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Currency() As Field
            Get
                Return Me.currencyField
            End Get
            Set
                Me.currencyField = value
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
        Public Property ServiceCommands() As SO301000PaymentsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                ' Replaces the previous commands object wholesale rather than merging into it.
                ' Members set on the old object are no longer part of this record after the
                ' assignment.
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
    Public Class SO301000ShopForRatesPackagesServiceCommands
        
        ''' <summary>
        ''' Grid-style command set holding NewRow, RowNumber, DeleteRow and DialogAnswer. Every
        ''' commands class in this file carries DeleteRow and DialogAnswer. Only the grid-style ones
        ''' add NewRow and RowNumber, and none of those also has Attachment.
        ''' </summary>
        Private newRowField As NewRow
        
        ''' <summary>
        ''' Kept beside NewRow so a caller can point at either a fresh row or an existing row by
        ''' position. Nothing in this class stops both from being set at once.
        ''' </summary>
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        '''<remarks/>
        Public Property NewRow() As NewRow
            Get
                ' No default instance is created here. A caller that wants NewRow sent must assign
                ' one; otherwise the property keeps its default.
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
                ' The XML element is named DialogAnswer after the property, not after its Answer
                ' type, because XmlSerializer names elements by member unless an attribute says
                ' otherwise.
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
    Public Class SO301000ShopForRatesPackages
        
        ''' <summary>
        ''' Package record covering box identity, description, warehouse, weights, declared value
        ''' and a COD value, with each value held as a Field.
        ''' </summary>
        Private displayNameField As String
        
        Private boxIDField As Field
        
        Private descriptionField As Field
        
        Private shipFromWarehouseField As Field
        
        ''' <summary>
        ''' No code links the unit to the weight members and no conversion is done. A weight is kept
        ''' exactly as given, whatever WeightUOM holds.
        ''' </summary>
        Private weightUOMField As Field
        
        ''' <summary>
        ''' NetWeight, BoxWeight and GrossWeight are stored independently. Nothing here keeps
        ''' GrossWeight equal to NetWeight plus BoxWeight: with 5 and 1 set, GrossWeight stays
        ''' whatever was assigned, so a caller needing them consistent must set all three.
        ''' </summary>
        Private netWeightField As Field
        
        Private boxWeightField As Field
        
        Private grossWeightField As Field
        
        Private declaredValueField As Field
        
        Private cODField As Field
        
        Private serviceCommandsField As SO301000ShopForRatesPackagesServiceCommands
        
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
        Public Property BoxID() As Field
            Get
                Return Me.boxIDField
            End Get
            Set
                Me.boxIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Description() As Field
            Get
                Return Me.descriptionField
            End Get
            Set
                Me.descriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShipFromWarehouse() As Field
            Get
                Return Me.shipFromWarehouseField
            End Get
            Set
                Me.shipFromWarehouseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WeightUOM() As Field
            Get
                Return Me.weightUOMField
            End Get
            Set
                Me.weightUOMField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NetWeight() As Field
            Get
                Return Me.netWeightField
            End Get
            Set
                Me.netWeightField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property BoxWeight() As Field
            Get
                Return Me.boxWeightField
            End Get
            Set
                Me.boxWeightField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property GrossWeight() As Field
            Get
                Return Me.grossWeightField
            End Get
            Set
                Me.grossWeightField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeclaredValue() As Field
            Get
                Return Me.declaredValueField
            End Get
            Set
                Me.declaredValueField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property COD() As Field
            Get
                Return Me.cODField
            End Get
            Set
                ' The XML element keeps the property's spelling, COD. The backing field's
                ' spelling, cODField, plays no part, because private fields are not written.
                Me.cODField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000ShopForRatesPackagesServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                ' The commands object is a class instance, so two records given the same instance
                ' share it. A change made through one record's ServiceCommands is seen by the
                ' other.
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
    Public Class SO301000PurchasingDetailsServiceCommands
        
        ''' <summary>
        ''' The only commands class here with Key members. KeyPOType and KeyPONbr are separate
        ''' objects, so setting one implies nothing about the other, and a caller that identifies a
        ''' row by both must set both.
        ''' </summary>
        Private keyPOTypeField As Key
        
        Private keyPONbrField As Key
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' Same DialogAnswer slot as every other commands class here. It sits after the Key and row
        ''' members, and in a reply it is read back through the same property.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        '''<remarks/>
        Public Property KeyPOType() As Key
            Get
                ' Returns the stored key object unchanged. It is not derived from the record's
                ' POType field, because the two live in different objects.
                Return Me.keyPOTypeField
            End Get
            Set
                Me.keyPOTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyPONbr() As Key
            Get
                Return Me.keyPONbrField
            End Get
            Set
                Me.keyPONbrField = value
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
    Public Class SO301000PurchasingDetails
        
        ''' <summary>
        ''' Purchasing line record with a selection flag, order type and number, vendor data, item,
        ''' promised date, unit, quantities and description, each held as a Field.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Selected also appears on SO301000AddInvoiceDetails. As with every Field, this class
        ''' gives it no meaning of its own: the flag is whatever the Field carries.
        ''' </summary>
        Private selectedField As Field
        
        ''' <summary>
        ''' The record's POType and PONbr and the commands' KeyPOType and KeyPONbr are unrelated
        ''' members in code. Filling one pair leaves the other pair as it was.
        ''' </summary>
        Private pOTypeField As Field
        
        Private pONbrField As Field
        
        Private vendorRefField As Field
        
        Private lineTypeField As Field
        
        Private inventoryIDField As Field
        
        Private vendorField As Field
        
        Private vendorNameField As Field
        
        Private promisedField As Field
        
        Private uOMField As Field
        
        ''' <summary>
        ''' OrderQty and OpenQty are held separately, with no check between them. An OpenQty larger
        ''' than OrderQty is stored and sent just as given.
        ''' </summary>
        Private orderQtyField As Field
        
        Private openQtyField As Field
        
        Private lineDescriptionField As Field
        
        Private serviceCommandsField As SO301000PurchasingDetailsServiceCommands
        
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
        Public Property Selected() As Field
            Get
                Return Me.selectedField
            End Get
            Set
                Me.selectedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property POType() As Field
            Get
                Return Me.pOTypeField
            End Get
            Set
                Me.pOTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PONbr() As Field
            Get
                Return Me.pONbrField
            End Get
            Set
                Me.pONbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VendorRef() As Field
            Get
                Return Me.vendorRefField
            End Get
            Set
                Me.vendorRefField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LineType() As Field
            Get
                Return Me.lineTypeField
            End Get
            Set
                Me.lineTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InventoryID() As Field
            Get
                Return Me.inventoryIDField
            End Get
            Set
                Me.inventoryIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Vendor() As Field
            Get
                Return Me.vendorField
            End Get
            Set
                Me.vendorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VendorName() As Field
            Get
                Return Me.vendorNameField
            End Get
            Set
                Me.vendorNameField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Promised() As Field
            Get
                Return Me.promisedField
            End Get
            Set
                Me.promisedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UOM() As Field
            Get
                Return Me.uOMField
            End Get
            Set
                Me.uOMField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderQty() As Field
            Get
                Return Me.orderQtyField
            End Get
            Set
                Me.orderQtyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OpenQty() As Field
            Get
                Return Me.openQtyField
            End Get
            Set
                Me.openQtyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LineDescription() As Field
            Get
                Return Me.lineDescriptionField
            End Get
            Set
                Me.lineDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000PurchasingDetailsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                ' Assigning Nothing here removes the commands from the record, so no
                ' ServiceCommands element is written for it.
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
    Public Class SO301000AddInvoiceDetailsServiceCommands
        
        ''' <summary>
        ''' Parameter, declared below, inherits Command and adds no members, so this slot carries
        ''' exactly what Command declares. It is the only Parameter member in the file and sits
        ''' ahead of the grid-style members.
        ''' </summary>
        Private parameterAddInvoiceFilterRefNbrField As Parameter
        
        Private newRowField As NewRow
        
        Private rowNumberField As RowNumber
        
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        '''<remarks/>
        Public Property ParameterAddInvoiceFilterRefNbr() As Parameter
            Get
                ' Returns the Parameter as stored. Nothing copies it into or out of any Field on
                ' the matching record class.
                Return Me.parameterAddInvoiceFilterRefNbrField
            End Get
            Set
                Me.parameterAddInvoiceFilterRefNbrField = value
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
    Public Class Parameter
        Inherits Command
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000AddInvoiceDetails
        
        ''' <summary>
        ''' Line record for adding to an invoice: selection flag, item, warehouse, location, unit,
        ''' quantity and description.
        ''' </summary>
        Private displayNameField As String
        
        Private selectedField As Field
        
        Private inventoryIDField As Field
        
        Private warehouseField As Field
        
        Private locationField As Field
        
        Private uOMField As Field
        
        ''' <summary>
        ''' Quantity and UOM sit side by side with no conversion between them. For example, a
        ''' Quantity of 12 is sent as 12 whatever unit the UOM Field holds.
        ''' </summary>
        Private quantityField As Field
        
        Private lineDescriptionField As Field
        
        Private serviceCommandsField As SO301000AddInvoiceDetailsServiceCommands
        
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
        Public Property Selected() As Field
            Get
                Return Me.selectedField
            End Get
            Set
                Me.selectedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InventoryID() As Field
            Get
                Return Me.inventoryIDField
            End Get
            Set
                Me.inventoryIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Warehouse() As Field
            Get
                Return Me.warehouseField
            End Get
            Set
                Me.warehouseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Location() As Field
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UOM() As Field
            Get
                Return Me.uOMField
            End Get
            Set
                Me.uOMField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Quantity() As Field
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LineDescription() As Field
            Get
                Return Me.lineDescriptionField
            End Get
            Set
                Me.lineDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000AddInvoiceDetailsServiceCommands
            Get
                ' Like the other ServiceCommands getters, hands back the same instance each time.
                ' Edits made through the returned object change this record's commands directly.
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
    Public Class SO301000RecalculatePricesServiceCommands
        
        ''' <summary>
        ''' Form-style command set of DeleteRow, DialogAnswer and Attachment, with no row
        ''' positioning. The CopyTo, AddInvoiceDetailsDocType, SpecifyShipmentParameters and
        ''' OrderSummaryRateSelectionCurrencyUnitEquivalents command classes have the same three
        ''' members in the same order. They remain separate types, so each record class is typed to
        ''' its own.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' Attachment appears only on the form-style command classes. A grid-style class cannot
        ''' carry one without a new member.
        ''' </summary>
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
    Public Class SO301000RecalculatePrices
        
        Private displayNameField As String
        
        ''' <summary>
        ''' RecalcTarget is the only member on this record that has no same-named counterpart on
        ''' SO301000CopyTo.
        ''' </summary>
        Private recalcTargetField As Field
        
        ''' <summary>
        ''' RecalcUnitPrices, OverrideManualPrices, RecalcDiscounts and OverrideManualDiscounts also
        ''' appear on SO301000CopyTo with the same names and types. The two classes share no base
        ''' type, so code filling these four on both must set each class's properties separately.
        ''' </summary>
        Private recalcUnitPricesField As Field
        
        Private overrideManualPricesField As Field
        
        Private recalcDiscountsField As Field
        
        Private overrideManualDiscountsField As Field
        
        Private serviceCommandsField As SO301000RecalculatePricesServiceCommands
        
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
        Public Property RecalcTarget() As Field
            Get
                Return Me.recalcTargetField
            End Get
            Set
                Me.recalcTargetField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalcUnitPrices() As Field
            Get
                Return Me.recalcUnitPricesField
            End Get
            Set
                Me.recalcUnitPricesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OverrideManualPrices() As Field
            Get
                Return Me.overrideManualPricesField
            End Get
            Set
                Me.overrideManualPricesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalcDiscounts() As Field
            Get
                Return Me.recalcDiscountsField
            End Get
            Set
                Me.recalcDiscountsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OverrideManualDiscounts() As Field
            Get
                Return Me.overrideManualDiscountsField
            End Get
            Set
                Me.overrideManualDiscountsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000RecalculatePricesServiceCommands
            Get
                ' Returns this record's own commands type, which matches
                ' SO301000CopyToServiceCommands member for member but cannot be assigned to
                ' CopyTo's property.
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
    Public Class SO301000CopyToServiceCommands
        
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
    Public Class SO301000CopyTo
        
        ''' <summary>
        ''' Copy dialog record: target order type and number plus the same four recalculation values
        ''' that SO301000RecalculatePrices holds.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' OrderType and OrderNbr are kept as two independent Fields, and neither is checked here.
        ''' A caller naming a target order must set both.
        ''' </summary>
        Private orderTypeField As Field
        
        Private orderNbrField As Field
        
        Private recalcUnitPricesField As Field
        
        Private overrideManualPricesField As Field
        
        Private recalcDiscountsField As Field
        
        Private overrideManualDiscountsField As Field
        
        Private serviceCommandsField As SO301000CopyToServiceCommands
        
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
        Public Property OrderType() As Field
            Get
                Return Me.orderTypeField
            End Get
            Set
                Me.orderTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderNbr() As Field
            Get
                Return Me.orderNbrField
            End Get
            Set
                Me.orderNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalcUnitPrices() As Field
            Get
                Return Me.recalcUnitPricesField
            End Get
            Set
                Me.recalcUnitPricesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OverrideManualPrices() As Field
            Get
                Return Me.overrideManualPricesField
            End Get
            Set
                Me.overrideManualPricesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalcDiscounts() As Field
            Get
                Return Me.recalcDiscountsField
            End Get
            Set
                Me.recalcDiscountsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OverrideManualDiscounts() As Field
            Get
                Return Me.overrideManualDiscountsField
            End Get
            Set
                Me.overrideManualDiscountsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000CopyToServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                ' Setter stores the value as given. Assigning a commands object taken from another
                ' record makes both records refer to that one instance.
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
    Public Class SO301000AddInvoiceDetailsDocTypeServiceCommands
        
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
    Public Class SO301000AddInvoiceDetailsDocType
        
        ''' <summary>
        ''' Small record of DocType, RefNbr and an Expand value, each held as a Field, plus its
        ''' form-style commands.
        ''' </summary>
        Private displayNameField As String
        
        Private docTypeField As Field
        
        ''' <summary>
        ''' This RefNbr and the ParameterAddInvoiceFilterRefNbr member of
        ''' SO301000AddInvoiceDetailsServiceCommands are unrelated in code. Nothing copies one into
        ''' the other.
        ''' </summary>
        Private refNbrField As Field
        
        ''' <summary>
        ''' Expand is stored and sent like any other Field. No member in this class reads it to
        ''' change how the record behaves.
        ''' </summary>
        Private expandField As Field
        
        Private serviceCommandsField As SO301000AddInvoiceDetailsDocTypeServiceCommands
        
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
        Public Property DocType() As Field
            Get
                Return Me.docTypeField
            End Get
            Set
                Me.docTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefNbr() As Field
            Get
                Return Me.refNbrField
            End Get
            Set
                Me.refNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Expand() As Field
            Get
                Return Me.expandField
            End Get
            Set
                Me.expandField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000AddInvoiceDetailsDocTypeServiceCommands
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
    Public Class SO301000SpecifyShipmentParametersServiceCommands
        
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
    Public Class SO301000SpecifyShipmentParameters
        
        ''' <summary>
        ''' The smallest record in the file: a display name, two Field values and a commands object.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' The date travels as a Field like every other value. No DateTime conversion or time-zone
        ''' handling happens in this class.
        ''' </summary>
        Private shipmentDateField As Field
        
        ''' <summary>
        ''' The warehouse is named WarehouseID here, while other records in this file use Warehouse
        ''' or AllocWarehouse. Each element is named after its own property, so the names cannot be
        ''' swapped between classes.
        ''' </summary>
        Private warehouseIDField As Field
        
        Private serviceCommandsField As SO301000SpecifyShipmentParametersServiceCommands
        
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
        Public Property ShipmentDate() As Field
            Get
                Return Me.shipmentDateField
            End Get
            Set
                Me.shipmentDateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WarehouseID() As Field
            Get
                Return Me.warehouseIDField
            End Get
            Set
                Me.warehouseIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000SpecifyShipmentParametersServiceCommands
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
    Public Class SO301000DiscountDetailsServiceCommands
        
        ''' <summary>
        ''' Grid-style command set with the same four members, in the same order, as the
        ''' ShopForRatesPackages and Allocations command classes.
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
    Public Class SO301000DiscountDetails
        
        Private displayNameField As String
        
        ''' <summary>
        ''' SkipDiscount is a plain Field. Nothing in this class clears or ignores the other
        ''' discount members when it is set.
        ''' </summary>
        Private skipDiscountField As Field
        
        Private discountCodeField As Field
        
        Private sequenceIDField As Field
        
        ''' <summary>
        ''' Backing field for the property declared as [Type]. The brackets only escape the Visual
        ''' Basic keyword, so callers write .Type and the XML element is named Type.
        ''' </summary>
        Private typeField As Field
        
        Private manualDiscountField As Field
        
        ''' <summary>
        ''' DiscountableAmt, DiscountableQty, DiscountAmt and Discount are independent slots with no
        ''' arithmetic linking them. For example, a DiscountableAmt of 200 and a Discount of 10 do
        ''' not yield a DiscountAmt of 20 here; DiscountAmt holds only what was assigned or
        ''' received.
        ''' </summary>
        Private discountableAmtField As Field
        
        Private discountableQtyField As Field
        
        Private discountAmtField As Field
        
        Private discountField As Field
        
        ''' <summary>
        ''' FreeItem and FreeItemQty are stored separately. A quantity may be set with no item, or
        ''' an item with no quantity, and either is sent as is.
        ''' </summary>
        Private freeItemField As Field
        
        Private freeItemQtyField As Field
        
        Private serviceCommandsField As SO301000DiscountDetailsServiceCommands
        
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
        Public Property SkipDiscount() As Field
            Get
                Return Me.skipDiscountField
            End Get
            Set
                Me.skipDiscountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountCode() As Field
            Get
                Return Me.discountCodeField
            End Get
            Set
                Me.discountCodeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SequenceID() As Field
            Get
                Return Me.sequenceIDField
            End Get
            Set
                Me.sequenceIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Type]() As Field
            Get
                ' Called as .Type from code, because the escaped name only affects how the
                ' declaration is written.
                Return Me.typeField
            End Get
            Set
                Me.typeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ManualDiscount() As Field
            Get
                Return Me.manualDiscountField
            End Get
            Set
                Me.manualDiscountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountableAmt() As Field
            Get
                Return Me.discountableAmtField
            End Get
            Set
                Me.discountableAmtField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountableQty() As Field
            Get
                Return Me.discountableQtyField
            End Get
            Set
                Me.discountableQtyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountAmt() As Field
            Get
                Return Me.discountAmtField
            End Get
            Set
                Me.discountAmtField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Discount() As Field
            Get
                Return Me.discountField
            End Get
            Set
                Me.discountField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FreeItem() As Field
            Get
                Return Me.freeItemField
            End Get
            Set
                Me.freeItemField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FreeItemQty() As Field
            Get
                Return Me.freeItemQtyField
            End Get
            Set
                Me.freeItemQtyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000DiscountDetailsServiceCommands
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
    Public Class SO301000AllocationsServiceCommands
        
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
    Public Class SO301000Allocations
        
        ''' <summary>
        ''' Allocation record with its own and its parent's allocation identifiers, item, ship date,
        ''' warehouse, location, quantities, unit, a MarkForPO value and a related document.
        ''' </summary>
        Private displayNameField As String
        
        Private allocationIDField As Field
        
        ''' <summary>
        ''' ParentAllocationID is just another Field. No object reference links a child record to
        ''' its parent, so relating allocations means matching these values in the caller's own
        ''' code.
        ''' </summary>
        Private parentAllocationIDField As Field
        
        Private inventoryIDField As Field
        
        Private shipOnField As Field
        
        Private allocatedField As Field
        
        ''' <summary>
        ''' AllocWarehouse and Location are separate Fields with no check that the location belongs
        ''' to the warehouse.
        ''' </summary>
        Private allocWarehouseField As Field
        
        Private completedField As Field
        
        Private locationField As Field
        
        ''' <summary>
        ''' Quantity, QtyOnShipments and QtyReceived are three unrelated slots. Nothing derives one
        ''' from another: a Quantity of 10 with 4 on shipments is sent as 10 and 4, and QtyReceived
        ''' stays as assigned.
        ''' </summary>
        Private quantityField As Field
        
        Private qtyOnShipmentsField As Field
        
        Private qtyReceivedField As Field
        
        Private uOMField As Field
        
        ''' <summary>
        ''' MarkForPO and RelatedDocument are ordinary Fields. Setting one does not fill or clear
        ''' the other.
        ''' </summary>
        Private markForPOField As Field
        
        Private relatedDocumentField As Field
        
        Private serviceCommandsField As SO301000AllocationsServiceCommands
        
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
        Public Property AllocationID() As Field
            Get
                Return Me.allocationIDField
            End Get
            Set
                Me.allocationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ParentAllocationID() As Field
            Get
                Return Me.parentAllocationIDField
            End Get
            Set
                Me.parentAllocationIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InventoryID() As Field
            Get
                Return Me.inventoryIDField
            End Get
            Set
                Me.inventoryIDField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShipOn() As Field
            Get
                Return Me.shipOnField
            End Get
            Set
                Me.shipOnField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Allocated() As Field
            Get
                Return Me.allocatedField
            End Get
            Set
                Me.allocatedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AllocWarehouse() As Field
            Get
                Return Me.allocWarehouseField
            End Get
            Set
                Me.allocWarehouseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Completed() As Field
            Get
                Return Me.completedField
            End Get
            Set
                Me.completedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Location() As Field
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Quantity() As Field
            Get
                Return Me.quantityField
            End Get
            Set
                Me.quantityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property QtyOnShipments() As Field
            Get
                Return Me.qtyOnShipmentsField
            End Get
            Set
                Me.qtyOnShipmentsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property QtyReceived() As Field
            Get
                Return Me.qtyReceivedField
            End Get
            Set
                Me.qtyReceivedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property UOM() As Field
            Get
                Return Me.uOMField
            End Get
            Set
                Me.uOMField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MarkForPO() As Field
            Get
                Return Me.markForPOField
            End Get
            Set
                Me.markForPOField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RelatedDocument() As Field
            Get
                Return Me.relatedDocumentField
            End Get
            Set
                Me.relatedDocumentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ServiceCommands() As SO301000AllocationsServiceCommands
            Get
                Return Me.serviceCommandsField
            End Get
            Set
                ' The last record setter, written the same way as every other: it assigns the
                ' value and does nothing else.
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
    Public Class SO301000OrderSummaryRateSelectionCurrencyUnitEquivalentsServiceCommands
        
        ''' <summary>
        ''' Form-style command set. Because the XmlType attribute sets no TypeName, the XML type
        ''' name of every class here is its class name, so renaming this class, or any other,
        ''' changes the type name used in the XML.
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
                ' Stores the Attachment as given. As with every other setter in the file, Nothing
                ' is accepted and no copy is made.
                Me.attachmentField = value
            End Set
        End Property
    End Class
    
End Namespace

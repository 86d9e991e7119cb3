' Defines the data shapes that XmlSerializer uses to exchange one order screen's content and one
' import result as XML. SO301000Content is the root: it aggregates many section groups, including
' the actions group and the order-summary group. The order summary in turn nests a
' service-commands group, so a caller builds a tree of objects from the root down. Every property
' only stores or returns its private field, with no defaults, checks or derived values. Members a
' caller leaves as Nothing are not written to the XML, and members missing from incoming XML stay
' Nothing after reading. GI009999ImportResult stands apart and carries a processed flag, an error
' text and keys.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace AcumaticaWebReference
    
    ''' <summary>
    ''' Serializable lets runtime formatters store the private fields under their own names, so
    ''' renaming a backing field breaks previously stored data even when the XML is unchanged.
    ''' XmlType places the class in the namespace that every type in this file shares.
    ''' DebuggerStepThrough makes the debugger step over these accessors. XmlSerializer needs a
    ''' public parameterless constructor; these classes rely on the implicit one, so adding only a
    ''' parameterized constructor would break serialization.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000OrderSummaryServiceCommands
        
        ''' <summary>
        ''' KeyOrderType and EveryOrderType form a pair over the order type, and KeyOrderNbr and
        ''' EveryOrderNbr form a pair over the order number. The class keeps all four slots
        ''' independent and never checks that only one member of a pair is set.
        ''' </summary>
        Private keyOrderTypeField As Key
        
        ''' <summary>
        ''' EveryValue slot for the order type. It stays Nothing until a caller assigns it, and
        ''' while it is Nothing XmlSerializer writes no EveryOrderType element.
        ''' </summary>
        Private everyOrderTypeField As EveryValue
        
        ''' <summary>
        ''' Key slot for the order number. Nothing here ties it to KeyOrderType, so a caller may set
        ''' one without the other and both serialize on their own.
        ''' </summary>
        Private keyOrderNbrField As Key
        
        ''' <summary>
        ''' EveryValue slot for the order number. It is kept apart from the Key slot above, and
        ''' neither setter clears the other, so both can be present at once.
        ''' </summary>
        Private everyOrderNbrField As EveryValue
        
        ''' <summary>
        ''' Holds the DeleteRow command object, if any. A new instance carries no delete command
        ''' until one is assigned, because the field has no initializer.
        ''' </summary>
        Private deleteRowField As DeleteRow
        
        ''' <summary>
        ''' Backing field for DialogAnswer. The XML element takes the property name DialogAnswer,
        ''' not the type name Answer and not this field's name.
        ''' </summary>
        Private dialogAnswerField As Answer
        
        ''' <summary>
        ''' Attachment slot. Like every other member of this class, it starts as Nothing, so the
        ''' serialized commands group holds only the members a caller has explicitly assigned.
        ''' </summary>
        Private attachmentField As Attachment
        
        '''<remarks/>
        Public Property KeyOrderType() As Key
            Get
                ' Returns the stored Key as assigned, with no lazy creation. Code that reads it
                ' and then dereferences it must handle Nothing.
                Return Me.keyOrderTypeField
            End Get
            Set
                ' Accepts any value, including Nothing. Assigning Nothing drops the KeyOrderType
                ' element from the next serialized output instead of sending an empty element.
                Me.keyOrderTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EveryOrderType() As EveryValue
            Get
                ' Same plain read as KeyOrderType: no check and no default, so the result is
                ' whatever was last set, or Nothing.
                Return Me.everyOrderTypeField
            End Get
            Set
                Me.everyOrderTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property KeyOrderNbr() As Key
            Get
                ' Reads the order-number Key. No code in this class consults it, so setting it has
                ' no effect here beyond serialization.
                Return Me.keyOrderNbrField
            End Get
            Set
                Me.keyOrderNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EveryOrderNbr() As EveryValue
            Get
                Return Me.everyOrderNbrField
            End Get
            Set
                ' Stores the order-number EveryValue without touching KeyOrderNbr. Any rule about
                ' which member of the pair wins is outside this class.
                Me.everyOrderNbrField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DeleteRow() As DeleteRow
            Get
                Return Me.deleteRowField
            End Get
            Set
                ' No validation happens here: a DeleteRow can be set alongside the Key and
                ' EveryValue members, and all of them serialize side by side.
                Me.deleteRowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DialogAnswer() As Answer
            Get
                Return Me.dialogAnswerField
            End Get
            Set
                ' Renaming DialogAnswer would change its XML element name, so documents written
                ' with the old name would no longer fill this property on reading.
                Me.dialogAnswerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Attachment() As Attachment
            Get
                Return Me.attachmentField
            End Get
            Set
                ' Stores the Attachment. Because the property and its type share a name, code that
                ' needs the type inside this class may have to qualify it.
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
    Public Class SO301000OrderSummary
        
        ''' <summary>
        ''' DisplayName is the only member of this class typed String rather than Field, so it
        ''' serializes as a plain text element while every other member serializes through the Field
        ''' type.
        ''' </summary>
        Private displayNameField As String
        
        ''' <summary>
        ''' Order type and order number are the first two Field slots. Their names echo the key
        ''' pairs in the service-commands class, but no code here links them.
        ''' </summary>
        Private orderTypeField As Field
        
        Private orderNbrField As Field
        
        ''' <summary>
        ''' Hold here is a Field, while SO301000Actions also has a Hold, typed Action. The two sit
        ''' in different classes under different parent elements, so setting one never touches the
        ''' other.
        ''' </summary>
        Private holdField As Field
        
        ''' <summary>
        ''' Status is stored as a Field like the rest; this class neither reads nor interprets it.
        ''' </summary>
        Private statusField As Field
        
        ''' <summary>
        ''' Field slot named DonTApprove. The capital T is part of the name, and the element on the
        ''' wire is spelled exactly the same way.
        ''' </summary>
        Private donTApproveField As Field
        
        Private approvedField As Field
        
        ''' <summary>
        ''' Backing field for the Date property. Date is bracketed in the property declaration
        ''' because it is a Visual Basic keyword.
        ''' </summary>
        Private dateField As Field
        
        Private requestedOnField As Field
        
        Private customerOrderField As Field
        
        Private externalReferenceField As Field
        
        Private customerField As Field
        
        Private locationField As Field
        
        Private currencyField As Field
        
        Private curyViewStateField As Field
        
        ''' <summary>
        ''' CreditHold is another name shared with SO301000Actions, again as a Field here and an
        ''' Action there.
        ''' </summary>
        Private creditHoldField As Field
        
        Private destinationWarehouseField As Field
        
        Private projectField As Field
        
        Private descriptionField As Field
        
        ''' <summary>
        ''' Quantity and total Field slots begin here. None of them is computed from the others, so
        ''' no sum of line values is ever checked against OrderTotal or TaxTotal in this class.
        ''' </summary>
        Private orderedQtyField As Field
        
        Private vATExemptTotalField As Field
        
        Private vATTaxableTotalField As Field
        
        Private taxTotalField As Field
        
        Private orderTotalField As Field
        
        ''' <summary>
        ''' ControlTotal sits beside OrderTotal as a separate Field. Nothing here compares them or
        ''' derives one from the other.
        ''' </summary>
        Private controlTotalField As Field
        
        ''' <summary>
        ''' The field name begins with a lowercase r only because it is a backing field. The public
        ''' property and its element are spelled ROTAndRUTDeductibleDocument.
        ''' </summary>
        Private rOTAndRUTDeductibleDocumentField As Field
        
        ''' <summary>
        ''' NoteText is the last Field in the summary. Only ServiceCommands follows it.
        ''' </summary>
        Private noteTextField As Field
        
        ''' <summary>
        ''' Nests the service-commands group inside the summary. It is the only member that is
        ''' neither String nor Field, so the summary serializes as a small tree rather than a flat
        ''' list.
        ''' </summary>
        Private serviceCommandsField As SO301000OrderSummaryServiceCommands
        
        '''<remarks/>
        Public Property DisplayName() As String
            Get
                ' Returns the text as stored, without trimming. An empty string serializes as an
                ' empty DisplayName element, whereas Nothing omits the element altogether.
                Return Me.displayNameField
            End Get
            Set
                ' No null or length check is made. Whatever string is assigned is what
                ' XmlSerializer writes.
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
        Public Property Hold() As Field
            Get
                Return Me.holdField
            End Get
            Set
                Me.holdField = value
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
        Public Property DonTApprove() As Field
            Get
                Return Me.donTApproveField
            End Get
            Set
                Me.donTApproveField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Approved() As Field
            Get
                Return Me.approvedField
            End Get
            Set
                Me.approvedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Date]() As Field
            Get
                ' Reads the Date Field. The brackets around Date only escape the keyword and do
                ' not appear in the XML element name.
                Return Me.dateField
            End Get
            Set
                ' Stores the Date Field. Callers refer to it as Date, and in Visual Basic they may
                ' need the brackets only where the keyword would be ambiguous.
                Me.dateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RequestedOn() As Field
            Get
                Return Me.requestedOnField
            End Get
            Set
                Me.requestedOnField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CustomerOrder() As Field
            Get
                Return Me.customerOrderField
            End Get
            Set
                Me.customerOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ExternalReference() As Field
            Get
                Return Me.externalReferenceField
            End Get
            Set
                Me.externalReferenceField = value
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
        Public Property Location() As Field
            Get
                Return Me.locationField
            End Get
            Set
                Me.locationField = value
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
        Public Property CuryViewState() As Field
            Get
                Return Me.curyViewStateField
            End Get
            Set
                Me.curyViewStateField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreditHold() As Field
            Get
                Return Me.creditHoldField
            End Get
            Set
                Me.creditHoldField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DestinationWarehouse() As Field
            Get
                Return Me.destinationWarehouseField
            End Get
            Set
                Me.destinationWarehouseField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Project() As Field
            Get
                Return Me.projectField
            End Get
            Set
                Me.projectField = value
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
        Public Property OrderedQty() As Field
            Get
                Return Me.orderedQtyField
            End Get
            Set
                Me.orderedQtyField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VATExemptTotal() As Field
            Get
                Return Me.vATExemptTotalField
            End Get
            Set
                Me.vATExemptTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VATTaxableTotal() As Field
            Get
                Return Me.vATTaxableTotalField
            End Get
            Set
                Me.vATTaxableTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxTotal() As Field
            Get
                Return Me.taxTotalField
            End Get
            Set
                Me.taxTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderTotal() As Field
            Get
                Return Me.orderTotalField
            End Get
            Set
                Me.orderTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ControlTotal() As Field
            Get
                Return Me.controlTotalField
            End Get
            Set
                Me.controlTotalField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ROTAndRUTDeductibleDocument() As Field
            Get
                ' Returns the Field under its mixed-case name. Any code that matches element names
                ' by text must use the exact casing, since XML names are case-sensitive.
                Return Me.rOTAndRUTDeductibleDocumentField
            End Get
            Set
                Me.rOTAndRUTDeductibleDocumentField = value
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
        Public Property ServiceCommands() As SO301000OrderSummaryServiceCommands
            Get
                ' Returns the nested commands group, which is Nothing unless a caller created and
                ' assigned one. Read code must check it before reaching KeyOrderType and the other
                ' members.
                Return Me.serviceCommandsField
            End Get
            Set
                ' Replacing the commands group swaps the whole nested object; no individual
                ' command is merged from the previous value.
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
    Public Class SO301000Actions
        
        ''' <summary>
        ''' First of the Action slots. Each action is a separate field, and the class has no list or
        ''' lookup, so adding an action means adding a new field and property pair.
        ''' </summary>
        Private saveField As Action
        
        Private cancelField As Action
        
        Private insertField As Action
        
        Private deleteField As Action
        
        ''' <summary>
        ''' The CopyPaste-suffixed members are ordinary Action slots like the rest; the suffix is
        ''' only part of their names and element names.
        ''' </summary>
        Private copyDocumentCopyPasteField As Action
        
        Private pasteDocumentCopyPasteField As Action
        
        Private saveTemplateCopyPasteField As Action
        
        ''' <summary>
        ''' First, Previous, Next and Last are four independent slots. Nothing keeps them mutually
        ''' exclusive, so several can be set on one instance.
        ''' </summary>
        Private firstField As Action
        
        Private previousField As Action
        
        Private nextField As Action
        
        Private lastField As Action
        
        ''' <summary>
        ''' Action slot with the LSSOLine prefix. Use the name exactly as spelled, because it is the
        ''' serialized element name.
        ''' </summary>
        Private lSSOLineGenerateLotSerialField As Action
        
        Private lSSOLineBinLotSerialField As Action
        
        Private newTaskField As Action
        
        Private newEventField As Action
        
        Private viewActivityField As Action
        
        Private newMailActivityField As Action
        
        Private openActivityOwnerField As Action
        
        Private viewAllActivitiesField As Action
        
        ''' <summary>
        ''' NNewActivity, CNewActivity, ENewActivity, MNewActivity, PNewActivity and WNewActivity
        ''' differ only in their first letter. Each one is a distinct element, so a one-letter typo
        ''' quietly targets a different slot.
        ''' </summary>
        Private nNewActivityField As Action
        
        Private cNewActivityField As Action
        
        Private eNewActivityField As Action
        
        Private mNewActivityField As Action
        
        Private pNewActivityField As Action
        
        Private wNewActivityField As Action
        
        ''' <summary>
        ''' POSupplyOK keeps the capital K of its element name. It is independent of every other
        ''' action here.
        ''' </summary>
        Private pOSupplyOKField As Action
        
        ''' <summary>
        ''' Hold, Cancelled and CreditHold in this class are Action-typed and have no link in code
        ''' to the Field-typed Hold and CreditHold in the order summary.
        ''' </summary>
        Private holdField As Action
        
        Private cancelledField As Action
        
        Private creditHoldField As Action
        
        ''' <summary>
        ''' OnDeleteShipmentFlow, SyncStatusFlow, OnShipmentFlow and OnCreateInvoiceFlow are stored
        ''' as plain Action slots, exactly like every other action in this class.
        ''' </summary>
        Private onDeleteShipmentFlowField As Action
        
        Private syncStatusFlowField As Action
        
        Private onShipmentFlowField As Action
        
        Private onCreateInvoiceFlowField As Action
        
        ''' <summary>
        ''' The Action-suffixed group starts here. Several of these members have a twin without the
        ''' suffix further down, and each twin is a separate field with its own element name.
        ''' </summary>
        Private createShipmentActionField As Action
        
        Private createReceiptActionField As Action
        
        Private openOrderActionField As Action
        
        ''' <summary>
        ''' ReOpenOrderAction differs from ReopenOrder below both in its suffix and in the capital
        ''' O. Since XML names are case-sensitive, the two always reach separate elements.
        ''' </summary>
        Private reOpenOrderActionField As Action
        
        ''' <summary>
        ''' CopyOrderAction and the later CopyOrder are two fields. Setting either leaves the other
        ''' Nothing.
        ''' </summary>
        Private copyOrderActionField As Action
        
        Private emailSalesOrderQuoteActionField As Action
        
        Private releaseFromCreditHoldActionField As Action
        
        Private prepareInvoiceActionField As Action
        
        Private createPurchaseOrderActionField As Action
        
        Private createTransferOrderActionField As Action
        
        Private cancelOrderActionField As Action
        
        Private placeOnBackOrderActionField As Action
        
        Private validateAddressesActionField As Action
        
        ''' <summary>
        ''' RecalculateDiscountsActionAction ends with Action twice. RecalculateDiscountsAction
        ''' further down is a different member with a different element.
        ''' </summary>
        Private recalculateDiscountsActionActionField As Action
        
        Private approveActionField As Action
        
        Private rejectActionField As Action
        
        Private recalculateAvalaraTaxActionField As Action
        
        Private inquiryField As Action
        
        Private printSalesOrderQuoteReportField As Action
        
        Private emailSalesOrderQuoteNotificationField As Action
        
        ''' <summary>
        ''' PrepareInvoice is its own field, separate from PrepareInvoiceAction above; neither
        ''' setter writes the other.
        ''' </summary>
        Private prepareInvoiceField As Action
        
        Private addInvoiceField As Action
        
        ''' <summary>
        ''' AddInvoiceOK is held apart from AddInvoice. The class neither orders nor pairs the two.
        ''' </summary>
        Private addInvoiceOKField As Action
        
        ''' <summary>
        ''' CheckCopyParams is an Action slot like the others. Nothing here requires it to accompany
        ''' CopyOrder or CopyOrderAction.
        ''' </summary>
        Private checkCopyParamsField As Action
        
        Private reopenOrderField As Action
        
        Private copyOrderField As Action
        
        Private inventorySummaryField As Action
        
        Private calculateFreightField As Action
        
        Private shopRatesField As Action
        
        Private refreshRatesField As Action
        
        Private recalculatePackagesField As Action
        
        Private createPaymentField As Action
        
        Private createPrepaymentField As Action
        
        Private viewPaymentField As Action
        
        ''' <summary>
        ''' The four CCPayment slots for authorize, void, capture and credit are independent, and
        ''' nothing here prevents more than one being set on the same instance.
        ''' </summary>
        Private authorizeCCPaymentField As Action
        
        Private voidCCPaymentField As Action
        
        Private captureCCPaymentField As Action
        
        Private creditCCPaymentField As Action
        
        ''' <summary>
        ''' ValidateAddresses and ValidateAddressesAction are two distinct Action members with
        ''' distinct elements.
        ''' </summary>
        Private validateAddressesField As Action
        
        Private recalculateDiscountsActionField As Action
        
        Private recalcOkField As Action
        
        Private createCCPaymentMethodHFField As Action
        
        Private syncCCPaymentMethodsField As Action
        
        Private recalcAvalaraField As Action
        
        Private addInvBySiteField As Action
        
        ''' <summary>
        ''' Last Action slot. An instance whose slots are all Nothing still serializes as an empty
        ''' Actions element, as long as the parent's Actions property refers to it.
        ''' </summary>
        Private addInvSelBySiteField As Action
        
        '''<remarks/>
        Public Property Save() As Action
            Get
                ' Returns the stored Action unchanged. Like every accessor in this class, it does
                ' nothing beyond reading the field, so any meaning an Action carries comes from
                ' its own type.
                Return Me.saveField
            End Get
            Set
                ' Stores the Save action. A later assignment overwrites the earlier one, with no
                ' history kept.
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
                ' Next is bracketed because it is a Visual Basic keyword. The element name is
                ' still Next.
                Return Me.nextField
            End Get
            Set
                ' Stores the Next slot. The brackets are needed wherever Next appears as a member
                ' name in Visual Basic code.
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
        Public Property LSSOLineGenerateLotSerial() As Action
            Get
                Return Me.lSSOLineGenerateLotSerialField
            End Get
            Set
                Me.lSSOLineGenerateLotSerialField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property LSSOLineBinLotSerial() As Action
            Get
                Return Me.lSSOLineBinLotSerialField
            End Get
            Set
                Me.lSSOLineBinLotSerialField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NewTask() As Action
            Get
                Return Me.newTaskField
            End Get
            Set
                Me.newTaskField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NewEvent() As Action
            Get
                Return Me.newEventField
            End Get
            Set
                Me.newEventField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ViewActivity() As Action
            Get
                Return Me.viewActivityField
            End Get
            Set
                Me.viewActivityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NewMailActivity() As Action
            Get
                Return Me.newMailActivityField
            End Get
            Set
                Me.newMailActivityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OpenActivityOwner() As Action
            Get
                Return Me.openActivityOwnerField
            End Get
            Set
                Me.openActivityOwnerField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ViewAllActivities() As Action
            Get
                Return Me.viewAllActivitiesField
            End Get
            Set
                Me.viewAllActivitiesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property NNewActivity() As Action
            Get
                Return Me.nNewActivityField
            End Get
            Set
                Me.nNewActivityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CNewActivity() As Action
            Get
                Return Me.cNewActivityField
            End Get
            Set
                Me.cNewActivityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ENewActivity() As Action
            Get
                Return Me.eNewActivityField
            End Get
            Set
                Me.eNewActivityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property MNewActivity() As Action
            Get
                Return Me.mNewActivityField
            End Get
            Set
                Me.mNewActivityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PNewActivity() As Action
            Get
                Return Me.pNewActivityField
            End Get
            Set
                Me.pNewActivityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property WNewActivity() As Action
            Get
                Return Me.wNewActivityField
            End Get
            Set
                Me.wNewActivityField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property POSupplyOK() As Action
            Get
                Return Me.pOSupplyOKField
            End Get
            Set
                Me.pOSupplyOKField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Hold() As Action
            Get
                Return Me.holdField
            End Get
            Set
                Me.holdField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Cancelled() As Action
            Get
                Return Me.cancelledField
            End Get
            Set
                Me.cancelledField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreditHold() As Action
            Get
                Return Me.creditHoldField
            End Get
            Set
                Me.creditHoldField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OnDeleteShipmentFlow() As Action
            Get
                Return Me.onDeleteShipmentFlowField
            End Get
            Set
                Me.onDeleteShipmentFlowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SyncStatusFlow() As Action
            Get
                Return Me.syncStatusFlowField
            End Get
            Set
                Me.syncStatusFlowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OnShipmentFlow() As Action
            Get
                Return Me.onShipmentFlowField
            End Get
            Set
                Me.onShipmentFlowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OnCreateInvoiceFlow() As Action
            Get
                Return Me.onCreateInvoiceFlowField
            End Get
            Set
                Me.onCreateInvoiceFlowField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreateShipmentAction() As Action
            Get
                Return Me.createShipmentActionField
            End Get
            Set
                Me.createShipmentActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreateReceiptAction() As Action
            Get
                Return Me.createReceiptActionField
            End Get
            Set
                Me.createReceiptActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OpenOrderAction() As Action
            Get
                Return Me.openOrderActionField
            End Get
            Set
                Me.openOrderActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReOpenOrderAction() As Action
            Get
                ' Reads ReOpenOrderAction, which is backed by reOpenOrderActionField. It is
                ' separate from the ReopenOrder property, which reads reopenOrderField.
                Return Me.reOpenOrderActionField
            End Get
            Set
                Me.reOpenOrderActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CopyOrderAction() As Action
            Get
                Return Me.copyOrderActionField
            End Get
            Set
                Me.copyOrderActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailSalesOrderQuoteAction() As Action
            Get
                Return Me.emailSalesOrderQuoteActionField
            End Get
            Set
                Me.emailSalesOrderQuoteActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReleaseFromCreditHoldAction() As Action
            Get
                Return Me.releaseFromCreditHoldActionField
            End Get
            Set
                Me.releaseFromCreditHoldActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrepareInvoiceAction() As Action
            Get
                ' Reads PrepareInvoiceAction only. The same-named action without the suffix is
                ' read from prepareInvoiceField further down.
                Return Me.prepareInvoiceActionField
            End Get
            Set
                Me.prepareInvoiceActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreatePurchaseOrderAction() As Action
            Get
                Return Me.createPurchaseOrderActionField
            End Get
            Set
                Me.createPurchaseOrderActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreateTransferOrderAction() As Action
            Get
                Return Me.createTransferOrderActionField
            End Get
            Set
                Me.createTransferOrderActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CancelOrderAction() As Action
            Get
                Return Me.cancelOrderActionField
            End Get
            Set
                Me.cancelOrderActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PlaceOnBackOrderAction() As Action
            Get
                Return Me.placeOnBackOrderActionField
            End Get
            Set
                Me.placeOnBackOrderActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValidateAddressesAction() As Action
            Get
                Return Me.validateAddressesActionField
            End Get
            Set
                Me.validateAddressesActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalculateDiscountsActionAction() As Action
            Get
                ' Reads the doubled-suffix member. Renaming it to match RecalculateDiscountsAction
                ' would make two properties produce the same element name.
                Return Me.recalculateDiscountsActionActionField
            End Get
            Set
                Me.recalculateDiscountsActionActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ApproveAction() As Action
            Get
                Return Me.approveActionField
            End Get
            Set
                Me.approveActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RejectAction() As Action
            Get
                Return Me.rejectActionField
            End Get
            Set
                Me.rejectActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalculateAvalaraTaxAction() As Action
            Get
                Return Me.recalculateAvalaraTaxActionField
            End Get
            Set
                Me.recalculateAvalaraTaxActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Inquiry() As Action
            Get
                Return Me.inquiryField
            End Get
            Set
                Me.inquiryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrintSalesOrderQuoteReport() As Action
            Get
                Return Me.printSalesOrderQuoteReportField
            End Get
            Set
                Me.printSalesOrderQuoteReportField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property EmailSalesOrderQuoteNotification() As Action
            Get
                Return Me.emailSalesOrderQuoteNotificationField
            End Get
            Set
                Me.emailSalesOrderQuoteNotificationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PrepareInvoice() As Action
            Get
                ' Returns prepareInvoiceField, not prepareInvoiceActionField. Mixing the two up
                ' sends the action under the other element name.
                Return Me.prepareInvoiceField
            End Get
            Set
                Me.prepareInvoiceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddInvoice() As Action
            Get
                Return Me.addInvoiceField
            End Get
            Set
                Me.addInvoiceField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddInvoiceOK() As Action
            Get
                Return Me.addInvoiceOKField
            End Get
            Set
                Me.addInvoiceOKField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CheckCopyParams() As Action
            Get
                Return Me.checkCopyParamsField
            End Get
            Set
                Me.checkCopyParamsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ReopenOrder() As Action
            Get
                ' ReopenOrder uses a lowercase o and no suffix, so it serializes separately from
                ' ReOpenOrderAction.
                Return Me.reopenOrderField
            End Get
            Set
                Me.reopenOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CopyOrder() As Action
            Get
                Return Me.copyOrderField
            End Get
            Set
                Me.copyOrderField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InventorySummary() As Action
            Get
                Return Me.inventorySummaryField
            End Get
            Set
                Me.inventorySummaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CalculateFreight() As Action
            Get
                Return Me.calculateFreightField
            End Get
            Set
                Me.calculateFreightField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShopRates() As Action
            Get
                Return Me.shopRatesField
            End Get
            Set
                Me.shopRatesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RefreshRates() As Action
            Get
                Return Me.refreshRatesField
            End Get
            Set
                Me.refreshRatesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalculatePackages() As Action
            Get
                Return Me.recalculatePackagesField
            End Get
            Set
                Me.recalculatePackagesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreatePayment() As Action
            Get
                Return Me.createPaymentField
            End Get
            Set
                Me.createPaymentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreatePrepayment() As Action
            Get
                Return Me.createPrepaymentField
            End Get
            Set
                Me.createPrepaymentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ViewPayment() As Action
            Get
                Return Me.viewPaymentField
            End Get
            Set
                Me.viewPaymentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AuthorizeCCPayment() As Action
            Get
                Return Me.authorizeCCPaymentField
            End Get
            Set
                Me.authorizeCCPaymentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property VoidCCPayment() As Action
            Get
                Return Me.voidCCPaymentField
            End Get
            Set
                Me.voidCCPaymentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CaptureCCPayment() As Action
            Get
                Return Me.captureCCPaymentField
            End Get
            Set
                Me.captureCCPaymentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CreditCCPayment() As Action
            Get
                Return Me.creditCCPaymentField
            End Get
            Set
                Me.creditCCPaymentField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ValidateAddresses() As Action
            Get
                ' ValidateAddresses reads its own field. Its twin ValidateAddressesAction reads
                ' validateAddressesActionField.
                Return Me.validateAddressesField
            End Get
            Set
                Me.validateAddressesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalculateDiscountsAction() As Action
            Get
                Return Me.recalculateDiscountsActionField
            End Get
            Set
                Me.recalculateDiscountsActionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalcOk() As Action
            Get
                Return Me.recalcOkField
            End Get
            Set
                Me.recalcOkField = value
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
        Public Property RecalcAvalara() As Action
            Get
                Return Me.recalcAvalaraField
            End Get
            Set
                Me.recalcAvalaraField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddInvBySite() As Action
            Get
                Return Me.addInvBySiteField
            End Get
            Set
                Me.addInvBySiteField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddInvSelBySite() As Action
            Get
                Return Me.addInvSelBySiteField
            End Get
            Set
                ' Stores the last action slot. The class has no method that clears or resets all
                ' actions at once, so reuse means setting each one back to Nothing.
                Me.addInvSelBySiteField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class SO301000Content
        
        ''' <summary>
        ''' Root content type. Each field holds one section group, beginning with the actions group
        ''' and the order summary. Every group starts as Nothing, and XmlSerializer writes only the
        ''' groups that are set, so a partly filled content object sends only those sections.
        ''' </summary>
        Private actionsField As SO301000Actions
        
        ''' <summary>
        ''' The order summary is the group that nests the service commands; the other groups here
        ''' hold no reference to it.
        ''' </summary>
        Private orderSummaryField As SO301000OrderSummary
        
        Private commissionsDefaultSalespersonField As SO301000CommissionsDefaultSalesperson
        
        ''' <summary>
        ''' FinancialSettings content is split across several groups: FinancialInformation,
        ''' BillToInfo and BillToInfoOverrideContact. Each one must be set on its own.
        ''' </summary>
        Private financialSettingsFinancialInformationField As SO301000FinancialSettingsFinancialInformation
        
        ''' <summary>
        ''' PaymentSettings is one of four payment-settings groups; InputMode, CardInfo and
        ''' Description are separate fields declared further down.
        ''' </summary>
        Private paymentSettingsField As SO301000PaymentSettings
        
        Private shippingSettingsShippingInformationField As SO301000ShippingSettingsShippingInformation
        
        Private totalsField As SO301000Totals
        
        Private shopForRatesServicesSettingsField As SO301000ShopForRatesServicesSettings
        
        ''' <summary>
        ''' ShopForRatesServicesSettingsIsManualPackage is a separate group from
        ''' ShopForRatesServicesSettings, even though the names overlap. Each has its own type and
        ''' element.
        ''' </summary>
        Private shopForRatesServicesSettingsIsManualPackageField As SO301000ShopForRatesServicesSettingsIsManualPackage
        
        ''' <summary>
        ''' DocumentDetails is a single group object. Whatever it holds is defined by its own type,
        ''' not here.
        ''' </summary>
        Private documentDetailsField As SO301000DocumentDetails
        
        Private purchasingDetailsPurchasingSettingsField As SO301000PurchasingDetailsPurchasingSettings
        
        Private taxDetailsField As SO301000TaxDetails
        
        Private shipmentsField As SO301000Shipments
        
        Private financialSettingsBillToInfoField As SO301000FinancialSettingsBillToInfo
        
        Private shippingSettingsShipToInfoField As SO301000ShippingSettingsShipToInfo
        
        ''' <summary>
        ''' The bill-to override-contact group is independent of FinancialSettingsBillToInfo, and
        ''' filling one does not create the other.
        ''' </summary>
        Private financialSettingsBillToInfoOverrideContactField As SO301000FinancialSettingsBillToInfoOverrideContact
        
        ''' <summary>
        ''' The ship-to override-contact group likewise stands apart from
        ''' ShippingSettingsShipToInfo.
        ''' </summary>
        Private shippingSettingsShipToInfoOverrideContactField As SO301000ShippingSettingsShipToInfoOverrideContact
        
        Private approvalDetailsField As SO301000ApprovalDetails
        
        Private orderSummaryRateSelectionField As SO301000OrderSummaryRateSelection
        
        ''' <summary>
        ''' Currency unit equivalents form a group separate from OrderSummaryRateSelection, despite
        ''' the shared prefix.
        ''' </summary>
        Private orderSummaryRateSelectionCurrencyUnitEquivalentsField As SO301000OrderSummaryRateSelectionCurrencyUnitEquivalents
        
        ''' <summary>
        ''' Allocations and AllocationsUnassignedQty, declared last, are two groups, and neither
        ''' property touches the other.
        ''' </summary>
        Private allocationsField As SO301000Allocations
        
        Private discountDetailsField As SO301000DiscountDetails
        
        Private specifyShipmentParametersField As SO301000SpecifyShipmentParameters
        
        ''' <summary>
        ''' AddInvoiceDetailsDocType and AddInvoiceDetails are separate groups with separate types.
        ''' </summary>
        Private addInvoiceDetailsDocTypeField As SO301000AddInvoiceDetailsDocType
        
        Private copyToField As SO301000CopyTo
        
        Private recalculatePricesField As SO301000RecalculatePrices
        
        Private addInvoiceDetailsField As SO301000AddInvoiceDetails
        
        ''' <summary>
        ''' PurchasingDetails and PurchasingDetailsPurchasingSettings are distinct members, each
        ''' with its own type.
        ''' </summary>
        Private purchasingDetailsField As SO301000PurchasingDetails
        
        Private shopForRatesPackagesField As SO301000ShopForRatesPackages
        
        Private paymentsField As SO301000Payments
        
        ''' <summary>
        ''' Backing fields for the two groups whose names begin ROTRUTDetails; each property keeps
        ''' that exact spelling as its element name.
        ''' </summary>
        Private rOTRUTDetailsRUTAndROTSettingsField As SO301000ROTRUTDetailsRUTAndROTSettings
        
        Private rOTRUTDetailsRUTAndROTTotalsField As SO301000ROTRUTDetailsRUTAndROTTotals
        
        Private paymentSettingsInputModeField As SO301000PaymentSettingsInputMode
        
        Private paymentSettingsCardInfoField As SO301000PaymentSettingsCardInfo
        
        Private paymentSettingsDescriptionField As SO301000PaymentSettingsDescription
        
        ''' <summary>
        ''' InventoryLookupInventory and InventoryLookup are distinct groups, so code must pick the
        ''' intended one by its full name.
        ''' </summary>
        Private inventoryLookupInventoryField As SO301000InventoryLookupInventory
        
        Private inventoryLookupField As SO301000InventoryLookup
        
        Private allocationsUnassignedQtyField As SO301000AllocationsUnassignedQty
        
        '''<remarks/>
        Public Property Actions() As SO301000Actions
            Get
                ' Returns the actions group as stored. After deserialization it can be Nothing if
                ' the incoming XML had no Actions element, because XmlSerializer leaves absent
                ' members unassigned.
                Return Me.actionsField
            End Get
            Set
                ' Replaces the whole actions group. Individual actions from the previous group are
                ' not carried over.
                Me.actionsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderSummary() As SO301000OrderSummary
            Get
                ' Returns the order summary, or Nothing when it was not set or not present in the
                ' XML that was read.
                Return Me.orderSummaryField
            End Get
            Set
                Me.orderSummaryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CommissionsDefaultSalesperson() As SO301000CommissionsDefaultSalesperson
            Get
                Return Me.commissionsDefaultSalespersonField
            End Get
            Set
                Me.commissionsDefaultSalespersonField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FinancialSettingsFinancialInformation() As SO301000FinancialSettingsFinancialInformation
            Get
                Return Me.financialSettingsFinancialInformationField
            End Get
            Set
                Me.financialSettingsFinancialInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentSettings() As SO301000PaymentSettings
            Get
                Return Me.paymentSettingsField
            End Get
            Set
                Me.paymentSettingsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingSettingsShippingInformation() As SO301000ShippingSettingsShippingInformation
            Get
                Return Me.shippingSettingsShippingInformationField
            End Get
            Set
                Me.shippingSettingsShippingInformationField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Totals() As SO301000Totals
            Get
                Return Me.totalsField
            End Get
            Set
                Me.totalsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShopForRatesServicesSettings() As SO301000ShopForRatesServicesSettings
            Get
                Return Me.shopForRatesServicesSettingsField
            End Get
            Set
                Me.shopForRatesServicesSettingsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShopForRatesServicesSettingsIsManualPackage() As SO301000ShopForRatesServicesSettingsIsManualPackage
            Get
                Return Me.shopForRatesServicesSettingsIsManualPackageField
            End Get
            Set
                Me.shopForRatesServicesSettingsIsManualPackageField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DocumentDetails() As SO301000DocumentDetails
            Get
                Return Me.documentDetailsField
            End Get
            Set
                Me.documentDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PurchasingDetailsPurchasingSettings() As SO301000PurchasingDetailsPurchasingSettings
            Get
                Return Me.purchasingDetailsPurchasingSettingsField
            End Get
            Set
                Me.purchasingDetailsPurchasingSettingsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property TaxDetails() As SO301000TaxDetails
            Get
                Return Me.taxDetailsField
            End Get
            Set
                Me.taxDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Shipments() As SO301000Shipments
            Get
                Return Me.shipmentsField
            End Get
            Set
                Me.shipmentsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FinancialSettingsBillToInfo() As SO301000FinancialSettingsBillToInfo
            Get
                Return Me.financialSettingsBillToInfoField
            End Get
            Set
                Me.financialSettingsBillToInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingSettingsShipToInfo() As SO301000ShippingSettingsShipToInfo
            Get
                Return Me.shippingSettingsShipToInfoField
            End Get
            Set
                Me.shippingSettingsShipToInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property FinancialSettingsBillToInfoOverrideContact() As SO301000FinancialSettingsBillToInfoOverrideContact
            Get
                Return Me.financialSettingsBillToInfoOverrideContactField
            End Get
            Set
                Me.financialSettingsBillToInfoOverrideContactField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShippingSettingsShipToInfoOverrideContact() As SO301000ShippingSettingsShipToInfoOverrideContact
            Get
                Return Me.shippingSettingsShipToInfoOverrideContactField
            End Get
            Set
                Me.shippingSettingsShipToInfoOverrideContactField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ApprovalDetails() As SO301000ApprovalDetails
            Get
                Return Me.approvalDetailsField
            End Get
            Set
                Me.approvalDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderSummaryRateSelection() As SO301000OrderSummaryRateSelection
            Get
                Return Me.orderSummaryRateSelectionField
            End Get
            Set
                Me.orderSummaryRateSelectionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property OrderSummaryRateSelectionCurrencyUnitEquivalents() As SO301000OrderSummaryRateSelectionCurrencyUnitEquivalents
            Get
                Return Me.orderSummaryRateSelectionCurrencyUnitEquivalentsField
            End Get
            Set
                Me.orderSummaryRateSelectionCurrencyUnitEquivalentsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Allocations() As SO301000Allocations
            Get
                Return Me.allocationsField
            End Get
            Set
                Me.allocationsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property DiscountDetails() As SO301000DiscountDetails
            Get
                Return Me.discountDetailsField
            End Get
            Set
                Me.discountDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property SpecifyShipmentParameters() As SO301000SpecifyShipmentParameters
            Get
                Return Me.specifyShipmentParametersField
            End Get
            Set
                Me.specifyShipmentParametersField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddInvoiceDetailsDocType() As SO301000AddInvoiceDetailsDocType
            Get
                Return Me.addInvoiceDetailsDocTypeField
            End Get
            Set
                Me.addInvoiceDetailsDocTypeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property CopyTo() As SO301000CopyTo
            Get
                Return Me.copyToField
            End Get
            Set
                Me.copyToField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property RecalculatePrices() As SO301000RecalculatePrices
            Get
                Return Me.recalculatePricesField
            End Get
            Set
                Me.recalculatePricesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AddInvoiceDetails() As SO301000AddInvoiceDetails
            Get
                Return Me.addInvoiceDetailsField
            End Get
            Set
                Me.addInvoiceDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PurchasingDetails() As SO301000PurchasingDetails
            Get
                Return Me.purchasingDetailsField
            End Get
            Set
                Me.purchasingDetailsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ShopForRatesPackages() As SO301000ShopForRatesPackages
            Get
                Return Me.shopForRatesPackagesField
            End Get
            Set
                Me.shopForRatesPackagesField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Payments() As SO301000Payments
            Get
                Return Me.paymentsField
            End Get
            Set
                Me.paymentsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ROTRUTDetailsRUTAndROTSettings() As SO301000ROTRUTDetailsRUTAndROTSettings
            Get
                Return Me.rOTRUTDetailsRUTAndROTSettingsField
            End Get
            Set
                Me.rOTRUTDetailsRUTAndROTSettingsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property ROTRUTDetailsRUTAndROTTotals() As SO301000ROTRUTDetailsRUTAndROTTotals
            Get
                Return Me.rOTRUTDetailsRUTAndROTTotalsField
            End Get
            Set
                Me.rOTRUTDetailsRUTAndROTTotalsField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentSettingsInputMode() As SO301000PaymentSettingsInputMode
            Get
                Return Me.paymentSettingsInputModeField
            End Get
            Set
                Me.paymentSettingsInputModeField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentSettingsCardInfo() As SO301000PaymentSettingsCardInfo
            Get
                Return Me.paymentSettingsCardInfoField
            End Get
            Set
                Me.paymentSettingsCardInfoField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property PaymentSettingsDescription() As SO301000PaymentSettingsDescription
            Get
                Return Me.paymentSettingsDescriptionField
            End Get
            Set
                Me.paymentSettingsDescriptionField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InventoryLookupInventory() As SO301000InventoryLookupInventory
            Get
                Return Me.inventoryLookupInventoryField
            End Get
            Set
                Me.inventoryLookupInventoryField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property InventoryLookup() As SO301000InventoryLookup
            Get
                Return Me.inventoryLookupField
            End Get
            Set
                Me.inventoryLookupField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property AllocationsUnassignedQty() As SO301000AllocationsUnassignedQty
            Get
                Return Me.allocationsUnassignedQtyField
            End Get
            Set
                ' Stores the last group. The content class never creates groups itself, so every
                ' section a caller needs must be assigned explicitly.
                Me.allocationsUnassignedQtyField = value
            End Set
        End Property
    End Class
    
    '''<remarks/>
    <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Xml", "4.7.3062.0"),  _
     System.SerializableAttribute(),  _
     System.Diagnostics.DebuggerStepThroughAttribute(),  _
     System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.Xml.Serialization.XmlTypeAttribute([Namespace]:="http://www.acumatica.com/generic/")>  _
    Public Class GI009999ImportResult
        
        ''' <summary>
        ''' Processed is a Boolean value rather than a reference, so it is always serialized and
        ''' defaults to False. A result whose XML lacked Processed reads the same as one that was
        ''' explicitly False.
        ''' </summary>
        Private processedField As Boolean
        
        ''' <summary>
        ''' Error text. It stays Nothing when no error was set, and then no Error element is
        ''' written.
        ''' </summary>
        Private errorField As String
        
        ''' <summary>
        ''' Keys is typed GI009999PrimaryKey, which differs from the SO301000 classes above. This
        ''' class shares only the XML namespace with them.
        ''' </summary>
        Private keysField As GI009999PrimaryKey
        
        '''<remarks/>
        Public Property Processed() As Boolean
            Get
                ' Returns the flag as stored. Nothing ties it to Error, so a result can report
                ' Processed as True and still carry error text.
                Return Me.processedField
            End Get
            Set
                ' Setting Processed does not clear or fill Error or Keys. Each of the three
                ' members is assigned on its own.
                Me.processedField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property [Error]() As String
            Get
                ' Error is bracketed because it is a Visual Basic keyword. XmlSerializer still
                ' reads and writes an element named Error.
                Return Me.errorField
            End Get
            Set
                ' An empty string is kept as an empty Error element, unlike Nothing, which omits
                ' the element.
                Me.errorField = value
            End Set
        End Property
        
        '''<remarks/>
        Public Property Keys() As GI009999PrimaryKey
            Get
                ' Returns the key object, which is Nothing unless it was assigned or read from
                ' XML.
                Return Me.keysField
            End Get
            Set
                ' Stores the keys reference as given. No check compares it with Processed or
                ' Error.
                Me.keysField = value
            End Set
        End Property
    End Class
End Namespace
